Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Builds a "razão por conta" report of cost entries. On print, the code copies the chosen months'
''' entries for the current order model into a temporary table, limited by any filters that were
''' filled in. It then computes an opening balance from earlier entries and walks the copied rows in
''' date and id order, writing a running balance into each. Finally it hands the table to a Crystal
''' report shown in frmRelatorio. Load seeds the date pickers from the configured accounting month
''' and year and fills both combo boxes, and every method reuses the shared pstrSQL text after
''' overwriting it.
''' </summary>
Public Class frmRelRazaoPorConta
    Private pstrSQL As String
    ''' <summary>
    ''' Read once when the form is created and used only by Load to seed the date pickers.
    ''' </summary>
    Private pstrMesContabil As String = getConfig("MES_CONTABIL", "")
    Private pstrAnoContabil As String = getConfig("ANO_CONTABIL", "")

    Private Sub frmRelRazaoPorConta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf (e.Control And e.KeyCode = Keys.P) Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelRazaoPorConta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only the year and month of each picker reach the queries, so the day shown here has no
        ' effect on the report.
        dtpDataInicial.Value = DateSerial(pstrAnoContabil, pstrMesContabil, 1)
        dtpDataFinal.Value = DateSerial(pstrAnoContabil, pstrMesContabil, 1)

        PreencherComboBox()
        PreencherComboBoxTipoCusto()
    End Sub

    ''' <summary>
    ''' Backslashes are doubled before quotes are escaped, so the backslash added for a quote is not
    ''' doubled again. For example, a"b becomes a\"b, which fits inside the double-quoted literals
    ''' these queries build.
    ''' </summary>
    Private Function EscaparSQL(ByVal strValor As String) As String
        Return Replace(Replace(strValor, "\", "\\"), """", "\""")
    End Function

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim rpt As New ReportDocument
        Dim rst As New Recordset

        Dim strFiltro As String = ""

        Dim intOrdem As Integer

        Dim dblDTMov As Double

        Dim dblDebito As Double
        Dim dblCredito As Double

        ' Every exit path below re-enables the form and closes the wait form opened here.
        Me.Enabled = False
        AbrirFormAguarde("", Nothing)

        ' Dropping first lets repeated clicks on the same connection start from an empty table.
        Executar("DROP TABLE IF EXISTS `tmp_razao_por_conta`", True, 0, "")

        pstrSQL = "CREATE TEMPORARY TABLE `tmp_razao_por_conta` ( "
        pstrSQL += "`id_lan_custo` int(11) NULL DEFAULT NULL, "
        pstrSQL += "`data` date NULL DEFAULT NULL, "
        pstrSQL += "`cod_ordem` varchar(20) NULL DEFAULT NULL, "
        pstrSQL += "`sub_ordem` varchar(30) NULL DEFAULT NULL, "
        pstrSQL += "`compl_hp` varchar(255) NULL DEFAULT NULL, "
        pstrSQL += "`debito` double NULL DEFAULT NULL, "
        pstrSQL += "`credito` double NULL DEFAULT NULL, "
        pstrSQL += "`saldo_atual` double NULL DEFAULT NULL);"
        Executar(pstrSQL, True, 0, "")

        ' A filter is added only when the trimmed text is non-blank, but the untrimmed text is
        ' what gets compared.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strFiltro &= " AND c.cod_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ "
        End If

        If Len(Trim(txtSubOrdem.Text)) > 0 Then
            strFiltro &= " AND c.sub_ordem = """ & EscaparSQL(txtSubOrdem.Text) & """ "
        End If

        If Len(Trim(cbxConta.Text)) > 0 Then
            strFiltro &= " AND c.conta = """ & EscaparSQL(cbxConta.Text) & """ "
        End If

        If Len(Trim(cbxTipoCusto.Text)) > 0 Then
            ' The filter uses the code stored in the selected item rather than the displayed text.
            ' The blank first item gives empty text, so it adds no filter.
            strFiltro &= " AND c.cod_tipo_custo = """ & EscaparSQL(CStr(CType(cbxTipoCusto.SelectedItem, clsMeuItemData).pobjValor)) & """ "
        End If

        pstrSQL = "INSERT INTO tmp_razao_por_conta "

        pstrSQL &= "(SELECT c.id_lan_custo, c.data, c.cod_ordem, c.sub_ordem, c.compl_hp, "
        ' The joined cost type's tipo decides the column. An entry with no matching cost type gets
        ' NULL for tipo, so both columns are 0, and saldo_atual starts at 0 for every row.
        pstrSQL &= "       if(u.tipo = 'D', c.valor, 0) AS debito, "
        pstrSQL &= "       if(u.tipo = 'C', c.valor, 0) AS credito, 0 "
        pstrSQL &= "FROM lan_custo AS c "
        pstrSQL &= "LEFT OUTER JOIN cad_tipo_custo AS u ON (u.cod_tipo_custo = c.cod_tipo_custo AND u.modelo_ordem = c.modelo_ordem) "
        pstrSQL &= "WHERE c.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ " & strFiltro & " "
        ' The range always covers whole months. A start picker in March and an end picker in May
        ' give "Y-3-01" up to the last day of May, which comes from UltimoDiaMes, and the month is
        ' not zero-padded.
        pstrSQL &= "  AND c.data BETWEEN """ & Year(dtpDataInicial.Text) & "-" & Month(dtpDataInicial.Text) & "-01"" AND """ & Year(dtpDataFinal.Text) & "-" & Month(dtpDataFinal.Text) & "-" & UltimoDiaMes(Month(dtpDataFinal.Text), Year(dtpDataFinal.Text)) & """ "
        pstrSQL &= "ORDER BY c.data, c.id_lan_custo) "
        Executar(pstrSQL, True, 0, "")

        dblDTMov = 0

        ' The opening balance is the sum of D-type values minus the sum of C-type values before
        ' the first day of the start month, using the same model and filters as the insert.
        ' COALESCE turns an empty sum into 0, so earlier debits of 500 and credits of 200 give
        ' 300.
        pstrSQL = "SELECT COALESCE((SELECT SUM(c.valor) FROM lan_custo AS c, cad_tipo_custo AS tipo_custo WHERE c.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ " & strFiltro & " AND c.data < """ & Year(dtpDataInicial.Text) & "-" & Month(dtpDataInicial.Text) & "-01"" AND tipo_custo.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ AND c.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),0) - COALESCE((SELECT SUM(c.valor) FROM lan_custo AS c, cad_tipo_custo AS tipo_custo WHERE c.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ " & strFiltro & " AND c.data < """ & Year(dtpDataInicial.Text) & "-" & Month(dtpDataInicial.Text) & "-01"" AND tipo_custo.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ AND c.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),0) as anterior"
        If Consultar(pstrSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                ' An empty result counts as 0; otherwise the text is converted to Double when
                ' assigned.
                dblDTMov = IIf(String.IsNullOrEmpty(rst.Fields("anterior").Value.ToString()), 0, rst.Fields("anterior").Value.ToString())
            End If
        End If
        ' The same Recordset is reopened by the next Consultar, so it is closed first.
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then
            rst.Close()
        End If

        pstrSQL = "SELECT id_lan_custo, debito, credito FROM tmp_razao_por_conta ORDER BY data, id_lan_custo "
        If Consultar(pstrSQL, rst, True, False) Then
            If rst.RecordCount > 0 Then
                While Not rst.EOF
                    intOrdem = rst.Fields("id_lan_custo").Value

                    dblDebito = rst.Fields("debito").Value
                    dblCredito = rst.Fields("credito").Value

                    ' A credit above 0 takes priority and is subtracted; otherwise the debit is
                    ' added, and that debit is 0 for rows with no type. Starting from 300, a debit
                    ' of 100 gives 400 and a following credit of 50 gives 350.
                    If dblCredito > 0 Then
                        dblDTMov = dblDTMov - dblCredito
                    Else
                        dblDTMov = dblDTMov + dblDebito
                    End If

                    ' The comma is replaced with a dot so a locale decimal comma becomes an SQL
                    ' decimal point. Rows sharing an id_lan_custo all end up with the balance
                    ' written last.
                    Executar("UPDATE tmp_razao_por_conta SET saldo_atual = " & Replace(dblDTMov, ",", ".") & " WHERE id_lan_custo = " & intOrdem, True, 0, "")

                    rst.MoveNext()
                End While
            End If
        End If

        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then
            rst.Close()
        End If

        ' LPAD pads the id to six digits, so 42 becomes 000042.
        pstrSQL = "SELECT LPAD(id_lan_custo,6,0) AS id_lan_custo, data, cod_ordem, sub_ordem, compl_hp, credito, debito, saldo_atual FROM tmp_razao_por_conta "
        If Consultar(pstrSQL, rst, True, False) Then
            With rst
                If .RecordCount > 0 Then
                    Try
                        ' If the file fails to load, the same cleanup as at the end of the method
                        ' runs before the early exit.
                        rpt.Load(Application.StartupPath & "\rel\relRazaoPorConta.rpt")
                    Catch exc As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\relRazaoPorConta.rpt", MsgBoxStyle.Critical)
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
                        rpt.Dispose()
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End Try
                    rpt.SetDataSource(rst)
                    ' The header subreport gets its own data source, separate from the entry rows.
                    rpt.Subreports.Item("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio())

                    rpt.SetParameterValue("p_titulo", "Razão por Conta - " & gstrModeloOrdem)
                    rpt.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                    rpt.SetParameterValue("p_descricao", "Conta: " & cbxConta.Text & " -  Período de: " & dtpDataInicial.Text & " a " & dtpDataFinal.Text)

                    ' The loaded report is passed to the viewer form, and this method does not
                    ' dispose it on this path.
                    With New frmRelatorio
                        .cryRpt = rpt
                        .Show(Me)
                    End With
                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub PreencherComboBox()
        Dim rst As New Recordset

        Dim strFiltro As String = ""

        ' The account list is narrowed by the order code typed at that moment; here it is called
        ' only from Load.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strFiltro = " AND cod_tipo_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ "
        Else
            strFiltro = ""
        End If

        cbxConta.Items.Clear()
        pstrSQL = "SELECT cod_conta FROM cad_tipo_ordem WHERE modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ " & strFiltro & " GROUP BY cod_conta ORDER BY cod_conta"
        If Consultar(pstrSQL, rst, True, False) Then
            With rst
                If .RecordCount > 0 Then
                    While Not .EOF
                        ' A null or empty cod_conta is added as an empty string.
                        cbxConta.Items.Add(IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", .Fields("cod_conta").Value.ToString()))
                        .MoveNext()
                    End While
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
            ' Selecting the first account means the account filter applies by default when
            ' printing.
            If cbxConta.Items.Count > 0 Then
                cbxConta.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub PreencherComboBoxTipoCusto()
        Dim rst As New Recordset

        Dim strFiltro As String = ""

        cbxTipoCusto.Items.Clear()
        pstrSQL = "SELECT cod_tipo_custo, descricao FROM cad_tipo_custo WHERE modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ ORDER BY cod_tipo_custo "
        If Consultar(pstrSQL, rst, True, False) Then
            With rst
                If .RecordCount > 0 Then
                    ' A blank first entry is selected by default, which leaves the cost type
                    ' unfiltered unless the user picks one.
                    cbxTipoCusto.Items.Add(New clsMeuItemData("", ""))
                    While Not .EOF
                        cbxTipoCusto.Items.Add(New clsMeuItemData(.Fields("cod_tipo_custo").Value.ToString(), .Fields("descricao").Value.ToString()))
                        .MoveNext()
                    End While
                    cbxTipoCusto.SelectedIndex = 0
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

End Class
