Public Class SistemaTests

    ''' <summary>J1-J3: entrar com a senha certa abre a escolha de empresa e modelo e depois a janela principal.</summary>
    <Fact> Public Sub Entrar_EscolheEmpresaEModelo_AbreJanelaPrincipal()
        Entrar()
        AoAbrir("frmSelecionarRegional") = Sub(f)
                                                Dim r As frmSelecionarRegional = f
                                                r.lvEmpresas.Items(1).Selected = True
                                                r.lvOrdens.Items(0).Selected = True
                                                r.btSelecionar.PerformClick()
                                            End Sub
        Dim login = Global.vida.My.MyProject.Forms.frmLogin
        login.Show()
        login.txtUsuario.Text = "admin"
        login.txtSenha.Text = "admin"
        login.btEntrar.PerformClick()
        Dim p = Global.vida.My.MyProject.Forms.frmPrincipal
        Assert.Equal("vida_sul", strBancoDados)
        Assert.Contains("SUL", p.Text.ToUpper)
        Assert.Equal("ODI", gstrModeloOrdem)
        Assert.StartsWith("ODI - ", p.labelOrdem.Text)
        Assert.Equal("12/2026", p.labelMesAno.Text)
        p.Close()
    End Sub

    <Fact> Public Sub Entrar_SenhaErrada_Recusa()
        Entrar()
        Dim login = Global.vida.My.MyProject.Forms.frmLogin
        login.Show()
        login.txtUsuario.Text = "admin"
        login.txtSenha.Text = "errada"
        login.btEntrar.PerformClick()
        Assert.Contains("Usuário ou senha inválidos!", Mensagens)
        Assert.True(login.Visible)
        login.Close()
    End Sub
End Class
