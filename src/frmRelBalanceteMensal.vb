' Builds a balance-check report of cost postings keyed by order code, sub-order and account, for
' one month or for a range of months, and opens it in a Crystal Reports viewer form. The print
' handler works in stages on a MySQL-style temporary table: it inserts one row per grouped key,
' updates each row with its opening balance, debits and credits, deletes rows left without values,
' then binds what remains to the report. The constructor reads the accounting month and year that
' Load uses to seed both date pickers. pstrTipoDeRelatorio must be set before Load to choose the
' single-month layout. An order picked in the shared search form comes back through the
' EnabledChanged handler.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelBalanceteMensal

    ''' <summary>
    ''' pstrSQL is a scratch buffer that every method overwrites. The two config strings are
    ''' converted with CInt in Load, so an empty or non-numeric setting makes Load throw.
    ''' </summary>
    Dim pstrSQL, pstrMesContabil, pstrAnoContabil As String
    ''' <summary>
    ''' Only the exact value "Mensal" selects single-month mode; any other value, Nothing included,
    ''' gives period mode.
    ''' </summary>
    Public pstrTipoDeRelatorio As String

    Public Sub New()

        ' Read before InitializeComponent; nothing here touches controls, so the order is free.
        pstrMesContabil = getConfig("MES_CONTABIL", "")
        pstrAnoContabil = getConfig("ANO_CONTABIL", "")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fires on every change of Enabled but acts only when the form becomes enabled and the search
    ''' list still has a selection. The print handler re-enables the form at its end, so a selection
    ''' left in the search form is loaded again after each print.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled = True Then
            If (frmCadPesquisa.lvResultado.SelectedItems.Count > 0) Then
                ' Only searches on cad_tipo_ordem are handled; the first column of the selected
                ' item must hold a numeric id, or CInt throws.
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()
                    Case "cad_tipo_ordem"
                        BuscaDadosOrdem(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case Else
                        MsgBox("Pesquisa não econtrada ", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                End Select
            End If
        End If
    End Sub

    Private Sub frmRelBalanceteMensal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelBalanceteMensal_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start on day 1 of the configured month. For example, settings 3 and 2024
        ' give the first day of month 3 of 2024.
        dtpMesAnoInicio.Value = DateSerial(CInt(pstrAnoContabil), CInt(pstrMesContabil), 1)
        dtpMesAnoFim.Value = DateSerial(CInt(pstrAnoContabil), CInt(pstrMesContabil), 1)

        ' Mensal mode hides the end picker; the print handler then copies the start value into it
        ' before it builds the date bounds.
        If pstrTipoDeRelatorio = "Mensal" Then
            Me.Text = "Relatório de Conferência de Saldos Mensal"
            lblPeriodo.Text = "Mês/Ano:"
            lblAte.Visible = False
            dtpMesAnoFim.Visible = False
        Else
            Me.Text = "Relatório de Conferência de Saldos por Período"
            lblPeriodo.Text = "Período de:"
            lblAte.Visible = True
            dtpMesAnoFim.Visible = True
        End If

        ' Done after the pickers are set; with no order typed yet, every account of the current
        ' model is listed.
        PreencherComboBox()

    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Dim rpt As New ReportDocument
        Dim rs, rs2 As New ADODB.Recordset, cSQL As String = ""
        Dim CB, DB, CT As Double

        ' The form stays disabled with the wait form open until one of the two exits below. Both
        ' the report-load failure and the normal end re-enable the form and close the wait form,
        ' and any new exit path must do the same.
        Me.Enabled = False
        AbrirFormAguarde("", Nothing)

        ' CREATE TEMPORARY TABLE has no IF NOT EXISTS, so a table left by an earlier click would
        ' make it fail.
        pstrSQL = "DROP TABLE IF EXISTS `temp_balancete`;"
        Executar(pstrSQL, True, 0, "")

        'criando tabela temporária
        pstrSQL = "CREATE TEMPORARY TABLE `temp_balancete` ( "
        ' cod_ordem, sub_ordem and conta together identify a row. The three numeric columns stay
        ' NULL until the later UPDATE, and the DELETE relies on that.
        pstrSQL &= "`cod_ordem` varchar(10) NOT NULL DEFAULT '', "
        pstrSQL &= "`sub_ordem` varchar(20) NULL DEFAULT NULL, "
        pstrSQL &= "`conta` varchar(30) NULL DEFAULT NULL, "
        pstrSQL &= "`titulo` varchar(255) NULL DEFAULT NULL, "
        pstrSQL &= "`descricao_conta` varchar(255) NULL DEFAULT NULL, "
        pstrSQL &= "`descricao_ordem` varchar(255) NULL DEFAULT NULL, "
        pstrSQL &= "`anterior` double NULL DEFAULT NULL, "
        pstrSQL &= "`debito` double NULL DEFAULT NULL, "
        pstrSQL &= "`credito` double NULL DEFAULT NULL); "
        Executar(pstrSQL, True, 0, "")

        ' A blank or whitespace-only field adds no condition. The filters narrow only the set of
        ' keys; the balance subqueries later match on those keys.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then cSQL &= " AND c.cod_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ "
        If Len(Trim(txtSubOrdem.Text)) > 0 Then cSQL &= " AND c.sub_ordem = """ & EscaparSQL(txtSubOrdem.Text) & """ "
        If Len(Trim(cbxConta.Text)) > 0 Then cSQL &= " AND c.conta = """ & EscaparSQL(cbxConta.Text) & """ "

        'adicionando registros na tabela
        pstrSQL = "SELECT c.cod_ordem AS cod_ordem, "
        pstrSQL &= "       c.sub_ordem AS sub_ordem, "
        pstrSQL &= "       c.conta AS conta, "
        ' Takes one title from cad_ordem for the same order, sub-order and model. LIMIT 1 picks
        ' one row when there are several, and no match yields NULL.
        pstrSQL &= "       (SELECT cd.descricao FROM cad_ordem cd WHERE cd.sub_ordem=c.`sub_ordem` AND c.`cod_ordem`= cd.cod_ordem AND cd.modelo_ordem = '" & gstrModeloOrdem & "' LIMIT 1) AS titulo, "
        pstrSQL &= "       o.descricao AS descricao_conta, "
        pstrSQL &= "       t.descricao AS descricao_ordem "
        ' These are implicit joins. Postings join accounts on the account code, and order types on
        ' both the order code and the account, all within the current model.
        pstrSQL &= "FROM lan_custo as c, cad_conta as o, cad_tipo_ordem as t "
        pstrSQL &= "WHERE c.conta = o.cod_conta "
        pstrSQL &= "  AND c.modelo_ordem = """ & gstrModeloOrdem & """ "
        pstrSQL &= "  AND t.modelo_ordem = """ & gstrModeloOrdem & """ "
        pstrSQL &= "  AND o.modelo_ordem = """ & gstrModeloOrdem & """ "
        pstrSQL &= "  AND c.cod_ordem = t.cod_tipo_ordem  "
        pstrSQL &= "  AND c.conta = t.cod_conta "
        ' In Mensal mode the end picker is hidden: the window ends with the chosen month.
        If pstrTipoDeRelatorio = "Mensal" Then dtpMesAnoFim.Value = dtpMesAnoInicio.Value
        ' With the summary box checked, keys come only from postings between 1 January of the year
        ' before the start year and the last day of the end month. Months are written unpadded,
        ' for example start year 2024 and end month 5 give '2023-01-01' and '2024-5-' followed by
        ' UltimoDiaMes(5, 2024). When the box is unchecked, any key with any posting qualifies.
        If chkResumo.Checked Then
            pstrSQL &= "  AND c.data between '" & CInt(Year(dtpMesAnoInicio.Text)) - 1 & "-01-01' and '" & CInt(Year(dtpMesAnoFim.Text)) & "-" & CInt(Month(dtpMesAnoFim.Text)) & "-" & UltimoDiaMes(CInt(Month(dtpMesAnoFim.Text)), CInt(Year(dtpMesAnoFim.Text))) & "' "
        End If
        pstrSQL &= "  AND c.modelo_ordem = t.modelo_ordem  " & cSQL & " "
        ' Grouping yields one row per key, so each key is inserted once below.
        pstrSQL &= "GROUP BY c.cod_ordem, c.sub_ordem, c.conta "
        pstrSQL &= "ORDER BY c.conta, c.cod_ordem, c.sub_ordem "
        Consultar(pstrSQL, rs, True, False)
        ' Every key is inserted with its descriptions only; its amounts are filled in the second
        ' pass.
        If rs.RecordCount > 0 Then
            Do While rs.EOF = False
                pstrSQL = "INSERT INTO temp_balancete SET "
                ' EscaparSQL turns a NULL key into an empty string, so the UPDATE below, which
                ' escapes its keys the same way, still matches these rows.
                pstrSQL &= " cod_ordem = """ & EscaparSQL(rs.Fields("cod_ordem").Value) & """, "
                pstrSQL &= " sub_ordem = """ & EscaparSQL(rs.Fields("sub_ordem").Value) & """, "
                pstrSQL &= " conta = """ & EscaparSQL(rs.Fields("conta").Value) & """, "
                ' Double quotes are stripped from the title before escaping. A NULL title becomes
                ' an empty string because DBNull.ToString returns "".
                pstrSQL &= " titulo = """ & EscaparSQL(rs.Fields("titulo").Value.ToString().Replace("""", "")) & """, "
                pstrSQL &= " descricao_conta = """ & EscaparSQL(rs.Fields("descricao_conta").Value) & """, "
                pstrSQL &= " descricao_ordem = """ & EscaparSQL(rs.Fields("descricao_ordem").Value) & """ "
                Executar(pstrSQL, True, 0, "")
                rs.MoveNext()
            Loop
        End If
        ' rs is closed here because the same object is reused for the next query.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        ' For each key, anterior is the sum of postings whose cost type is 'D' minus those of type
        ' 'C', dated before day 1 of the start month. COALESCE turns "no postings" into 0, so
        ' every key gets a number. In Mensal mode debito and credito cover only the start month;
        ' the period branch runs from the start month to the last day of the end month, for
        ' example start month 3 and end month 5 covers months 3 to 5. Because Mensal mode already
        ' set end equal to start, both branches give the same bounds there.
        If pstrTipoDeRelatorio = "Mensal" Then
            pstrSQL = "SELECT c.cod_ordem, c.sub_ordem, c.conta, "
            pstrSQL &= "COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),0) - COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),0) as anterior, "
            pstrSQL &= "COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND custo.data <= """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-" & UltimoDiaMes(CInt(Month(dtpMesAnoInicio.Text)), CInt(Year(dtpMesAnoInicio.Text))) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),0) as debito, "
            pstrSQL &= "COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND custo.data <= """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-" & UltimoDiaMes(CInt(Month(dtpMesAnoInicio.Text)), CInt(Year(dtpMesAnoInicio.Text))) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),0) as credito "
        Else
            pstrSQL = "SELECT c.cod_ordem, c.sub_ordem, c.conta, "
            pstrSQL &= "COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),0) - COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data < """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),0) as anterior, "
            pstrSQL &= "COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND custo.data <= """ & CInt(Year(dtpMesAnoFim.Text)) & "-" & CInt(Month(dtpMesAnoFim.Text)) & "-" & UltimoDiaMes(CInt(Month(dtpMesAnoFim.Text)), CInt(Year(dtpMesAnoFim.Text))) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'D'),0) as debito, "
            pstrSQL &= "COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_tipo_custo AS tipo_custo WHERE custo.cod_ordem = c.cod_ordem AND custo.sub_ordem = c.sub_ordem AND custo.conta = c.conta AND custo.data >= """ & CInt(Year(dtpMesAnoInicio.Text)) & "-" & CInt(Month(dtpMesAnoInicio.Text)) & "-01"" AND custo.data <= """ & CInt(Year(dtpMesAnoFim.Text)) & "-" & CInt(Month(dtpMesAnoFim.Text)) & "-" & UltimoDiaMes(CInt(Month(dtpMesAnoFim.Text)), CInt(Year(dtpMesAnoFim.Text))) & """ AND tipo_custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.modelo_ordem = """ & gstrModeloOrdem & """ AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo AND tipo_custo.tipo = 'C'),0) as credito "
        End If

        pstrSQL &= "FROM temp_balancete as c "

        Consultar(pstrSQL, rs, True, False)
        If rs.RecordCount > 0 Then
            Do While rs.EOF = False
                CB = CDbl(rs.Fields("anterior").Value)
                DB = CDbl(rs.Fields("debito").Value)
                CT = CDbl(rs.Fields("credito").Value)

                ' A row is updated only when at least one amount is non-zero after rounding to two
                ' places. For example, CB 0.004, DB 0 and CT 0 all round to 0.00, so the row keeps
                ' its NULLs and is deleted below.
                If (Math.Round(CB, 2) <> CDbl("0.00")) Or (Math.Round(DB, 2) <> CDbl("0.00")) Or (Math.Round(CT, 2) <> CDbl("0.00")) Then
                    pstrSQL = "UPDATE temp_balancete SET "
                    ' The Double is turned into text in the current culture and any comma becomes
                    ' a dot so the database reads a decimal, for example 1234,5 becomes "1234.5".
                    pstrSQL &= " anterior = """ & Replace(CB, ",", ".") & """, "
                    pstrSQL &= " debito = """ & Replace(DB, ",", ".") & """, "
                    pstrSQL &= " credito = """ & Replace(CT, ",", ".") & """ "
                    pstrSQL &= "WHERE cod_ordem = """ & EscaparSQL(rs.Fields("cod_ordem").Value) & """ "
                    pstrSQL &= "  AND sub_ordem = """ & EscaparSQL(rs.Fields("sub_ordem").Value) & """ "
                    pstrSQL &= "  AND conta = """ & EscaparSQL(rs.Fields("conta").Value) & """ "
                    Executar(pstrSQL, True, 0, "")
                End If
                rs.MoveNext()
            Loop
        End If
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        ' This removes every key the loop above skipped, which are the keys whose three amounts
        ' all rounded to zero.
        pstrSQL = "DELETE FROM temp_balancete WHERE anterior IS NULL "
        Executar(pstrSQL, True, 0, "")

        pstrSQL = "SELECT * FROM temp_balancete ORDER BY conta, cod_ordem, sub_ordem "
        ' When the query fails, no message is shown and the method simply falls through to
        ' re-enable the form.
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then

                    Try
                        ' The filter box chooses the order-grouped layout file. Any exception from
                        ' Load ends the method through the catch block.
                        If chkFiltro.Checked Then
                            rpt.Load(Application.StartupPath & "\rel\relBalanceteMensalOrdem.rpt")
                        Else
                            rpt.Load(Application.StartupPath & "\rel\relBalanceteMensal.rpt")
                        End If
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\relBalanceteMensal.rpt", MsgBoxStyle.Critical)
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End Try
                    ' The report files must contain a subreport named relCabecPadraoP.rpt and the
                    ' parameters p_titulo, p_descricao and p_label, or these calls fail.
                    rpt.SetDataSource(rs)
                    rpt.Subreports.Item("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio())

                    If pstrTipoDeRelatorio = "Mensal" Then
                        rpt.SetParameterValue("p_titulo", "Conferência de Saldos Mensal")
                        rpt.SetParameterValue("p_descricao", "Mês/Ano: " & dtpMesAnoInicio.Text)
                    Else
                        rpt.SetParameterValue("p_titulo", "Conferência de Saldos por Período")
                        rpt.SetParameterValue("p_descricao", "Período de: " & dtpMesAnoInicio.Text & " a " & dtpMesAnoFim.Text)
                    End If

                    rpt.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)

                    ' The viewer is shown modeless and owned by this form, so execution continues
                    ' and closes the recordset right away.
                    Dim frm2 As New frmRelatorio
                    frm2.cryRpt = rpt
                    frm2.Show(Me)

                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        ' Re-enabling the form raises EnabledChanged, which runs the search-result handler again.
        Me.Enabled = True
        frmAguarde.Close()

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btOrdem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btOrdem.Click
        ' The search is limited to the current model; the chosen row is read back when this form
        ' becomes enabled again.
        frmCadPesquisa.SetarDadosPesquisa("cad_tipo_ordem", "modelo_ordem = """ + gstrModeloOrdem + """", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Loads one order type by its numeric id. A code shorter than five characters is passed
    ''' through Formatar with the mask "#####". When no row matches, the text boxes keep their old
    ''' values, but the account list is still rebuilt.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal aintId As Integer)
        Dim rs As New ADODB.Recordset

        pstrSQL = "SELECT * FROM cad_tipo_ordem WHERE id_tipo_ordem = " & aintId
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString()), "", (.Fields("cod_tipo_ordem").Value.ToString()))
                    If txtCod_ordem.Text.Trim.Length < 5 Then txtCod_ordem.Text = Formatar(txtCod_ordem.Text, "#####", True)
                    txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", (.Fields("descricao").Value.ToString()))
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        PreencherComboBox()

    End Sub

    ''' <summary>
    ''' Rebuilds the account list from the order types of the current model, narrowed to the typed
    ''' order code when one is present.
    ''' </summary>
    Private Sub PreencherComboBox()
        Dim lstrWHERE As String = ""
        Dim rs As New ADODB.Recordset

        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            lstrWHERE = " AND cod_tipo_ordem = """ + EscaparSQL(txtCod_ordem.Text) + """ "
        Else
            lstrWHERE = ""
        End If

        ' The list is cleared before the query, so an empty or failed query leaves it with no
        ' entries at all.
        Me.cbxConta.Items.Clear()
        pstrSQL = "SELECT cod_conta FROM cad_tipo_ordem WHERE modelo_ordem = """ + gstrModeloOrdem + """ " + lstrWHERE + " GROUP BY cod_conta ORDER BY cod_conta"
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    ' The leading blank entry lets the user clear the account filter; a blank
                    ' account adds no condition when printing.
                    cbxConta.Items.Add("")
                    Do While .EOF = False
                        cbxConta.Items.Add(IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", (.Fields("cod_conta").Value.ToString())))
                        .MoveNext()
                    Loop
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    'Protege valores colocados entre aspas duplas nos comandos SQL
    Private Function EscaparSQL(ByVal valor As Object) As String
        ' Nothing and DBNull both become an empty string. Backslashes are doubled because MySQL
        ' treats them as escapes inside string literals, and double quotes are doubled because
        ' every caller wraps the value in double quotes. For example, 12"A\ becomes 12""A\\.
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        Return valor.ToString().Replace("\", "\\").Replace("""", """""")
    End Function

End Class
