''' <summary>
''' Maintains rows of the ctb_plano_contas table through a form with a code and a description, using
''' SQL text built in the shared pstrSQL field. Rows are loaded by BuscaDadosConta, which the search
''' window is told to call by name, or when the form is re-enabled while frmCadPesquisa has a row
''' selected. Saving runs validation first, then checks whether the code exists to choose INSERT or
''' UPDATE. Saving and deleting both clear the fields afterwards.
''' </summary>
Public Class frmCadContaContabil

    ''' <summary>
    ''' Every method that uses this field overwrites it before running it, so no earlier statement
    ''' carries over.
    ''' </summary>
    Private pstrSQL As String = ""

    Private Sub ExecutarEnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled Then
            ' The account code is taken from the first subitem of the first selected row in the
            ' search list.
            If (frmCadPesquisa.lvResultado.SelectedItems.Count > 0) Then
                Dim objTemp As Object
                objTemp = frmCadPesquisa.BuscarPrimeiraTabela
                ' Selections made for other tables are ignored; only this table's rows are loaded.
                If objTemp = "ctb_plano_contas" Then BuscaDadosConta(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
            End If
        End If
    End Sub

    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Each typed character is replaced by its uppercase form, so 'a' becomes 'A'.
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparCamposLocal()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ValidarForm()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Excluir()
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim Pesquisa As New frmPesquisaSimples
        Pesquisa.p1FormOrigem = Me
        Pesquisa.p2MetodoOrigem = "BuscaDadosConta"
        Pesquisa.p3Tabela = "ctb_plano_contas"
        Pesquisa.p5OrdemListagem = "conta ASC"
        Pesquisa.p6Colunas = p6ContaContabil
        Pesquisa.p7ColunasLista = p7ContaContabil
        Pesquisa.p8ColunasFiltro = p8ContaContabil
        Pesquisa.Show(Me)
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Function ValidarForm()
        ' Both fields are checked before the result is read, so all missing fields are reported
        ' together.
        ValidarCampoObrigatorio(txtCod_conta, "Código da conta deve ser informado", ".")
        ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")
        ValidarForm = MostrarCamposNaoPreenchidos()
        ' Salvar runs only when MostrarCamposNaoPreenchidos returns True.
        If ValidarForm Then Salvar()
    End Function

    ''' <summary>
    ''' Doubles backslashes and double quotes so a value can sit inside a double-quoted SQL literal,
    ''' e.g. ab"c\ becomes ab""c\\; Nothing becomes an empty string.
    ''' </summary>
    Private Function EscaparTexto(ByVal astrValor As String) As String
        If astrValor Is Nothing Then Return ""
        Return astrValor.Replace("\", "\\").Replace("""", """""")
    End Function

    Private Sub Salvar()
        Dim rstRecordSet As New ADODB.Recordset
        Dim vbln_conta_existe As Boolean = False

        pstrSQL = "SELECT conta "
        pstrSQL &= "FROM ctb_plano_contas "
        pstrSQL &= "WHERE conta = """ & EscaparTexto(txtCod_conta.Text) & """ "

        Consultar(pstrSQL, rstRecordSet, True, False)
        ' Any matching row marks the code as existing; the recordset is closed before the write
        ' below.
        If rstRecordSet.RecordCount > 0 Then vbln_conta_existe = True
        If rstRecordSet.State = ADODB.ObjectStateEnum.adStateOpen Then rstRecordSet.Close()

        ' Both prefixes take the same SET list, so the assignments below serve insert and update
        ' alike.
        If Not vbln_conta_existe Then
            pstrSQL = "INSERT INTO ctb_plano_contas SET "
        Else
            pstrSQL = "UPDATE ctb_plano_contas SET "
        End If

        pstrSQL &= "conta = """ & EscaparTexto(txtCod_conta.Text) & """, "
        pstrSQL &= "descrição = """ & EscaparTexto(txtDescricao.Text) & """, "
        ' grau, tipo and status are fixed, so an update also resets them to 7, 'S' and 'ATIVA'.
        pstrSQL &= "grau = 7, "
        pstrSQL &= "tipo = 'S', "
        pstrSQL &= "status = 'ATIVA' "

        ' Only the update gets a WHERE clause, limiting it to the row with this code.
        If vbln_conta_existe Then pstrSQL &= "WHERE conta = """ & EscaparTexto(txtCod_conta.Text) & """ "

        Executar(pstrSQL, True, 0, "")
        LimparCamposLocal()
    End Sub

    Private Sub LimparCamposLocal()
        LimparCamposDoForm(Me, txtCod_conta)
    End Sub

    Private Sub Excluir()
        ' A blank or all-space code skips the deletion without asking.
        If Len(Trim(txtCod_conta.Text)) <> 0 Then
            If MsgBox("Tem certeza de que deseja excluir a Conta `" & txtCod_conta.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.Yes Then
                pstrSQL = "DELETE FROM ctb_plano_contas " & _
                      "WHERE conta = """ & EscaparTexto(txtCod_conta.Text) & """ "
                Executar(pstrSQL, True, 0, "")
                LimparCamposLocal()
            End If
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            btSalvar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.E Then
            btExcluir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control by sending a Tab keystroke.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_conta.GotFocus, txtDescricao.GotFocus
        ' sender is late-bound here, so SelectAll is resolved at run time on whichever text box
        ' gained focus.
        sender.SelectAll()
    End Sub

    Public Sub BuscaDadosConta(ByVal astrCod_conta As String)
        Dim rs As New ADODB.Recordset
        pstrSQL = "SELECT * FROM ctb_plano_contas WHERE conta = """ & EscaparTexto(astrCod_conta) & """ "
        ' Fields are filled only when the query succeeds. If no row is found, only the description
        ' is cleared and the typed code stays.
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    ' A null field gives an empty string from ToString, so the IIf yields "" in
                    ' that case.
                    txtCod_conta.Text = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString), "", .Fields("conta").Value.ToString)
                    txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descrição").Value.ToString), "", .Fields("descrição").Value.ToString)
                Else
                    txtDescricao.Text = ""
                End If

                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            End With
        End If
    End Sub

End Class
