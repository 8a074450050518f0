''' <summary>
''' A Windows Forms editor for order-type records in cad_tipo_ordem, limited to the current
''' gstrModeloOrdem model. Buttons and Ctrl shortcuts lead to clearing, to validating and then
''' saving, to deleting, and to searching. Searches open frmCadPesquisa. When this form becomes
''' enabled again, it reads the first column of the selected result and loads either an order type
''' or an account, depending on which table the search ran against. The hidden id box decides
''' between insert and update and enables delete. Every database method overwrites the shared
''' pstrSQL before it uses it.
''' </summary>
Public Class frmCadTipoOrdem

    ''' <summary>
    ''' Shared SQL buffer; each query method assigns it fresh, so nothing meaningful carries over
    ''' between calls.
    ''' </summary>
    Dim pstrSQL As String = ""

    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        ' A selected row in the search dialog at the moment the form is re-enabled is taken as the
        ' user's pick.
        If Me.Enabled Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                ' The table of the last search picks the loader, so one handler serves both the
                ' order-type search and the account search; any other table is ignored.
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()
                    Case "cad_tipo_ordem"
                        BuscaDados(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                    Case "cad_conta"
                        BuscaDadosConta(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                End Select
            End If
        End If

    End Sub

    Private Sub TudoMaiusculo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Upper-cases each typed character at form level; text boxes get this only when the form
        ' previews keys.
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
        ' Restricting the search to the current model keeps other models' order types out of the
        ' list.
        frmCadPesquisa.SetarDadosPesquisa("cad_tipo_ordem", "modelo_ordem = """ & gstrModeloOrdem & """", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Declared without a type, so it returns Object. All required-field and foreign-key checks run
    ''' first, then MostrarCamposNaoPreenchidos gives the combined outcome. Salvar runs only when
    ''' that outcome is true, and the click handler ignores the returned value.
    ''' </summary>
    Private Function ValidarForm()
        ValidarCampoObrigatorio(txtCod_tipo_ordem, "Código do tipo de ordem deve ser informado", ".")
        ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")
        ValidarCampoObrigatorio(txtCod_conta, "Código da conta deve ser informado", ".")

        ' The account must exist in cad_conta under the same model, matched on the escaped text.
        ValidarChaveEstrangeira(txtCod_conta, "Código da conta inválido", "cad_conta", "cod_conta = """ & TextoSQL(txtCod_conta.Text) & """ AND modelo_ordem = """ & gstrModeloOrdem & """ ", "")

        Dim aRegras As Object = MostrarCamposNaoPreenchidos()
        ' aRegras is an Object, so the If converts it to Boolean at run time.
        If aRegras Then
            Salvar()
        End If

        Return aRegras

    End Function

    'cod_tipo_ordem  
    'descricao
    'cod_conta

    Private Sub Salvar()

        Dim rstDados As New ADODB.Recordset

        'Verifica se alguém inseriu a mesma ordem anteriormente
        If Len(Trim(txtId_tipo_ordem.Text)) = 0 Then
            pstrSQL = "SELECT id_tipo_ordem "
            pstrSQL &= "FROM cad_tipo_ordem "
            pstrSQL &= "WHERE cod_tipo_ordem = """ & TextoSQL(txtCod_tipo_ordem.Text.Trim) & """ "
            pstrSQL &= "  AND cod_conta = """ & TextoSQL(txtCod_conta.Text.Trim) & """ "
            pstrSQL &= "  AND modelo_ordem = """ & gstrModeloOrdem & """ "
            Consultar(pstrSQL, rstDados, True, False)
            ' On a duplicate, the method warns and stops before building any write, so the typed
            ' fields stay on screen.
            If rstDados.RecordCount > 0 Then MsgBox("Tipo de ordem já cadastrado. Verifique!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, gstrTituloMensagem) : rstDados.Close() : Exit Sub
            If rstDados.State = ADODB.ObjectStateEnum.adStateOpen Then rstDados.Close()
        End If

        If Len(Trim(txtId_tipo_ordem.Text)) = 0 Then
            ' Using the INSERT ... SET form lets the single column list below follow either verb.
            pstrSQL = "INSERT INTO cad_tipo_ordem SET "
        Else
            pstrSQL = "UPDATE cad_tipo_ordem SET "
        End If

        pstrSQL &= "cod_tipo_ordem  = """ & TextoSQL(txtCod_tipo_ordem.Text) & """, "
        pstrSQL &= "descricao       = """ & TextoSQL(txtDescricao.Text) & """, "
        ' A blank account is written as NULL instead of an empty string.
        pstrSQL &= "cod_conta       = " & IIf(Len(Trim(txtCod_conta.Text)) = 0, "NULL", """" & TextoSQL(txtCod_conta.Text) & """") & ", "
        pstrSQL &= "modelo_ordem    = """ & gstrModeloOrdem & """, "
        ' The audit timestamp comes from the local clock.
        pstrSQL &= "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL &= "id_usuario      = """ & usuario.id & """ "

        If Len(Trim(txtId_tipo_ordem.Text)) > 0 Then
            ' Only the update gets a WHERE clause; the insert has none.
            pstrSQL &= "WHERE id_tipo_ordem = " & txtId_tipo_ordem.Text
        End If

        Executar(pstrSQL, True, 0, "")

        ' Clearing after a save blanks the id, so the next save is treated as an insert.
        LimparCamposLocal()

    End Sub

    Private Sub LimparCamposLocal()

        LimparCamposDoForm(Me, txtDescricao)

    End Sub

    Public Sub BuscaDados(ByVal aintId As Integer)
        Dim rstCadastro As New ADODB.Recordset
        With rstCadastro

            pstrSQL = "SELECT * " & _
                      "FROM cad_tipo_ordem " & _
                      "WHERE id_tipo_ordem = " & aintId

            If Consultar(pstrSQL, rstCadastro, True, False) Then
                If .RecordCount > 0 Then
                    txtId_tipo_ordem.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString), "", .Fields("id_tipo_ordem").Value.ToString), "######", True)
                    txtCod_tipo_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), "", .Fields("cod_tipo_ordem").Value.ToString)
                    ' Codes shorter than five characters go through the same five-place mask that
                    ' FormatarInteiro applies on LostFocus, so loaded codes and typed codes look
                    ' alike.
                    If txtCod_tipo_ordem.Text.Trim.Length < 5 Then txtCod_tipo_ordem.Text = Formatar(txtCod_tipo_ordem.Text, "#####", True)
                    txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    txtCod_conta.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", _
                                            .Fields("cod_conta").Value.ToString)
                    ' Loading an order type also fills in its account description through the same
                    ' lookup used on LostFocus.
                    If Len(Trim(txtCod_conta.Text)) > 0 Then
                        BuscaDadosConta(txtCod_conta.Text)
                    End If

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End If
        End With

    End Sub

    Private Sub Excluir()

        ' With no record loaded there is nothing to delete.
        If Len(Trim(txtId_tipo_ordem.Text)) = 0 Then Exit Sub

        If MsgBox("Tem certeza de que deseja excluir o Tipo de Ordem `" & txtDescricao.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.No Then Exit Sub

        pstrSQL = "DELETE FROM cad_tipo_ordem WHERE id_tipo_ordem = " & txtId_tipo_ordem.Text
        Executar(pstrSQL, True, 0, "")
        LimparCamposLocal()

    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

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
            ' Enter moves focus forward as Tab does.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_ordem.GotFocus, _
                                                                                              txtDescricao.GotFocus, _
                                                                                              txtCod_conta.GotFocus
        ' Late binding through Object lets one handler select the text of all three boxes.
        Dim lctrControle As Object = sender
        lctrControle.SelectAll()
    End Sub

    Private Sub FormatarInteiro(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_ordem.LostFocus
        Dim lctrControle As Object = sender
        If Len(Trim(lctrControle.Text)) > 0 Then
            ' Blank codes are left blank instead of being masked.
            lctrControle.text = Formatar(lctrControle.text, "#####", True)
        End If
    End Sub

    Private Sub btnPesConta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesConta.Click
        ' The chosen account comes back through the cad_conta branch of ExecutarEnabledChanged.
        frmCadPesquisa.SetarDadosPesquisa("cad_conta", " modelo_ordem = """ & gstrModeloOrdem & """ ", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    Public Sub BuscaDadosConta(ByVal astrCod_conta As String)
        Dim rstCadastro As New ADODB.Recordset
        With rstCadastro

            pstrSQL = "SELECT * " & _
                      "FROM cad_conta " & _
                      "WHERE cod_conta = """ & TextoSQL(astrCod_conta) & """ " & _
                      "AND modelo_ordem = """ & gstrModeloOrdem & """ "

            If Consultar(pstrSQL, rstCadastro, True, False) Then
                If .RecordCount > 0 Then
                    ' Each row overwrites both boxes, so when several rows match, the last one
                    ' wins.
                    Do Until .EOF
                        txtCod_conta.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)
                        txtDescr_conta.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        .MoveNext()
                    Loop
                Else
                    ' An unknown code clears the description but keeps what the user typed.
                    txtDescr_conta.Text = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End If
        End With
    End Sub

    Private Sub txtCod_conta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_conta.LostFocus
        If Len(Trim(txtCod_conta.Text)) > 0 Then
            BuscaDadosConta(txtCod_conta.Text)
        Else
            ' Clearing the code also clears its stale description.
            txtDescr_conta.Text = ""
        End If
    End Sub

    Private Sub frmCadTipoOrdem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Escapes values for double-quoted SQL literals. Backslashes are doubled before quotes are
    ''' escaped, so the backslash added for a quote is not doubled again: a"b becomes a\"b, and a\b
    ''' becomes a\\b.
    ''' </summary>
    Private Function TextoSQL(ByVal astrValor As String) As String
        ' Nothing is passed through unchanged.
        If astrValor Is Nothing Then Return astrValor
        Return astrValor.Replace("\", "\\").Replace("""", "\""")
    End Function
End Class
