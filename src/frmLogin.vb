''' <summary>
''' Tela de entrada: conecta ao MySQL, confere login e senha em nss.usuarios e abre o frmPrincipal.
''' O frmPrincipal (Trocar Empresa) também a preenche e clica em btEntrar.
''' </summary>
Public Class frmLogin

    Private Sub btEntrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEntrar.Click
        Dim rs As New ADODB.Recordset
        Dim strSenha As String = ""

        If Not Conectar(mySqlHostName, mySqlPort, mySqlDataBase, mySqlUserName, mySqlPassWord) Then
            MsgBox("Não foi possível conectar ao banco de dados MySQL (" & mySqlHostName & ":" & mySqlPort & ").", _
                   MsgBoxStyle.Critical, gstrTituloMensagem)
            Exit Sub
        End If

        ' A senha é gravada como Crypt(senha); a comparação é feita aqui, sensível a maiúsculas.
        If ConsultarParametros("SELECT id, login, senha, nome, perfil_menu FROM nss.usuarios WHERE login = ?", _
                               rs, txtUsuario.Text) Then
            If rs.RecordCount > 0 Then strSenha = rs.Fields("senha").Value.ToString
        End If

        If rs.RecordCount = 0 OrElse strSenha <> Crypt(txtSenha.Text) Then
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            MsgBox("Usuário ou senha inválidos!", MsgBoxStyle.Exclamation, gstrTituloMensagem)
            ' Campos travados pelo Trocar Empresa voltam a ser editáveis.
            txtUsuario.Enabled = True
            txtSenha.Enabled = True
            txtSenha.Focus()
            txtSenha.SelectAll()
            Exit Sub
        End If

        usuario.id = CInt(rs.Fields("id").Value)
        usuario.login = rs.Fields("login").Value.ToString
        usuario.senha = txtSenha.Text
        usuario.nome = rs.Fields("nome").Value.ToString
        usuario.perfil_menus = CInt(Val(rs.Fields("perfil_menu").Value.ToString))
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        ' Deve ser a última linha: o Load do frmPrincipal fecha e descarta este formulário.
        My.Forms.frmPrincipal.Show()
    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsuario.GotFocus, txtSenha.GotFocus
        sender.SelectAll()
    End Sub

End Class
