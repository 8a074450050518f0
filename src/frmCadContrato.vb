''' <summary>
''' Edits one cad_contrato row, holding its id and description in two text boxes. BuscaDados loads a
''' row by id, either when the search dialog opened by btPesquisar calls it back by name, or when
''' the form is re-enabled while frmCadPesquisa's list has a selection. Saving goes through
''' ValidarForm, which calls Salvar only when MostrarCamposNaoPreenchidos returns a true value.
''' Salvar and Excluir build SQL in the shared pstrSQL field, pass it to Executar, then clear the
''' fields. An empty id box means insert instead of update, and it blocks deletion.
''' </summary>
Public Class frmCadContrato

    ''' <summary>
    ''' Salvar, BuscaDados and Excluir each overwrite this before using it, so it only holds the
    ''' last statement built.
    ''' </summary>
    Private pstrSQL As String = ""
    ''' <summary>
    ''' Fires on every Enabled change but loads only when the form becomes enabled, using the first
    ''' subitem text of the first selected row as the id.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled = True Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                Call BuscaDados(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
            End If
        End If
    End Sub
    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        'Limpar os campos do Tab
        Call LimparCamposLocal()
    End Sub
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Each character reaching this handler is uppercased before it is inserted, so typing 'a'
        ' gives 'A'.
        e.KeyChar = e.KeyChar.ToString().ToUpper()
    End Sub
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Call ValidarForm()
    End Sub
    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Call Excluir()
    End Sub
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim objPesquisa As New frmPesquisaSimples
        objPesquisa.p1FormOrigem = Me                                                                                        'Objeto classe de origem
        ' The callback is found by this string, so renaming BuscaDados means changing this text
        ' too.
        objPesquisa.p2MetodoOrigem = "BuscaDados"                                                                            'Método a ser executado
        objPesquisa.p3Tabela = "cad_contrato"                                                                                'Nome da tabela
        objPesquisa.p4CriterioOpcional = ""                                                                                  'Criterio (ex: (where id_contrato > 10))
        objPesquisa.p5OrdemListagem = "id_contrato"                                                                          'Ordem da Listagem
        objPesquisa.p6Colunas = p6Contrato                                                             'Consulta para o Grid
        objPesquisa.p7ColunasLista = p7Contrato                                                        'Titulos das colunas
        objPesquisa.p8ColunasFiltro = p8Contrato                                                       'Colunas usadas no filtro
        objPesquisa.Show(Me)
    End Sub
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' With no return type this returns Object: whatever MostrarCamposNaoPreenchidos gave, and
    ''' Salvar runs only when that value is true.
    ''' </summary>
    Private Function ValidarForm()
        'Obrigatório
        ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")
        Dim vstrRet As Object = MostrarCamposNaoPreenchidos()
        If vstrRet Then
            Call Salvar()
        End If
        Return vstrRet
    End Function
    Private Sub Salvar()
        'Verifica se é um Insert ou Update
        If Len(Trim(txtId_contrato.Text)) = 0 Then
            'Novo contrato - Insert
            pstrSQL = "INSERT INTO cad_contrato SET "
        Else
            'Atualizando contrato - Update
            pstrSQL = "UPDATE cad_contrato SET "
        End If
        'Campos
        pstrSQL += "descricao = """ & Replace(Replace(txtDescricao.Text, "\", "\\"), """", "\""") & """, "
        ' HH gives a 24-hour clock, so 2:05 PM is written as 14:05:00.
        pstrSQL += "data_hora_usuario = """ & Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL += "id_usuario = """ & CStr(usuario.id) & """ "
        'Verifica inclusão ou alteração
        If Len(Trim(txtId_contrato.Text)) > 0 Then
            ' Only updates get a WHERE. Inserts use the INSERT ... SET form, so both statements
            ' share the same field clauses above.
            pstrSQL += "WHERE id_contrato = " & txtId_contrato.Text
        End If
        'Salvar no banco - Função generica
        Call Executar(pstrSQL, True, 0, "")
        'Limpa os campos na Tela
        Call LimparCamposLocal()
    End Sub
    Private Sub LimparCamposLocal()
        Call LimparCamposDoForm(Me, txtDescricao)
    End Sub
    Public Sub BuscaDados(ByVal astrId As String)
        'Busca somente o contrato
        Dim rsContrato As New ADODB.Recordset

        pstrSQL = "SELECT * FROM cad_contrato WHERE id_contrato = " & astrId
        If Consultar(pstrSQL, rsContrato, True, False) Then
            With rsContrato
                If .RecordCount > 0 Then
                    ' Every returned row overwrites the boxes, so the last row wins. With no rows,
                    ' the boxes keep whatever they held before.
                    While Not .EOF
                        txtId_contrato.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_contrato").Value.ToString), "", .Fields("id_contrato").Value.ToString), "######", True)
                        txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        .MoveNext()
                    End While
                End If
                ' The recordset is closed only when it is open.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If
    End Sub
    Private Sub Excluir()
        ' A blank or whitespace id means no row is loaded, so it returns without asking.
        If Len(Trim(txtId_contrato.Text)) = 0 Then
            Exit Sub
        Else
            Dim vstrRet As Microsoft.VisualBasic.MsgBoxResult
            vstrRet = MsgBox("Tem certeza de que deseja excluir o Contrato `" & txtDescricao.Text & "`?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, gstrTituloMensagem)
            If vstrRet = Microsoft.VisualBasic.MsgBoxResult.Yes Then
                pstrSQL = "DELETE FROM cad_contrato WHERE id_contrato = " & txtId_contrato.Text
                Call Executar(pstrSQL, True, 0, "")
                Call LimparCamposLocal()
            End If
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form and the Ctrl shortcuts click the buttons. In each test, = binds
        ' tighter than And, so it reads as e.Control And (KeyCode = key).
        If e.KeyCode = Keys.Escape Then
            'ESC
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            'Novo
            Call btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            'Salvar
            Call btSalvar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.E Then
            'Excluir
            Call btExcluir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            'Listar => Pesquisar
            Call btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter is turned into Tab, so it moves focus to the next control.
            SendKeys.Send("{TAB}") 'envia tecla TAB para o TextBox onde o cursor está.
        End If
    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' The sender is late-bound. Selecting all its text makes typing replace the current
        ' description.
        sender.SelectAll()
    End Sub

End Class
