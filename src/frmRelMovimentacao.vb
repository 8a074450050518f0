Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Monthly movement report form. The user picks an order through the search form, and can narrow
''' the report by sub-order, by account or by a range of months. Printing runs one aggregate query
''' on lan_custo and gives the ADO recordset to a Crystal report, which opens in frmRelatorio. The
''' account list is rebuilt whenever the chosen order changes.
''' </summary>
Public Class frmRelMovimentacao

    'Consultas
    Dim pstrSQL As String

    ''' <summary>
    ''' The accounting month and year are read from configuration once, when the form instance is
    ''' created, not on each Load. Load passes them to DateSerial, so both must convert to numbers.
    ''' </summary>
    Dim pstrMesContabil As String = getConfig("MES_CONTABIL", "")
    Dim pstrAnoContabil As String = getConfig("ANO_CONTABIL", "")

    ''' <summary>
    ''' Runs on every change of Enabled, but acts only when the form becomes enabled and the search
    ''' form's result list still has a selected row. btImprimir_Click sets Enabled back to True at
    ''' its end, so a selection left in frmCadPesquisa makes the order reload after each print as
    ''' well.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()
                    ' The dispatch is by the first table of the search. For cad_tipo_ordem, the
                    ' text of the selected row's first subitem is passed to BuscaDadosOrdem, and
                    ' its Integer parameter converts that text to an id.
                    Case "cad_tipo_ordem"

                        'Popular as variáveis de pesquisa
                        BuscaDadosOrdem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)

                    ' A search on any other table only shows a not-found message and changes none
                    ' of the filters.
                    Case Else
                        MsgBox("Pesquisa não econtrada", vbExclamation, gstrTituloMensagem)

                End Select
            End If
        End If
    End Sub

    Private Sub frmRelMovimentacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then 'Quando pressionado o tecla ESC 
            'Fechar o formulário 
            Me.Close()
        ElseIf ((e.Control = True) And (e.KeyCode = Keys.P)) Then  'Quando pressionado o tecla CTRL+P
            ' PerformClick sends Ctrl+P through the same handler as the print button, so both
            ' follow the same disable, query and report path.
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelMovimentacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start on day 1 of the configured accounting month. The query uses only
        ' their month and year, so the day shown never changes the result.
        dtpMesAno1.Value = DateSerial(pstrAnoContabil, pstrMesContabil, 1)
        dtpMesAno2.Value = DateSerial(pstrAnoContabil, pstrMesContabil, 1)

        ' Fills the account list for the current model, filtered by whatever order code
        ' txtCod_ordem holds at this point.
        PreencherComboBox()
    End Sub

    Private Function EscaparTexto(ByVal astrValor As String) As String
        ' Backslashes are doubled first, and only then is each double quote given a backslash; in
        ' the other order the backslash added before a quote would be doubled too. Example: a"b
        ' becomes a\"b, and a\b becomes a\\b, so the value can sit inside a double-quoted SQL
        ' literal.
        Return astrValor.Replace("\", "\\").Replace("""", "\""")
    End Function

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        ' The report document is disposed when its file fails to load or the query returns no
        ' rows. Otherwise frmRelatorio receives it through cryRpt.
        Dim rptReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim rs As New ADODB.Recordset
        ' Each optional filter begins with " AND", so the clauses can be appended in any
        ' combination straight after the join condition of the main query.
        Dim pstrWhere As String = ""

        'Desabilitar o formulário
        Me.Enabled = False

        ' The wait form is closed on both exits of this method: in the report-load error branch
        ' and at the end.
        Call AbrirFormAguarde("", Nothing)

        ' A field that is blank or holds only spaces adds no filter. A field with content is
        ' compared as typed, untrimmed, after escaping.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            pstrWhere = pstrWhere + " AND c.cod_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ "
        End If

        If Len(Trim(txtSubOrdem.Text)) > 0 Then
            pstrWhere = pstrWhere + " AND c.sub_ordem = """ & EscaparTexto(txtSubOrdem.Text) & """ "
        End If

        ' The account list starts with an empty entry, so choosing it removes the account filter.
        If Len(Trim(cbxConta.Text)) > 0 Then
            pstrWhere = pstrWhere + " AND c.conta = """ & EscaparTexto(cbxConta.Text) & """ "
        End If

        'Selecionar os dados para BO do Crystal
        pstrSQL = "SELECT " & _
              "c.cod_ordem AS cod_ordem, " & _
              "       c.conta AS conta, " & _
              "       t.descricao AS descricao, " & _
              "       c.sub_ordem AS sub_ordem, " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),0) - COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),0) as anterior, " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),0) as debito, " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),0) as credito, " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 1),0) as '1', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 2),0) as '2', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 3),0) as '3', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 4),0) as '4', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 5),0) as '5', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 6),0) as '6', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 7),0) as '7', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 8),0) as '8', " & _
              "       COALESCE((SELECT SUM(part_fin_cons) FROM cad_ordem WHERE cad_ordem.cod_ordem = c.cod_ordem AND cad_ordem.sub_ordem = c.sub_ordem AND cad_ordem.cod_conta = c.conta AND cad_ordem.modelo_ordem = """ & gstrModeloOrdem & """),0) as '9', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 10),0) as '10', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 11),0) as '11', " & _
              "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = 12),0) as '12' " & _
              "FROM lan_custo as c, cad_tipo_ordem as t " & _
              "WHERE c.modelo_ordem = """ & gstrModeloOrdem & """  " & _
              " AND c.id_tipo_ordem = t.id_tipo_ordem " & pstrWhere & " " & _
              "  AND ( " & _
              "round( COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),'0.00') - COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),'0.00'),2) <> '0.00' " & _
              "   OR COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),'0.00') <> '0.00' " & _
              "   OR COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & Year(dtpMesAno1.Text) & "-" & Month(dtpMesAno1.Text) & "-01"" AND custo.data <= """ & Year(dtpMesAno2.Text) & "-" & Month(dtpMesAno2.Text) & "-" & UltimoDiaMes(Month(dtpMesAno2.Text), Year(dtpMesAno2.Text)) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),'0.00') <> '0.00') " & _
              "GROUP BY c.cod_ordem, c.sub_ordem, c.conta " & _
              "ORDER BY c.conta, c.cod_ordem, c.sub_ordem "
        ' The query returns one row per cod_ordem, sub_ordem and conta, with the description taken
        ' from cad_tipo_ordem. anterior is the sum of type 'D' entries minus the sum of type 'C'
        ' entries dated before day 1 of the start month. debito and credito sum the same types
        ' from day 1 of the start month to the last day of the end month, given by UltimoDiaMes.
        ' Columns '1' to '12' sum each cod_tipo_custo in that range, except '9', which is
        ' part_fin_cons from cad_ordem with no date bound. Example: start month 2 and end month 4
        ' give a range from day 1 of month 2 to the last day of month 4, and anterior covers
        ' everything before.
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                ' A row reaches the report only if its opening balance, rounded to two places, or
                ' its period debit or its period credit differs from '0.00'. An empty result shows
                ' a message, disposes the report and opens no viewer.
                If .RecordCount > 0 Then
                    Try
                        ' The ODC model has its own layout. Both files are looked up in the rel
                        ' folder under the application's startup path.
                        If gstrModeloOrdem = "ODC" Then
                            rptReport.Load(Application.StartupPath & "\rel\relMovimentacaoODC.rpt")
                        Else
                            rptReport.Load(Application.StartupPath & "\rel\relMovimentacao.rpt")
                        End If
                    Catch exc As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\relMovimentacao.rpt", MsgBoxStyle.Critical)
                        ' On a load failure this branch undoes the form's busy state itself
                        ' (re-enable, close the wait form, dispose the report), because Exit Sub
                        ' skips the cleanup at the end of the method.
                        Me.Enabled = True
                        frmAguarde.Close()
                        rptReport.Dispose()
                        Exit Sub
                    End Try

                    ' The recordset is the main data source, so the aliases in the SELECT
                    ' (cod_ordem, conta, anterior, debito, credito and '1' to '12') must match the
                    ' fields the .rpt expects.
                    rptReport.SetDataSource(rs)

                    'Subrelatórios
                    rptReport.Subreports("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio)

                    'Parâmetros
                    rptReport.SetParameterValue("p_modelo_ordem", gstrModeloOrdem)
                    ' The parameter names must match those defined in the report file, or
                    ' SetParameterValue will not find them.
                    rptReport.SetParameterValue("p_titulo", "Movimentação Mensal")
                    rptReport.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                    ' The period label uses the pickers' displayed Text, while the query uses only
                    ' the month and year taken from that same text.
                    rptReport.SetParameterValue("p_descricao", "Período de: " & dtpMesAno1.Text & " a " & dtpMesAno2.Text)

                    Dim frm As frmRelatorio = New frmRelatorio
                    frm.cryRpt = rptReport
                    ' The viewer opens modeless with this form as owner, so the method carries on
                    ' at once to close the recordset and re-enable the form.
                    frm.Show(Me)

                Else
                    ' A successful query with no rows ends here, and the report is disposed
                    ' because no viewer will take it.
                    MsgBox("Nenhum resultado encontrado", vbInformation, "Atenção")
                    rptReport.Dispose()
                End If
                ' The recordset is closed only if open, so a recordset left closed by the query
                ' helper is not closed twice.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        'Habilitar o formulário
        Me.Enabled = True

        ' This runs after Enabled is set back to True, which has already fired
        ' ExecutarEnabledChanged.
        frmAguarde.Close()


    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOrdem.Click
        ' The search is limited to orders of the current model, using the same double-quoted
        ' literal style as the other SQL here. The chosen row is read back in
        ' ExecutarEnabledChanged when this form is enabled again.
        frmCadPesquisa.SetarDadosPesquisa("cad_tipo_ordem", "modelo_ordem = """ & gstrModeloOrdem & """", "", "")
        ' Shown modeless with this form as owner, so this handler returns at once and no selection
        ' is handled here.
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' The id is an Integer joined straight into the SQL, so it needs no quoting or escaping. The
    ''' account list is refilled even when no order is found, and then uses whatever code
    ''' txtCod_ordem still holds.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal aintId As Integer)
        Dim rs As New ADODB.Recordset
        'Buscar os dados da ordem
        pstrSQL = "SELECT * FROM cad_tipo_ordem " & _
                  "WHERE id_tipo_ordem = " & aintId

        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    ' DBNull.Value.ToString returns an empty string, so a null column ends up as
                    ' "". IIf evaluates both branches, so ToString runs twice.
                    Me.txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), "", .Fields("cod_tipo_ordem").Value.ToString)
                    ' A code shorter than five characters after trimming goes through Formatar
                    ' with the "#####" mask; longer codes stay as read.
                    If Me.txtCod_ordem.Text.Trim.Length < 5 Then
                        Me.txtCod_ordem.Text = Formatar(Me.txtCod_ordem.Text, "#####", True)
                    End If

                    ' The description gets the same null-to-empty handling as the code.
                    Me.txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                End If
                ' Closed only if open, matching the pattern used after every query in this form.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        'PREENCHER COMBO
        PreencherComboBox()
    End Sub

    ''' <summary>
    ''' The account list is rebuilt from cad_tipo_ordem for the current model. When an order code is
    ''' present it is narrowed to that code, and GROUP BY returns each cod_conta once, in order.
    ''' </summary>
    Private Sub PreencherComboBox()
        Dim rs As New ADODB.Recordset
        Dim pstrWhere As String = ""
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            ' The code is escaped like the report filters, because it is placed inside a
            ' double-quoted literal.
            pstrWhere = " AND cod_tipo_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ "
        Else
            pstrWhere = ""
        End If
        'PREENCHER COMBO
        cbxConta.Items.Clear()
        pstrSQL = "SELECT cod_conta FROM cad_tipo_ordem " & _
                  "WHERE modelo_ordem = """ & gstrModeloOrdem & """ " & pstrWhere & _
                  " GROUP BY cod_conta " & _
                  "ORDER BY cod_conta"
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    ' The blank first entry is added only when accounts exist, so clearing the
                    ' account filter is always one of the choices.
                    cbxConta.Items.Add("")
                    While Not rs.EOF
                        ' Null account codes become empty strings through ToString on DBNull, so
                        ' they appear as a second blank entry.
                        cbxConta.Items.Add(IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString))
                        rs.MoveNext()
                    End While
                End If
                ' The recordset is closed whether or not rows were found, as long as the query
                ' opened it.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

End Class
