Public Class SistemaTests

    ''' <summary>Entrar com a senha certa abre a escolha de empresa e modelo e depois a janela principal.</summary>
    <Fact> Public Sub Entrar_EscolheEmpresaEModelo_AbreJanelaPrincipal()
        Entrar()
        Sql("UPDATE vida_sul.empresa SET logotipo = NULL")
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
    ''' <summary>
    ''' Entra pelo frmLogin e escolhe a empresa (0 NORTE, 1 SUL) e o modelo (0 ODI … 3 ODC); devolve a janela principal.
    ''' </summary>
    Private Shared Function AbrirPrincipal(ByVal pLogin As String, ByVal pSenha As String, Optional ByVal pEmpresa As Integer = 0, _
                                           Optional ByVal pModelo As Integer = 0) As frmPrincipal
        AoAbrir("frmSelecionarRegional") = Sub(f) Escolher(f, pEmpresa, pModelo)
        Dim login = Global.vida.My.MyProject.Forms.frmLogin
        login.Show()
        login.txtUsuario.Text = pLogin
        login.txtSenha.Text = pSenha
        login.btEntrar.PerformClick()
        Return Global.vida.My.MyProject.Forms.frmPrincipal
    End Function

    Private Shared Sub Escolher(ByVal f As frmSelecionarRegional, ByVal pEmpresa As Integer, ByVal pModelo As Integer)
        f.lvEmpresas.Items(pEmpresa).Selected = True
        f.lvOrdens.Items(pModelo).Selected = True
        f.btSelecionar.PerformClick()
    End Sub

    ''' <summary>Deixa a fila de mensagens (timers, diálogos) andar até a condição valer ou 10 s passarem.</summary>
    Private Shared Sub Esperar(ByVal pCondicao As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(10)
        While Not pCondicao() AndAlso Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Contas de usuários pelo menu: Salvar inclui com as empresas marcadas, Procurar acha pelo
    ''' frmCadPesquisa, Salvar altera (sem tornar o usuário administrador), Excluir apaga. O usuário
    ''' gravado entra, mas só na empresa marcada (checagem em nss.usuarios_empresas).
    ''' </summary>
    <Fact> Public Sub ContasDeUsuarios_IncluiAchaAlteraExclui_EUsuarioEntraSoNaEmpresaMarcada()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        p.ContasDeUsuáriosToolStripMenuItem.PerformClick()
        Dim u = Global.vida.My.MyProject.Forms.frmCadastroUsuarios
        u.btNovo.PerformClick()
        u.txtNomeCompleto.Text = "Ana Teste"
        ' Enter passa ao próximo campo, sem tentar salvar.
        Disparar(u.txtNomeCompleto, "ProcessKeyMessage", Message.Create(u.txtNomeCompleto.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero))
        Disparar(u.txtNomeCompleto, "ProcessKeyMessage", Message.Create(u.txtNomeCompleto.Handle, &H102, New IntPtr(13), IntPtr.Zero))
        Assert.DoesNotContain("Por favor, digite o login do usuário!", Mensagens)
        u.txtLogin.Text = "ana"
        u.txtSenha.Text = "s3nha"
        u.txtConfirmacaoSenha.Text = "s3nha"
        u.cbPerfilMenu.SelectedIndex = 1
        u.lvEmpresas.Items(0).Checked = True
        u.btSalvar.PerformClick()
        Dim id As Integer = CInt(Valor("SELECT id FROM nss.usuarios WHERE login = 'ana' AND senha = '" & Crypt("s3nha") & "' AND perfil_menu = 2 AND administrador = 0"))
        Assert.Equal("NORTE=1 SUL=0", Valor("SELECT GROUP_CONCAT(empresa, '=', id_permissao ORDER BY empresa SEPARATOR ' ') FROM nss.usuarios_empresas WHERE id_usuario = " & id))

        u.btProcurar.PerformClick()
        Dim cp = Global.vida.My.MyProject.Forms.frmCadPesquisa
        cp.tlpDetalhe.Controls("login").Text = "ana"
        cp.btPesquisar.PerformClick()
        Assert.Equal(1, cp.lvResultado.Items.Count)
        EscolherCadPesquisa()
        Assert.Equal(CStr(id), u.txtId.Text)
        ' A senha gravada não vem para a tela; salvar com ela em branco a mantém (o login abaixo entra).
        Assert.Equal("", u.txtSenha.Text)
        Assert.True(u.lvEmpresas.Items(0).Checked)
        Assert.False(u.lvEmpresas.Items(1).Checked)
        u.txtNomeCompleto.Text = "Ana Alterada"
        u.btSalvar.PerformClick()
        Assert.Equal("Ana Alterada 0", Valor("SELECT CONCAT(nome, ' ', administrador) FROM nss.usuarios WHERE id = " & id))
        u.Close()
        p.Close()

        ' O usuário gravado entra: SUL é recusada, NORTE aceita (fora do timer que responde à mensagem).
        AoAbrir("frmSelecionarRegional") = Sub(f) f.BeginInvoke(Sub()
                                                                  Escolher(f, 1, 0)
                                                                  Escolher(f, 0, 0)
                                                              End Sub)
        Dim login = Global.vida.My.MyProject.Forms.frmLogin
        login.Show()
        login.txtUsuario.Text = "ana"
        login.txtSenha.Text = "s3nha"
        login.btEntrar.PerformClick()
        Assert.Contains("Você não tem permissão para acessar a empresa selecionada!", Mensagens)
        p = Global.vida.My.MyProject.Forms.frmPrincipal
        Assert.Equal("vida_norte", strBancoDados)
        Assert.Equal("Ana Alterada", p.labelUsername.Text)

        p.ContasDeUsuáriosToolStripMenuItem.PerformClick()
        u = Global.vida.My.MyProject.Forms.frmCadastroUsuarios
        u.LocalizarUsuario(id)
        u.btExcluir.PerformClick()
        Assert.Contains("Tem certeza de que deseja excluir o usuário `ana`?", Mensagens)
        Assert.Null(Valor("SELECT id FROM nss.usuarios WHERE id = " & id))
    End Sub

    ''' <summary>Senha diferente da confirmação e login já existente são recusados sem gravar.</summary>
    <Fact> Public Sub ContasDeUsuarios_SenhaDiferenteELoginRepetido_Recusa()
        Entrar()
        Dim u As New frmCadastroUsuarios
        u.Show(New Form)
        u.txtNomeCompleto.Text = "Outro"
        u.txtLogin.Text = "admin"
        u.txtSenha.Text = "a"
        u.txtConfirmacaoSenha.Text = "b"
        u.cbPerfilMenu.SelectedIndex = 0
        u.btSalvar.PerformClick()
        Assert.Contains(Mensagens, Function(m) m.StartsWith("A senha digitada é diferente da confirmação de senha."))
        Assert.Equal("", u.txtSenha.Text)
        u.txtSenha.Text = "a"
        u.txtConfirmacaoSenha.Text = "a"
        u.btSalvar.PerformClick()
        Assert.Contains(Mensagens, Function(m) m.StartsWith("O login digitado já existe."))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM nss.usuarios")))
    End Sub

    ''' <summary>Perfil com linhas em nss.permissao_menu_det: o item desabilitado some, o habilitado fica.</summary>
    <Fact> Public Sub PermissoesDeMenu_PerfilEscondeEHabilitaItens()
        Entrar()
        Sql("INSERT INTO nss.usuarios (id, nome, login, senha, perfil_menu) VALUES (40, 'Consulta', 'consulta', '" & Crypt("c") & "', 2)")
        Sql("INSERT INTO nss.usuarios_empresas VALUES (40, 'NORTE', 1, 1)")
        Sql("INSERT INTO nss.permissao_menu_det (id_sistema, id_permissao, name, habilitado) VALUES " & _
            "(1, 2, 'ContasDeUsuáriosToolStripMenuItem', 0), (1, 2, 'mnuCadMateriais', 0), (1, 2, 'mnuHP', 1), (1, 1, 'mnuHP', 0)")
        Dim p = AbrirPrincipal("consulta", "c")
        Assert.False(p.ContasDeUsuáriosToolStripMenuItem.Enabled Or p.ContasDeUsuáriosToolStripMenuItem.Available)
        Assert.False(p.mnuCadMateriais.Enabled Or p.mnuCadMateriais.Available)
        Assert.True(p.mnuHP.Enabled And p.mnuHP.Available)
        Assert.True(p.mnuSelecionarOrdem.Enabled And p.mnuSelecionarOrdem.Available)
        p.Close()
    End Sub

    ''' <summary>Selecionar Ordem troca o modelo, a barra de status e os itens de menu do modelo.</summary>
    <Fact> Public Sub SelecionarOrdem_TrocaModeloBarraEMenus()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        Assert.True(p.mnuEncerramentoMensalODI.Available)
        p.mnuSelecionarOrdem.PerformClick()
        Dim so = Global.vida.My.MyProject.Forms.frmSisOrdem
        so.lvOrdens.Items(2).Selected = True
        so.btnSelecionar.PerformClick()
        Assert.Equal("ODA", gstrModeloOrdem)
        Assert.Equal("ODA - ORDEM DE ALIENAÇÃO", p.labelOrdem.Text)
        Assert.False(so.Visible)
        Assert.True(p.Enabled)
        Assert.True(p.mnuEncerramentoMensalODA.Available)
        Assert.False(p.mnuEncerramentoMensalODI.Available)
        p.Close()
    End Sub

    ''' <summary>Trocar Empresa fecha a janela e entra, sem login, na outra empresa; Trocar Usuário volta ao login.</summary>
    <Fact> Public Sub TrocarEmpresaETrocarUsuario()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin", 0)
        AoAbrir("frmSelecionarRegional") = Sub(f) Escolher(f, 1, 1)
        p.MenuTrocarEmpresa.PerformClick()
        Assert.True(p.IsDisposed)
        Dim p2 = Global.vida.My.MyProject.Forms.frmPrincipal
        Assert.NotSame(p, p2)
        Assert.Equal("vida_sul", strBancoDados)

        p2.MenuTrocarUsuário.PerformClick()
        Assert.True(p2.IsDisposed)
        Dim login = Global.vida.My.MyProject.Forms.frmLogin
        Assert.True(login.Visible)
        Assert.True(login.txtUsuario.Enabled)
        login.Close()
    End Sub

    ''' <summary>Issue 19: Sair fecha, não só esconde, as telas da janela principal e as que elas abriram.</summary>
    <Fact> Public Sub Sair_FechaAsTelasAbertas()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        p.mnuCadAcoc.PerformClick()
        Dim acoc = Global.vida.My.MyProject.Forms.frmCadAcoc
        acoc.btPesOrdem.PerformClick()
        Dim pesquisa = Application.OpenForms.OfType(Of frmPesquisaSimples)().Last()
        p.mnuSair.PerformClick()
        Assert.True(acoc.IsDisposed)
        Assert.True(pesquisa.IsDisposed)
    End Sub

    ''' <summary>
    ''' E a etapa de versão na abertura: versão gravada mais velha reescreve nss.menu_sistema e
    ''' grava a versão; "Atualizar Estrutura Padrão dos Menus" a reescreve a partir da árvore de menus.
    ''' </summary>
    <Fact> Public Sub EstruturaDosMenus_GravadaNaAberturaENoMenu()
        Entrar()
        setConfig("sistema.versaoExecutavel", "String", "0.0.0.0")
        Sql("DELETE FROM nss.menu_sistema")
        Dim p = AbrirPrincipal("admin", "admin")
        Assert.Equal(Application.ProductVersion, getConfig("sistema.versaoExecutavel", ""))
        Dim total As Long = CLng(Valor("SELECT COUNT(*) FROM nss.menu_sistema WHERE id_sistema = 1"))
        Assert.True(total > 100)

        Sql("DELETE FROM nss.menu_sistema WHERE id_children > 10")
        p.AtualizarEstruturaPadrãoDosMenusToolStripMenuItem.PerformClick()
        Assert.Contains("Menus atualizados com sucesso!", Mensagens)
        Assert.Equal(total, CLng(Valor("SELECT COUNT(*) FROM nss.menu_sistema")))
        Assert.Equal("Manutenções SELTEZA > Manutenções", Valor("SELECT CONCAT(a.text, ' > ', b.text) FROM nss.menu_sistema a " & _
                     "JOIN nss.menu_sistema b ON b.id_parent = a.id_children WHERE b.name = 'MenuManutenções'"))
        p.Close()
    End Sub

    ''' <summary>
    ''' O resultado da verificação (pasta de atualização do AutoUpdate) chega ao timer da
    ''' janela principal: "N" pedido pelo menu avisa que está atualizado; "S" pergunta ao admin (Não
    ''' deixa como está) e, para outro usuário, atualiza direto (nada a copiar).
    ''' </summary>
    <Fact> Public Sub VerificarAtualizacoes_ResultadosNESNoTimer()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        Dim pasta As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "atualizacao")
        IO.Directory.CreateDirectory(pasta)
        Try
            IO.File.WriteAllText(IO.Path.Combine(pasta, "version.dat"), "0.0.0.1")
            AutoUpdate.modUpdate.IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.Sistema)
            p.TimerCheckUpdate.Enabled = True
            Esperar(Function() Mensagens.Count > 0)
            Assert.Equal({"O sistema já está atualizado!"}, Mensagens.ToArray)

            IO.File.WriteAllText(IO.Path.Combine(pasta, "version.dat"), "99.0.0.0")
            IO.File.WriteAllText(IO.Path.Combine(pasta, "update.dat"), "")
            Resposta = DialogResult.No
            AutoUpdate.modUpdate.bolVerificacaoInicial = True
            AutoUpdate.modUpdate.IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.Normal)
            p.TimerCheckUpdate.Enabled = True
            Esperar(Function() Mensagens.Count > 1)
            Assert.StartsWith("Existem atualizações disponíveis!", Mensagens(1))
            Assert.Contains("Deseja atualizar agora?", Mensagens(1))
            Assert.Empty(Application.OpenForms.OfType(Of AutoUpdate.frmAtualizacaoAutomatica)())

            usuario.login = "ana"
            AutoUpdate.modUpdate.IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.Normal)
            p.TimerCheckUpdate.Enabled = True
            Esperar(Function() Mensagens.Count > 3)
            Assert.Contains("Clique no botão OK para iniciar", Mensagens(2))
            Assert.Equal("Nenhum arquivo precisou ser atualizado.", Mensagens(3))
        Finally
            IO.Directory.Delete(pasta, True)
        End Try
    End Sub

    ''' <summary>Gerar Arquivo para Atualização escreve update.dat (arquivo|tamanho|md5) e version.dat na pasta do programa.</summary>
    <Fact> Public Sub GerarArquivoParaAtualizacao_EscreveUpdateDatEVersionDat()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        Dim pasta As String = AppDomain.CurrentDomain.BaseDirectory
        Try
            p.ArquivoManifestToolStripMenuItem.PerformClick()
            Assert.StartsWith("Arquivos gerados em", Mensagens.Last)
            Assert.Equal(GetType(frmPrincipal).Assembly.GetName.Version.ToString, IO.File.ReadAllText(IO.Path.Combine(pasta, "version.dat")))
            Dim vida = IO.File.ReadAllLines(IO.Path.Combine(pasta, "update.dat")).Single(Function(l) l.StartsWith("vida.exe|")).Split("|"c)
            Assert.Equal(CStr(New IO.FileInfo(IO.Path.Combine(pasta, "vida.exe")).Length), vida(1))
            Assert.Equal(32, vida(2).Length)
        Finally
            IO.File.Delete(IO.Path.Combine(pasta, "update.dat"))
            IO.File.Delete(IO.Path.Combine(pasta, "version.dat"))
        End Try
    End Sub

    ''' <summary>Solicitar Suporte inicia teamviewer/TeamViewer.exe (o substituto) a partir da pasta atual.</summary>
    <Fact> Public Sub SolicitarSuporte_IniciaTeamViewer()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        ' O build dos testes põe o substituto em teamviewer/, ao lado de vida.exe (a pasta atual); CodeBase
        ' e não Location, que o xunit aponta para a cópia de sombra.
        Dim pasta As String = IO.Path.GetDirectoryName(New Uri(GetType(frmPrincipal).Assembly.CodeBase).LocalPath)
        Assert.True(IO.File.Exists(IO.Path.Combine(pasta, "teamviewer", "TeamViewer.exe")))
        Dim antes = Process.GetProcesses().Select(Function(x) x.Id).ToList()
        Dim novo As Process = Nothing
        Try
            p.SolicitarSuporteToolStripMenuItem.PerformClick()
            Esperar(Function()
                        novo = Process.GetProcesses().FirstOrDefault(Function(x) Not antes.Contains(x.Id) AndAlso _
                            IO.File.Exists("/proc/" & x.Id & "/cmdline") AndAlso IO.File.ReadAllText("/proc/" & x.Id & "/cmdline").Contains("teamviewer/TeamViewer.exe"))
                        Return novo IsNot Nothing
                    End Function)
            Assert.NotNull(novo)
        Finally
            If novo IsNot Nothing Then novo.Kill()
        End Try
    End Sub

    ''' <summary>Manutenções gera update.dat a partir do .vbproj e guarda as pastas no registro, relidas ao abrir.</summary>
    <Fact> Public Sub Manutencoes_GeraUpdateDatEGuardaPastas()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        ' Pasta nova a cada execução: o registro guardado por uma execução anterior não vale aqui.
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "vida-manutencao-" & Now.Ticks) & "/"
        IO.Directory.CreateDirectory(pasta)
        IO.File.WriteAllLines(pasta & "AlmoxWin .NET.vbproj", {"<None Include=""Almox.Dados.exe"">", _
                              "<DependentUpon>relA.rpt</DependentUpon>", "<Compile Include=""x.vb"" />"})
        p.MenuManutenções.PerformClick()
        Dim m = Global.vida.My.MyProject.Forms.frmManutencao
        m.txtCaminhoVbproj.Text = pasta
        m.txtCaminhoDat.Text = pasta
        m.btGerarUpdateDat.PerformClick()
        Assert.Equal(Application.ProductVersion & "|Almox.exe?Almox.Dados.exe?relA.rpt", IO.File.ReadAllText(pasta & "update.dat"))
        m.Close()
        p.MenuManutenções.PerformClick()
        Assert.Equal(pasta, Global.vida.My.MyProject.Forms.frmManutencao.txtCaminhoDat.Text)
        IO.Directory.Delete(pasta, True)
    End Sub

    ''' <summary>
    ''' Issue 7: cada item de menu que abre uma tela abre uma janela, sem exceção nem erro de recurso.
    ''' Ficam de fora os itens que são ações (sair, trocar, atualizar, suporte, gerar arquivos).
    ''' </summary>
    <Fact> Public Sub Menus_CadaItemAbreSuaTela()
        Entrar()
        Dim p = AbrirPrincipal("admin", "admin")
        Dim acoes() As String = {"mnuSair", "MenuTrocarUsuário", "MenuTrocarEmpresa", "ArquivoManifestToolStripMenuItem", "checkUpdate", _
                                 "SolicitarSuporteToolStripMenuItem", "AtualizarEstruturaPadrãoDosMenusToolStripMenuItem", "MenuAjudaVerificarAtualizacoes"}
        Dim folhas As New List(Of ToolStripMenuItem)
        Dim pilha As New Stack(Of ToolStripItem)(p.mnuPrincipal.Items.Cast(Of ToolStripItem)())
        While pilha.Count > 0
            Dim item = TryCast(pilha.Pop(), ToolStripMenuItem)
            If item Is Nothing Then Continue While
            If item.DropDownItems.Count > 0 Then
                For Each filho As ToolStripItem In item.DropDownItems
                    pilha.Push(filho)
                Next
            ElseIf Not acoes.Contains(item.Name) Then
                folhas.Add(item)
            End If
        End While
        Dim semTela As New List(Of String)
        For Each item In folhas
            Dim antes As Integer = Application.OpenForms.Count
            item.Available = True
            item.Enabled = True
            item.PerformClick()
            Application.DoEvents()
            If Application.OpenForms.Count <= antes Then semTela.Add(item.Name)
            For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot p).ToList()
                f.Close()
            Next
        Next
        Assert.Empty(Erros)
        Assert.Empty(semTela)
        Assert.True(folhas.Count > 70)
        p.Close()
    End Sub
End Class
