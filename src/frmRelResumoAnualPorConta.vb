' Builds and shows an annual per-account summary report. On print, BuscarValores rebuilds the
' temporary table rel_ano from the cost entries in lan_custo. It writes one row per account and
' month in the chosen range, holding per-cost-code totals in columns 1 to 12, the month's debit
' and credit, and a running balance. btImprimir_Click then reads that table into a Crystal Reports
' document with a header subreport and opens it in frmRelatorio. Every query is limited to
' gstrModeloOrdem, and a non-blank account in the combo narrows the rows to that account.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelResumoAnualPorConta

    ''' <summary>
    ''' Shared buffer for the SQL text of whichever method runs; each step overwrites it right
    ''' before its Consultar or Executar call, so no value is carried from one step to the next.
    ''' </summary>
    Private pstrSQL As String
    Private pstrMesContabil As String = getConfig("MES_CONTABIL", "")
    ''' <summary>
    ''' Read once when the form is created; Load passes this year to DateSerial, so it must convert
    ''' to a year number.
    ''' </summary>
    Private pstrAnoContabil As String = getConfig("ANO_CONTABIL", "")

    ''' <summary>
    ''' Esc closes the form and Ctrl+P runs the print button as if it had been clicked.
    ''' </summary>
    Private Sub frmRelResumoAnualPorConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            Me.btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelResumoAnualPorConta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults the range to January through December of the accounting year. Only month and
        ' year matter later, because BuscarValores uses the first day of the start month and the
        ' end day of the end month.
        dtpMesAno1.Value = DateSerial(pstrAnoContabil, 1, 1)
        dtpMesAno2.Value = DateSerial(pstrAnoContabil, 12, 1)
        Call PreencherComboBox()
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Dim objRpt As New ReportDocument
        Dim objRs As ADODB.Recordset = New ADODB.Recordset
        Dim strFiltro As String = ""

        ' The form stays disabled and the waiting form stays open for the whole run; each way out
        ' below re-enables the form and closes frmAguarde.
        Me.Enabled = False
        AbrirFormAguarde("", Nothing)

        If Len(Trim(cbxConta.Text)) > 0 Then strFiltro &= " AND c.conta = """ & SqlTexto(cbxConta.Text) & """ "

        ' rel_ano is a temporary table, which exists per database session, so the SELECT below
        ' sees the rows BuscarValores wrote only when it runs in that same session.
        Call BuscarValores()

        pstrSQL = "SELECT * FROM rel_ano "

        If Consultar(pstrSQL, objRs, True, False) Then
            With objRs
                ' An empty rel_ano, such as no entries in the range for the chosen account, only
                ' shows a message and opens no report.
                If .RecordCount > 0 Then
                    Try
                        objRpt.Load(Application.StartupPath & "\rel\relResumoAnualPorConta.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\relResumoAnualPorConta.rpt", MsgBoxStyle.Critical)
                        ' This exit skips the cleanup at the end of the method, so it closes the
                        ' recordset and restores the form itself before leaving.
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End Try

                    objRpt.SetDataSource(objRs)
                    ' The header subreport is looked up by its file name inside the main .rpt and
                    ' gets its own data source.
                    objRpt.Subreports.Item("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio())


                    objRpt.SetParameterValue("p_modelo_ordem", gstrModeloOrdem)
                    objRpt.SetParameterValue("p_titulo", "Movimentação Mensal")
                    objRpt.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                    objRpt.SetParameterValue("p_descricao", "Período de: " & dtpMesAno1.Text & " a " & dtpMesAno2.Text)

                    Dim f As frmRelatorio = New frmRelatorio
                    f.cryRpt = objRpt
                    f.Show(Me)
                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        Me.Enabled = True
        frmAguarde.Close()

    End Sub

    ''' <summary>
    ''' Recreates rel_ano and fills it in phases. First it inserts one row per account and month
    ''' that has entries. Then, for each row, it fills the per-code columns, the debit and the
    ''' credit, and the running balance. An account's rows must come one after another, because its
    ''' opening balance is computed once when conta changes and is then carried month to month in
    ''' dblAnterior.
    ''' </summary>
    Private Sub BuscarValores()

        Dim objRsRelat As New ADODB.Recordset
        Dim objRs2 As New ADODB.Recordset
        Dim strFiltro As String = ""
        Dim iMes As Integer
        Dim dblValor As Double
        Dim dblCredito, dblDebito As Double
        Dim strMes, strAno As String
        Dim strConta As String = ""
        Dim dblAnterior As Double
        Dim strContaAtual As String = ""

        If Len(Trim(cbxConta.Text)) > 0 Then strFiltro &= " AND c.conta = """ & SqlTexto(cbxConta.Text) & """ "

        ' Dropping first lets the report run again in the same session without CREATE failing on
        ' an existing table.
        Executar("DROP TABLE IF EXISTS `rel_ano`", True, 0, "")

        pstrSQL = "CREATE TEMPORARY TABLE `rel_ano` ( "
        pstrSQL &= "`mes` varchar(2) NOT NULL DEFAULT '', "
        pstrSQL &= "`ano` varchar(4) NOT NULL DEFAULT '', "
        pstrSQL &= "`conta` varchar(30) NULL DEFAULT NULL, "
        pstrSQL &= "`titulo` varchar(255) NULL DEFAULT NULL, "
        pstrSQL &= "`atual` double NULL DEFAULT NULL, "
        pstrSQL &= "`debito` double NULL DEFAULT NULL, "
        pstrSQL &= "`credito` double NULL DEFAULT NULL, "
        ' Columns `1` to `12` are filled by the loop further down with totals for cost-type codes
        ' 1 to 12, not with months.
        pstrSQL &= "`1` double NULL DEFAULT NULL, "
        pstrSQL &= "`2` double NULL DEFAULT NULL, "
        pstrSQL &= "`3` double NULL DEFAULT NULL, "
        pstrSQL &= "`4` double NULL DEFAULT NULL, "
        pstrSQL &= "`5` double NULL DEFAULT NULL, "
        pstrSQL &= "`6` double NULL DEFAULT NULL, "
        pstrSQL &= "`7` double NULL DEFAULT NULL, "
        pstrSQL &= "`8` double NULL DEFAULT NULL, "
        pstrSQL &= "`9` double NULL DEFAULT NULL, "
        pstrSQL &= "`10` double NULL DEFAULT NULL, "
        pstrSQL &= "`11` double NULL DEFAULT NULL, "
        pstrSQL &= "`12` double NULL DEFAULT NULL "
        pstrSQL &= "); "

        Executar(pstrSQL, True, 0, "")

        'BUSCA DE ONDE SERA FEITO OS AGRUPAMENTOS
        pstrSQL = "INSERT INTO rel_ano (mes, ano, conta, titulo) "
        ' The month is zero-padded, so 3 becomes '03', which is the text later matched against
        ' mes. Grouping by month-year plus account gives one row per pair.
        pstrSQL &= "SELECT LPAD(MONTH(c.data),2,'0'), YEAR(c.data), c.conta, t.descricao "
        pstrSQL &= "FROM lan_custo as c, cad_tipo_ordem as t "
        pstrSQL &= "WHERE c.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ "
        pstrSQL &= "  AND c.id_tipo_ordem = t.id_tipo_ordem " & strFiltro & " "
        ' The range runs from the first day of the start month to the day UltimoDiaMes returns for
        ' the end month; for example, a start of March 2024 gives the lower bound "2024-3-01".
        pstrSQL &= "  AND c.data >= """ & Year(CDate(dtpMesAno1.Text)) & "-" & Month(CDate(dtpMesAno1.Text)) & "-" & "01"" AND c.data <= """ & Year(CDate(dtpMesAno2.Text)) & "-" & Month(CDate(dtpMesAno2.Text)) & "-" & UltimoDiaMes(Month(CDate(dtpMesAno2.Text)), Year(CDate(dtpMesAno2.Text))) & """ "
        pstrSQL &= "GROUP BY CONCAT(MONTH(c.data),YEAR(c.data)), c.conta  "
        pstrSQL &= "ORDER BY c.conta, YEAR(c.data), MONTH(c.data) "

        Executar(pstrSQL, True, 0, "")

        pstrSQL = "SELECT mes, ano, conta FROM rel_ano "
        Consultar(pstrSQL, objRsRelat, True, False)

        ' Rows are walked once; a new conta value starts a new account and recomputes its opening
        ' balance.
        If objRsRelat.RecordCount > 0 Then
            While Not objRsRelat.EOF
                strMes = objRsRelat.Fields("mes").Value.ToString
                strAno = objRsRelat.Fields("ano").Value.ToString
                strConta = objRsRelat.Fields("conta").Value.ToString

                'CALCULA O SALDO ANTERIOR DA CONTA QUANDO ELA MUDA
                If strConta <> strContaAtual Then
                    ' Opening balance is the debits minus the credits of all this account's
                    ' entries dated before the start, joined to cad_tipo_custo by code, with tipo
                    ' 'D' or 'C' under the same modelo_ordem; debits of 500 and credits of 200
                    ' give 300.
                    strContaAtual = strConta
                    'CALCULAR TOTAL DEBITO DO PERIODO ANTERIOR AO INICIO DO PERIODO SELECIONADO
                    pstrSQL = "SELECT COALESCE(SUM(custo.valor),0) AS total FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo " & _
                              "WHERE custo.conta = """ & SqlTexto(strConta) & """ " & _
                              "AND custo.data < """ & Year(CDate(dtpMesAno1.Text)) & "-" & Month(CDate(dtpMesAno1.Text)) & "-" & "01"" " & _
                              "AND tipo_custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                              "AND custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                              "AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'"

                    Consultar(pstrSQL, objRs2, True, False)

                    If objRs2.RecordCount > 0 Then
                        ' COALESCE makes an account with no earlier entries total 0, and the text
                        ' value is converted to Double on assignment.
                        dblAnterior = IIf(String.IsNullOrEmpty(objRs2.Fields("total").Value.ToString), 0, objRs2.Fields("total").Value.ToString)
                    Else
                        dblAnterior = 0
                    End If
                    If objRs2.State = ADODB.ObjectStateEnum.adStateOpen Then objRs2.Close()

                    'CALCULAR TOTAL CREDITO DO PERIODO ANTERIOR AO INICIO DO PERIODO SELECIONADO
                    pstrSQL = "SELECT COALESCE(SUM(custo.valor),0) AS total FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo " & _
                              "WHERE custo.conta = """ & SqlTexto(strConta) & """ " & _
                              "AND custo.data < """ & Year(CDate(dtpMesAno1.Text)) & "-" & Month(CDate(dtpMesAno1.Text)) & "-" & "01"" " & _
                              "AND tipo_custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                              "AND custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                              "AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'"
                    Consultar(pstrSQL, objRs2, True, False)

                    If objRs2.RecordCount > 0 Then
                        dblAnterior -= IIf(String.IsNullOrEmpty(objRs2.Fields("total").Value.ToString), 0, objRs2.Fields("total").Value.ToString)
                    Else
                        dblAnterior = 0
                    End If
                    If objRs2.State = ADODB.ObjectStateEnum.adStateOpen Then objRs2.Close()
                End If
                'ATUALIZAR COM O TOTAL DA TABELA
                For iMes = 1 To 12
                    ' Sums this row's month, year and account for entries whose cod_tipo_custo
                    ' equals the loop index. This query has no COALESCE, so a month without
                    ' entries yields NULL, whose empty text the check below turns into 0.
                    pstrSQL = "SELECT SUM(valor) as total FROM lan_custo WHERE MONTH(data) = """ & SqlTexto(strMes) & """ AND YEAR(data) = """ & SqlTexto(strAno) & """ AND modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """  AND conta =  """ & SqlTexto(strConta) & """ AND cod_tipo_custo = " & iMes & " "
                    Consultar(pstrSQL, objRs2, True, False)
                    If objRs2.RecordCount > 0 Then
                        dblValor = IIf(String.IsNullOrEmpty(objRs2.Fields("total").Value.ToString), 0, objRs2.Fields("total").Value.ToString)
                    Else
                        dblValor = 0
                    End If
                    If objRs2.State = ADODB.ObjectStateEnum.adStateOpen Then objRs2.Close()
                    pstrSQL = "UPDATE rel_ano SET "
                    ' Double to string follows the current culture, so a comma decimal separator
                    ' is swapped for a dot to form a SQL number; for example, 12,5 becomes 12.5.
                    pstrSQL &= "`" & iMes & "` = " & Replace(dblValor, ",", ".") & " "
                    pstrSQL &= "WHERE mes = """ & SqlTexto(strMes) & """ "
                    pstrSQL &= "  AND ano = """ & SqlTexto(strAno) & """ "
                    pstrSQL &= "  AND conta = """ & SqlTexto(strConta) & """ "
                    Executar(pstrSQL, True, 0, "")
                Next

                'CALCULAR TOTAL DEBITO DO MES SELECIONADO
                pstrSQL = "SELECT COALESCE(SUM(custo.valor),0) AS total FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo " & _
                          "WHERE MONTH(data) = """ & SqlTexto(strMes) & """ AND YEAR(data) = """ & SqlTexto(strAno) & """ " & _
                          "AND conta =  """ & SqlTexto(strConta) & """ " & _
                          "AND tipo_custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                          "AND custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                          "AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D' "
                ' The month's debit and credit use the same join as the opening balance, limited
                ' to this month. They are stored in the row and also move the running balance.
                Consultar(pstrSQL, objRs2, True, False)
                If objRs2.RecordCount > 0 Then
                    dblDebito = IIf(String.IsNullOrEmpty(objRs2.Fields("total").Value.ToString), 0, objRs2.Fields("total").Value.ToString)
                Else
                    dblDebito = 0
                End If
                If objRs2.State = ADODB.ObjectStateEnum.adStateOpen Then objRs2.Close()

                'CALCULAR TOTAL CREDITO DO MES SELECIONADO
                pstrSQL = "SELECT COALESCE(SUM(custo.valor),0) AS total FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo " & _
                          "WHERE MONTH(data) = """ & SqlTexto(strMes) & """ AND YEAR(data) = """ & SqlTexto(strAno) & """ " & _
                          "AND conta =  """ & SqlTexto(strConta) & """ " & _
                          "AND tipo_custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                          "AND custo.modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ " & _
                          "AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C' "
                Consultar(pstrSQL, objRs2, True, False)
                If objRs2.RecordCount > 0 Then
                    dblCredito = IIf(String.IsNullOrEmpty(objRs2.Fields("total").Value.ToString), 0, objRs2.Fields("total").Value.ToString)
                Else
                    dblCredito = 0
                End If
                If objRs2.State = ADODB.ObjectStateEnum.adStateOpen Then objRs2.Close()

                ' Every row adds its month's debit minus credit: balance 300, debit 100, credit 40
                ' gives 360.
                dblAnterior -= (dblCredito - dblDebito)

                pstrSQL = "UPDATE rel_ano SET "
                pstrSQL &= "  debito = " & Replace(dblDebito, ",", ".") & ", "
                pstrSQL &= "  credito = " & Replace(dblCredito, ",", ".") & ", "
                ' atual holds the balance at the end of this month, and that value carries into
                ' the next row of the same account.
                pstrSQL &= "  atual = " & Replace(dblAnterior, ",", ".") & " "
                pstrSQL &= "WHERE mes = """ & SqlTexto(strMes) & """ "
                pstrSQL &= "  AND ano = """ & SqlTexto(strAno) & """ "
                pstrSQL &= "  AND conta = """ & SqlTexto(strConta) & """ "

                Executar(pstrSQL, True, 0, "")

                objRsRelat.MoveNext()
            End While
        End If

        If objRsRelat.State = ADODB.ObjectStateEnum.adStateOpen Then objRsRelat.Close()

    End Sub

    ''' <summary>
    ''' Escapes text for a double-quoted SQL literal with backslashes. Backslashes are escaped first
    ''' so the ones added for quotes are not doubled, so a"b becomes a\"b; Nothing becomes an empty
    ''' string.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("""", "\""").Replace("'", "\'")
    End Function

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the account filter with the distinct cod_conta values of the current modelo_ordem. The
    ''' leading blank entry, added only when some account exists, lets the user clear the filter,
    ''' and BuscarValores reads a blank as all accounts.
    ''' </summary>
    Private Sub PreencherComboBox()

        Dim objRs As ADODB.Recordset = New ADODB.Recordset

        cbxConta.Items.Clear()

        pstrSQL = "SELECT cod_conta FROM cad_tipo_ordem WHERE modelo_ordem = """ & SqlTexto(gstrModeloOrdem) & """ GROUP BY cod_conta ORDER BY cod_conta"

        If Consultar(pstrSQL, objRs, True, False) Then
            With objRs
                If .RecordCount > 0 Then
                    cbxConta.Items.Add("")
                    While Not .EOF
                        ' A null or empty cod_conta is listed as a blank item.
                        cbxConta.Items.Add(IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString))
                        .MoveNext()
                    End While
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

    End Sub

End Class
