Imports ADODB

''' <summary>
''' Form for creating, editing and deleting rows of the usuarios table, plus one usuarios_empresas
''' permission row per listed empresa. Loading a user fills the fields. Saving either inserts or
''' updates depending on whether txtId holds a value, and then clears the form.
''' </summary>
Public Class frmCadastroUsuarios

    ''' <summary>
    ''' Schema name placed between backticks in most queries here. ListarPerfis, the sistemas lookup
    ''' and the search call write nss directly, so changing this value alone does not move those
    ''' queries.
    ''' </summary>
    Private tabelaConfig As String = "nss"

    ''' <summary>
    ''' Runs whenever the form's Enabled state flips, but acts only when it becomes enabled and the
    ''' search form's list has a selection. The first column's text is passed to LocalizarUsuario
    ''' and implicitly converted to Integer.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        If Me.Enabled Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                LocalizarUsuario(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
            End If
        End If

    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparCampos()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        SalvarUsuario()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ExcluirUsuario()
    End Sub

    Private Sub btProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurar.Click
        ' Makes this form the owner of the search form.
        frmCadPesquisa.SetarDadosPesquisa("nss.usuarios", "", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

    ''' <summary>
    ''' Resets to insert mode. An empty txtId makes SalvarUsuario insert, the login becomes editable
    ''' again, and reloading the empresa list drops every checkmark.
    ''' </summary>
    Private Sub LimparCampos()

        txtId.Text = ""
        txtNomeCompleto.Text = ""
        txtLogin.Text = ""
        txtSenha.Text = ""
        txtConfirmacaoSenha.Text = ""
        txtUltimoAcesso.Text = ""
        cbPerfilMenu.SelectedIndex = -1
        txtLogin.Enabled = True

        ListarEmpresas()

        txtNomeCompleto.Focus()

    End Sub

    ''' <summary>
    ''' Doubles backslashes first and then single quotes, so O'Brien becomes O''Brien and a\b
    ''' becomes a\\b. Doing quotes first would not change this result, because neither replacement
    ''' creates the other's character.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    Private Sub SalvarUsuario()

        'Valida o preenchimento do campo Nome Completo
        If Trim(txtNomeCompleto.Text) = "" Then
            MsgBox("Por favor, digite o nome do usuário!", MsgBoxStyle.Exclamation)
            txtNomeCompleto.Focus()
            Exit Sub
        End If

        'Valida o preenchimento do campo Login
        If Trim(txtLogin.Text) = "" Then
            MsgBox("Por favor, digite o login do usuário!", MsgBoxStyle.Exclamation)
            txtLogin.Focus()
            Exit Sub
        End If

        'Valida o preenchimento do campo Senha (na alteração, em branco mantém a senha gravada)
        If Trim(txtSenha.Text) = "" And Len(Trim(txtId.Text)) = 0 Then
            MsgBox("Por favor, digite a senha do usuário!", MsgBoxStyle.Exclamation)
            txtSenha.Focus()
            Exit Sub
        End If

        'Valida o preenchimento do campo Confirmação Senha
        If Trim(txtConfirmacaoSenha.Text) = "" And Trim(txtSenha.Text) <> "" Then
            MsgBox("Por favor, digite a confirmação de senha do usuário!", MsgBoxStyle.Exclamation)
            txtConfirmacaoSenha.Focus()
            Exit Sub
        End If

        'Valida o preenchimento do campo Perfil de Acesso do menu
        If cbPerfilMenu.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione o perfil de acesso aos menus do sistema!", MsgBoxStyle.Exclamation)
            cbPerfilMenu.Focus()
            Exit Sub
        End If

        'Valida se os valores digitados nos campos Senha e Confirmação Senha são iguais
        If txtSenha.Text <> txtConfirmacaoSenha.Text Then
            MsgBox("A senha digitada é diferente da confirmação de senha." & vbNewLine & vbNewLine & _
                   "Por favor, tente novamente.", MsgBoxStyle.Exclamation)
            txtSenha.Text = ""
            txtConfirmacaoSenha.Text = ""
            txtSenha.Focus()
            Exit Sub
        End If

        Dim strSql As String

        'Define se é inclusão ou alteração de um registro
        If Len(Trim(txtId.Text)) = 0 Then
            Dim rsUsuario As New ADODB.Recordset
            'Valida se já existe outro usuário cadastrado com o mesmo login
            strSql = "SELECT * "
            strSql &= "FROM `" & tabelaConfig & "`.`usuarios` "
            strSql &= "WHERE `login` = '" & EscaparSql(txtLogin.Text) & "' "
            ' The login check and the INSERT both sit inside this test. If the query reports
            ' failure, nothing is inserted, yet the fields are still cleared at the end.
            If Consultar(strSql, rsUsuario, True, False) Then
                If rsUsuario.RecordCount > 0 Then
                    MsgBox("O login digitado já existe." & vbNewLine & vbNewLine & _
                           "Por favor, selecione um login diferente.", MsgBoxStyle.Exclamation)
                    txtLogin.SelectAll()
                    Exit Sub
                End If
                strSql = "INSERT INTO `" & tabelaConfig & "`.`usuarios` SET "
                strSql &= "`nome` = '" & EscaparSql(txtNomeCompleto.Text) & "', "
                strSql &= "`login` = '" & EscaparSql(txtLogin.Text) & "', "
                strSql &= "`senha` = '" & EscaparSql(Crypt(txtSenha.Text)) & "', "
                ' Takes the two-digit prefix that ListarPerfis writes, so "03. Gerente" yields 03
                ' in the SQL.
                strSql &= "`perfil_menu` = " & Microsoft.VisualBasic.Left(cbPerfilMenu.Text, 2) & ", "
                ' Users created from this form are always stored as non-administrators.
                strSql &= "`administrador` = FALSE "
                Executar(strSql, True, 0, "")
                'Identifica o último ID gerado na tabela de usuários
                'para grava as permissões a serem concedidas a esse usuário
                'Gravar as permissões do usuário
                GravarPermissoes(getLastInsertID("`" & tabelaConfig & "`.`usuarios`"))
            End If
        Else
            strSql = "UPDATE `" & tabelaConfig & "`.`usuarios` SET "
            strSql &= "`nome` = '" & EscaparSql(txtNomeCompleto.Text) & "', "
            ' The senha column is appended only when a password was typed. The trailing comma is
            ' safe because perfil_menu always follows.
            If Trim(txtSenha.Text) <> "" Then strSql &= "`senha` = '" & EscaparSql(Crypt(txtSenha.Text)) & "', "
            strSql &= "`perfil_menu` = " & Microsoft.VisualBasic.Left(cbPerfilMenu.Text, 2) & " "
            'Condição para atualizar o usuário escolhido através do ID
            strSql &= "WHERE `id` = " & txtId.Text & " "
            Executar(strSql, True, 0, "")
            'Gravar as permissões do usuário
            GravarPermissoes(txtId.Text)
        End If

        ' Runs after both paths, but not after any validation Exit Sub, so rejected input stays on
        ' screen for correction.
        LimparCampos()

    End Sub

    Private Sub ExcluirUsuario()
        Dim strSql As String = ""
        ' Nothing is loaded in insert mode, so there is no row to delete.
        If Len(Trim(txtId.Text)) = 0 Then
            Exit Sub
        End If
        If MsgBox("Tem certeza de que deseja excluir o usuário `" & _
                  txtLogin.Text & "`?", vbYesNo + vbQuestion) = vbYes Then
            strSql = "DELETE FROM `" & tabelaConfig & "`.`usuarios` "
            strSql &= "WHERE `id` = " & txtId.Text & " "
            ' Only runs when the user answers Yes. Afterwards the form returns to insert mode.
            Executar(strSql, True, 0, "")
            LimparCampos()
        End If
    End Sub

    Public Sub LocalizarUsuario(ByVal codigo As Integer)
        Dim strSql As String

        Dim rsUsuario As New ADODB.Recordset
        Dim rsUsuarioEmpresa As New ADODB.Recordset

        strSql = "SELECT * "
        strSql &= "FROM `" & tabelaConfig & "`.`usuarios` "
        strSql &= "WHERE `id` = " & codigo & " "
        If Consultar(strSql, rsUsuario, True, False) Then
            If rsUsuario.RecordCount > 0 Then
                ' The id and login are copied here so that a later save takes the UPDATE path for
                ' this row.
                txtId.Text = rsUsuario.Fields("id").Value
                txtNomeCompleto.Text = rsUsuario.Fields("nome").Value
                txtLogin.Text = rsUsuario.Fields("login").Value
                ' A senha gravada não vem para a tela: em branco, Salvar mantém a que existe.
                txtSenha.Text = ""
                txtConfirmacaoSenha.Text = ""
                ' A null last-access value prints as an empty string, since DBNull converts to "".
                txtUltimoAcesso.Text = (rsUsuario.Fields("ultimo_acesso").Value).ToString

                If IsDBNull(rsUsuario.Fields("perfil_menu").Value) Then
                    cbPerfilMenu.SelectedIndex = -1
                Else
                    ' Rebuilds the two-digit prefix used in the combo items, so a stored 3 becomes
                    ' "03". FindString selects the first item starting with it, or -1 if none
                    ' does.
                    cbPerfilMenu.SelectedIndex = cbPerfilMenu.FindString(Format(CInt(rsUsuario.Fields("perfil_menu").Value), "00"))
                End If

                ' Login is locked while editing because the UPDATE never writes it.
                txtLogin.Enabled = False

                ' Reloads the empresa list with every item unchecked, so only the rows read below
                ' can check one.
                ListarEmpresas()

                strSql = "SELECT `empresa`, `id_permissao` "
                strSql &= "FROM `" & tabelaConfig & "`.`usuarios_empresas` "
                ' This filter uses intIdSistema, while GravarPermissoes derives its system id from
                ' the sistemas table.
                strSql &= "WHERE `id_usuario` = " & rsUsuario.Fields("id").Value & " and id_sistema = '" & intIdSistema & "' "
                strSql &= "ORDER BY `empresa` "
                Consultar(strSql, rsUsuarioEmpresa, True, False)
                If rsUsuarioEmpresa.RecordCount > 0 Then
                    Do Until rsUsuarioEmpresa.EOF
                        ' Each stored row is matched against every list item by its text. The
                        ' stored names are the uppercase item texts written by GravarPermissoes.
                        For i As Integer = 0 To lvEmpresas.Items.Count - 1
                            If lvEmpresas.Items(i).Text = rsUsuarioEmpresa.Fields("empresa").Value Then
                                ' Turns the stored id_permissao into the checkbox state: nonzero
                                ' checks the item, zero clears it.
                                lvEmpresas.Items(i).Checked = rsUsuarioEmpresa.Fields("id_permissao").Value
                            End If
                        Next

                        rsUsuarioEmpresa.MoveNext()
                    Loop
                End If
            End If
        End If

    End Sub

    Private Sub ListarEmpresas()
        ' Matches schemas whose name starts with the prefix plus an underscore. With prefix abc,
        ' it compares the first 4 characters with "abc_".
        Dim strSql As String = "SELECT `schema_name` FROM `information_schema`.`SCHEMATA` WHERE LEFT(`SCHEMA_NAME`, " & Len(strPrefixoTabelas) + 1 & ") = '" & strPrefixoTabelas & "_' ORDER BY `SCHEMA_NAME` "
        Dim rsEmpresa As New ADODB.Recordset
        lvEmpresas.Items.Clear()

        If Consultar(strSql, rsEmpresa, True, False) Then
            If rsEmpresa.RecordCount > 0 Then
                Do Until rsEmpresa.EOF

                    ' Strips the prefix and the underscore and uppercases the rest, so abc_filial1
                    ' becomes FILIAL1.
                    lvEmpresas.Items.Add(UCase(Mid(rsEmpresa.Fields("schema_name").Value, Len(strPrefixoTabelas) + 2)))

                    rsEmpresa.MoveNext()
                Loop
            End If
        End If

    End Sub

    Private Sub GravarPermissoes(ByVal id_usuario As Integer)
        Dim strSql As String = ""
        Dim rsSistema As New ADODB.Recordset
        ' Stays 0 if no sistemas row matches the prefix, and the delete and inserts below then use
        ' 0.
        Dim id_sistema As Integer = 0

        'Define o ID do sistema
        strSql = "SELECT id FROM nss.sistemas WHERE prefixo_tabelas = '" & strPrefixoTabelas & "_' "
        If Consultar(strSql, rsSistema, True, False) Then
            If rsSistema.RecordCount > 0 Then
                id_sistema = rsSistema.Fields("id").Value
            End If
        End If
        rsSistema.Close()

        'Exclui todas as permissões de acesso às empresas para o usuário
        strSql = "DELETE "
        strSql &= "FROM `" & tabelaConfig & "`.`usuarios_empresas` "
        strSql &= "WHERE `id_usuario` = " & id_usuario & " "
        strSql &= "AND `id_sistema` = '" & id_sistema & "' "
        ' Deletes this user's rows for the system before re-inserting. Running the inserts first
        ' would leave duplicates.
        Executar(strSql, True, 0, "")
        ' Writes one row for every listed empresa, checked or not. The Boolean concatenates as
        ' True or False, and MySQL reads these as 1 or 0.
        For i As Integer = 0 To lvEmpresas.Items.Count - 1
            'Grava as permissões de acesso de acordo com o que foi escolhido
            strSql = "INSERT INTO `" & tabelaConfig & "`.`usuarios_empresas` SET "
            strSql &= "`id_usuario` = " & id_usuario & ", "
            strSql &= "`empresa` = '" & lvEmpresas.Items(i).Text & "', "
            strSql &= "`id_sistema` = '" & id_sistema & "', "
            strSql &= "`id_permissao` = " & lvEmpresas.Items(i).Checked & " "
            Executar(strSql, True, 0, "")
        Next

    End Sub

    '----- EVENTO GOTFOCUS -----

    Private Sub txtNomeCompleto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeCompleto.GotFocus
        ' Selecting the whole text on focus lets typing replace the previous value.
        txtNomeCompleto.SelectAll()
    End Sub

    Private Sub txtLogin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogin.GotFocus
        txtLogin.SelectAll()
    End Sub

    Private Sub txtSenha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSenha.GotFocus
        txtSenha.SelectAll()
    End Sub

    Private Sub txtConfirmacaoSenha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmacaoSenha.GotFocus
        txtConfirmacaoSenha.SelectAll()
    End Sub

    Private Sub txtUltimoAcesso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUltimoAcesso.GotFocus
        txtUltimoAcesso.SelectAll()
    End Sub


    '----- EVENTOS DO FORMULÁRIO -----

    Private Sub frmCadastroUsuarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Fails if the form was shown without an owner, because Owner is then Nothing.
        Owner.BringToFront()
    End Sub

    Private Sub frmCadastroUsuarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            btSalvar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.E Then
            btExcluir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            btProcurar.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Moves focus to the next control, so Enter acts like Tab.
            SendKeys.Send("{TAB}")
            ' Enter só passa ao próximo campo; suprimido, não chega ao KeyPress, que salvaria.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub frmCadastroUsuarios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter saves and Escape closes when a key press reaches the form.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SalvarUsuario()
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub frmCadastroUsuarios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Preenche o listview com as empresas instaladas
        ListarEmpresas()
        'Preenche o comboBox com os perfis de acesso
        ListarPerfis()
    End Sub

    ''' <summary>
    ''' Builds items as "NN. descricao", for example "03. Gerente". SalvarUsuario reads the first
    ''' two characters back and LocalizarUsuario searches by them, so this format must stay in step
    ''' with both. Items are never cleared, which assumes only Load calls this.
    ''' </summary>
    Private Sub ListarPerfis()
        Dim strSql As String = "SELECT * FROM `nss`.`permissao_menu` ORDER BY `id_permissao` "
        Dim rsTabela As New ADODB.Recordset

        If Consultar(strSql, rsTabela, True, False) Then
            If rsTabela.RecordCount > 0 Then
                Do Until rsTabela.EOF
                    cbPerfilMenu.Items.Add(Format(rsTabela.Fields("id_permissao").Value, "00") & ". " & rsTabela.Fields("descricao").Value)
                    rsTabela.MoveNext()
                Loop
            End If
        End If

    End Sub

End Class
