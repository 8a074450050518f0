''' <summary>
''' Builds and shows a Crystal Reports listing of orders for the current order model within a chosen
''' date range, together with a subreport of grouped cost totals. btImprimir_Click runs the order
''' query into one recordset and rebuilds the temp_rel_espelho table with two blocks of grouped
''' sums. It then loads the chosen .rpt file, binds both sources and hands the report to
''' frmRelatorio. A single order can be picked through frmCadPesquisa: btOrdem_Click opens the
''' search, and whenever this form becomes enabled again ExecutarEnabledChanged passes the selected
''' id to BuscaDadosOrdem, which fills the order text boxes. The pstrSQL field is only scratch space
''' that each method rebuilds before use.
''' </summary>
Public Class frmRelEspelhoOrdem

    ''' <summary>
    ''' Shared by btImprimir_Click and BuscaDadosOrdem, which each overwrite it completely before
    ''' every query, so no value carries over between calls.
    ''' </summary>
    Private pstrSQL As String

    ''' <summary>
    ''' Prepares text for use inside a double-quoted SQL literal. Backslashes are doubled first,
    ''' then each quote gets a backslash. With the opposite order, the backslash added before a
    ''' quote would itself be doubled: a"b would become a\\"b and end the literal, instead of the
    ''' correct a\"b. Appending "" turns Nothing into an empty string.
    ''' </summary>
    Private Function EscaparSQL(ByVal astrValor As String) As String
        Return Replace(Replace(astrValor & "", "\", "\\"), """", "\""")
    End Function

    ''' <summary>
    ''' Also fires when btImprimir_Click sets Enabled back to True, so if a row is still selected in
    ''' the search form, the order fields are reloaded after every print.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()
                    ' The first column's text is converted implicitly to Integer for
                    ' BuscaDadosOrdem. The table name checked here is the one btOrdem_Click passes
                    ' to the search form.
                    Case "cad_ordem" : BuscaDadosOrdem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                    Case Else : MsgBox("Pesquisa não econtrada", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                End Select
            End If
        End If
    End Sub

    Private Sub frmRelEspelhoOrdem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.P Then ' Imprimir
            Me.btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelEspelhoOrdem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults the range to the current month, from day 1 to the day UltimoDiaMes returns for
        ' this month and year.
        Me.dtpDataInicial.Value = DateSerial(Now.Year, Now.Month, 1)
        Me.dtpDataFinal.Value = DateSerial(Now.Year, Now.Month, UltimoDiaMes(Now.Month, Now.Year))

        ' btImprimir_Click branches on these indexes, so each combo needs a selection before
        ' printing.
        Me.cbxFiltroData.SelectedIndex = 0
        Me.cbxModelo.SelectedIndex = 0
        Me.cbxSit.SelectedIndex = 0
    End Sub

    Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim pcryRelatorio As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim conn As ADODB.Recordset = New ADODB.Recordset
        Dim rsTemp As ADODB.Recordset = New ADODB.Recordset
        Dim pstrComplSitu As String = ""
        Dim pstrFiltroDt As String = ""

        Dim pstrTipo As String
        Dim pstrClassif As String
        Dim pdblValor As Double
        Dim pdblTot As Double

        ' Disabling the form blocks repeated clicks while queries run. Every exit path below
        ' re-enables it and closes the wait form.
        Me.Enabled = False

        AbrirFormAguarde("", Nothing)

        ' Index 0, 1 or 2 picks the date column that the BETWEEN filter applies to. Both ends of
        ' the range are inclusive.
        If Me.cbxFiltroData.SelectedIndex = 0 Then
            pstrFiltroDt = " acoc_dt_emissao "
        ElseIf Me.cbxFiltroData.SelectedIndex = 1 Then
            pstrFiltroDt = " dt_inicio "
        ElseIf Me.cbxFiltroData.SelectedIndex = 2 Then
            pstrFiltroDt = " dt_fim "
        End If

        ' Val reads only the leading number and CLng rounds it, so "12abc" gives " AND id_ordem =
        ' 12" and "abc" gives id_ordem = 0.
        If Len(Trim(txtId_ordem.Text)) > 0 Then pstrComplSitu = " AND id_ordem = " & CLng(Val(txtId_ordem.Text))

        ' Index 0 adds no situation filter. Index 1 keeps orders without an emission date, whether
        ' stored as the zero date or as NULL.
        If Me.cbxSit.SelectedIndex = 1 Then
            pstrComplSitu &= " AND (acoc_dt_emissao = '0000-00-00' OR acoc_dt_emissao IS NULL) "
        ElseIf Me.cbxSit.SelectedIndex = 2 Then
            pstrComplSitu &= " AND situacao = 'E' "
        ElseIf Me.cbxSit.SelectedIndex = 3 Then
            pstrComplSitu &= " AND situacao = 'C' "
        End If

        ' Returns one row per order. The valor column sums lan_custo entries with cost type 12
        ' that match the order, sub-order, model and account. An order with no matching entries
        ' gets NULL.
        pstrSQL = "SELECT o.cod_ordem, o.sub_ordem, o.endereco, o.modelo_ordem, o.descricao, o.dt_inicio, o.dt_fim, o.dt_soli, "
        pstrSQL &= "  o.tensao, o.classificacao, o.tipo, o.acoc_dt_emissao, o.cod_conta, i.descricao AS descricao_item_orc, o.tipo_obra, "
        pstrSQL &= "  (SELECT SUM(valor) "
        pstrSQL &= "  FROM lan_custo AS u "
        pstrSQL &= "  WHERE u.cod_tipo_custo = 12 "
        pstrSQL &= "    AND u.cod_ordem = o.cod_ordem "
        pstrSQL &= "    AND u.sub_ordem = o.sub_ordem "
        pstrSQL &= "    AND u.modelo_ordem = o.modelo_ordem  AND u.conta = o.cod_conta) AS valor "
        pstrSQL &= "FROM `cad_ordem` AS o LEFT OUTER JOIN `cad_item_orc` AS i ON (o.item_orc = i.id_item_orc) "
        ' The dates are written as yyyy-MM-dd text, so the filter does not depend on the culture's
        ' date format.
        pstrSQL &= "WHERE " & pstrFiltroDt & " BETWEEN '" & Format(Me.dtpDataInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(Me.dtpDataFinal.Value, "yyyy-MM-dd") & "' " & pstrComplSitu
        pstrSQL &= "  AND o.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ "
        pstrSQL &= "  ORDER BY o.cod_ordem, o.sub_ordem "

        If Consultar(pstrSQL, conn, True, False) Then
            With conn
                If .RecordCount > 0 Then

                    ' The table is dropped and recreated on every print, so rows from an earlier
                    ' run never reach the totals subreport.
                    pstrSQL = "DROP TABLE `temp_rel_espelho`;"
                    Executar(pstrSQL, True, 0, "")

                    pstrSQL = "CREATE TABLE `temp_rel_espelho` ( "
                    pstrSQL &= "`descricao` varchar(50) NOT NULL DEFAULT '', "
                    pstrSQL &= "`valor` double NULL DEFAULT NULL); "
                    Executar(pstrSQL, True, 0, "")

                    ' --- Totalização por TIPO

                    pstrSQL = "INSERT INTO temp_rel_espelho SET "
                    pstrSQL &= "descricao = 'TOTALIZAÇÃO POR TIPO DE TRABALHO' "
                    Executar(pstrSQL, True, 0, "")

                    pdblTot = 0
                    ' Unlike the main query, these per-order sums do not match u.conta. The outer
                    ' SUM then adds them up per type and classification pair.
                    pstrSQL = "SELECT tipo, classificacao, "
                    pstrSQL &= "  SUM((SELECT SUM(valor) "
                    pstrSQL &= "  FROM lan_custo AS u "
                    pstrSQL &= "  WHERE u.cod_tipo_custo = 12 "
                    pstrSQL &= "    AND u.cod_ordem = o.cod_ordem "
                    pstrSQL &= "    AND u.sub_ordem = o.sub_ordem "
                    pstrSQL &= "    AND u.modelo_ordem = o.modelo_ordem)) AS valor "
                    pstrSQL &= "FROM `cad_ordem` AS o LEFT OUTER JOIN `cad_item_orc` AS i ON (o.item_orc = i.id_item_orc) "
                    pstrSQL &= "WHERE " & pstrFiltroDt & " BETWEEN '" & Format(Me.dtpDataInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(Me.dtpDataFinal.Value, "yyyy-MM-dd") & "' " & pstrComplSitu
                    pstrSQL &= "  AND o.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ "
                    pstrSQL &= "  GROUP BY o.tipo, o.classificacao "
                    pstrSQL &= "  ORDER BY o.tipo, o.classificacao "
                    Consultar(pstrSQL, rsTemp, True, False)
                    If rsTemp.RecordCount > 0 Then
                        Do While Not rsTemp.EOF

                            pstrTipo = rsTemp.Fields("tipo").Value & ""
                            pstrClassif = rsTemp.Fields("classificacao").Value & ""
                            ' A NULL sum reads as 0. Any other sum, negative or not, is taken
                            ' as its numeric value.
                            pdblValor = If(IsDBNull(rsTemp.Fields("valor").Value), 0, CDbl(rsTemp.Fields("valor").Value))

                            ' Maps the stored type codes to labels. Any other code, including an
                            ' empty value, becomes "Não informado".
                            If pstrTipo = "AP" Then
                                pstrTipo = "Ampliação"
                            ElseIf pstrTipo = "ME" Then
                                pstrTipo = "Melhoria"
                            ElseIf pstrTipo = "RE" Then
                                pstrTipo = "Renovação"
                            ElseIf pstrTipo = "AM" Then
                                pstrTipo = "Ampliação e Melhoria"
                            Else
                                pstrTipo = "Não informado"
                            End If

                            If pstrClassif = "R" Then
                                pstrClassif = "Rural"
                            ElseIf pstrClassif = "U" Then
                                pstrClassif = "Urbano"
                            Else
                                pstrClassif = "Não informado"
                            End If

                            pstrSQL = "INSERT INTO temp_rel_espelho SET "
                            pstrSQL &= "descricao = """ & pstrTipo & " - " & pstrClassif & """, "
                            ' Converting a Double to text follows the current culture, so 1234,5
                            ' under a comma-decimal culture becomes 1234.5 before insertion.
                            pstrSQL &= "valor = """ & Replace(pdblValor, ",", ".") & """ "
                            Executar(pstrSQL, True, 0, "")

                            ' Running total for this block only. For example, groups of 100 and
                            ' 50.5 give a Total row of 150.5.
                            pdblTot += pdblValor

                            rsTemp.MoveNext()
                        Loop
                    End If

                    ' rsTemp is reused for the next query. ADO refuses to open a Recordset that is
                    ' already open, so it must be closed between uses.
                    If rsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTemp.Close()

                    pstrSQL = "INSERT INTO temp_rel_espelho SET "
                    pstrSQL &= "descricao = 'Total', "
                    pstrSQL &= "valor = """ & Replace(pdblTot, ",", ".") & """ "
                    Executar(pstrSQL, True, 0, "")

                    ' --- Totalização por TIPO DE OBRA

                    pstrSQL = "INSERT INTO temp_rel_espelho SET "
                    pstrSQL &= "descricao = 'TOTALIZAÇÃO POR TIPO DE OBRA' "
                    Executar(pstrSQL, True, 0, "")

                    pdblTot = 0
                    ' Same grouping as the type block, but by tipo_obra. That column is free text,
                    ' so it is written as stored, escaped instead of mapped.
                    pstrSQL = "SELECT tipo_obra, classificacao, "
                    pstrSQL &= "  SUM((SELECT SUM(valor) "
                    pstrSQL &= "  FROM lan_custo AS u "
                    pstrSQL &= "  WHERE u.cod_tipo_custo = 12 "
                    pstrSQL &= "    AND u.cod_ordem = o.cod_ordem "
                    pstrSQL &= "    AND u.sub_ordem = o.sub_ordem "
                    pstrSQL &= "    AND u.modelo_ordem = o.modelo_ordem)) AS valor "
                    pstrSQL &= "FROM `cad_ordem` AS o LEFT OUTER JOIN `cad_item_orc` AS i ON (o.item_orc = i.id_item_orc) "
                    pstrSQL &= "WHERE " & pstrFiltroDt & " BETWEEN '" & Format(Me.dtpDataInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(Me.dtpDataFinal.Value, "yyyy-MM-dd") & "' " & pstrComplSitu
                    pstrSQL &= "  AND o.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ "
                    pstrSQL &= "  GROUP BY o.tipo_obra, o.classificacao "
                    pstrSQL &= "  ORDER BY o.tipo_obra, o.classificacao "
                    Consultar(pstrSQL, rsTemp, True, False)
                    If rsTemp.RecordCount > 0 Then
                        Do While Not rsTemp.EOF

                            pstrTipo = rsTemp.Fields("tipo_obra").Value & ""
                            pstrClassif = rsTemp.Fields("classificacao").Value & ""
                            pdblValor = If(IsDBNull(rsTemp.Fields("valor").Value), 0, CDbl(rsTemp.Fields("valor").Value))

                            If pstrClassif = "R" Then
                                pstrClassif = "Rural"
                            ElseIf pstrClassif = "U" Then
                                pstrClassif = "Urbano"
                            Else
                                pstrClassif = "Não informado"
                            End If

                            pstrSQL = "INSERT INTO temp_rel_espelho SET "
                            pstrSQL &= "descricao = """ & EscaparSQL(pstrTipo) & " - " & pstrClassif & """, "
                            pstrSQL &= "valor = """ & Replace(pdblValor, ",", ".") & """ "
                            Executar(pstrSQL, True, 0, "")

                            pdblTot += pdblValor

                            rsTemp.MoveNext()
                        Loop
                    End If

                    If rsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTemp.Close()

                    pstrSQL = "INSERT INTO temp_rel_espelho SET "
                    pstrSQL &= "descricao = 'Total', "
                    pstrSQL &= "valor = """ & Replace(pdblTot, ",", ".") & """ "
                    Executar(pstrSQL, True, 0, "")

                    ' Any exception while loading, binding or setting parameters lands in the
                    ' catch below, not only a missing file.
                    Try
                        If cbxModelo.SelectedIndex = 0 Then
                            ' The subreport names and the p_titulo, p_label and p_descricao
                            ' parameters must match those defined inside the .rpt files.
                            pcryRelatorio.Load(Application.StartupPath & "\rel\relEspelhoOrdem.rpt")
                            pcryRelatorio.SetDataSource(conn)
                            pcryRelatorio.Subreports.Item("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio())

                            ' The subreport gets the whole temp table. The two blocks are told
                            ' apart only by their header and Total rows.
                            Consultar("SELECT * FROM temp_rel_espelho", rsTemp, True, False)
                            pcryRelatorio.Subreports.Item("relEspelhoTotalizacao.rpt").SetDataSource(rsTemp)
                            If rsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTemp.Close()

                            pcryRelatorio.SetParameterValue("p_titulo", "Espelho de Ordem - Resumido")
                            pcryRelatorio.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                            ' Uses the pickers' displayed text, so the period shows in the user's
                            ' date format, not in the query's yyyy-MM-dd.
                            pcryRelatorio.SetParameterValue("p_descricao", "Período de: " & Me.dtpDataInicial.Text & " a " & dtpDataFinal.Text)
                        ElseIf cbxModelo.SelectedIndex = 1 Then
                            pcryRelatorio.Load(Application.StartupPath & "\rel\relEspelhoOrdemDetalhadoTensao.rpt")
                            pcryRelatorio.SetDataSource(conn)
                            pcryRelatorio.Subreports.Item("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio())

                            Consultar("SELECT * FROM temp_rel_espelho", rsTemp, True, False)
                            pcryRelatorio.Subreports.Item("relEspelhoTotalizacao.rpt").SetDataSource(rsTemp)
                            If rsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTemp.Close()

                            pcryRelatorio.SetParameterValue("p_titulo", "Espelho de Ordem - Detalhado (Tensão + Tipo + Classificação)")
                            pcryRelatorio.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                            pcryRelatorio.SetParameterValue("p_descricao", "Período de: " & Me.dtpDataInicial.Text & " a " & dtpDataFinal.Text)
                        End If
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo .RPT!", MsgBoxStyle.Critical, gstrModeloOrdem)
                        ' Repeats the cleanup from the end of the method, because Exit Sub skips
                        ' it. Both paths have to stay in step.
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
                        pcryRelatorio.Dispose()
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End Try

                    Dim printReport As New frmRelatorio
                    printReport.cryRpt = pcryRelatorio
                    ' The report form opens non-modally with this form as its owner, so execution
                    ' goes on at once and closes conn below.
                    printReport.Show(Me)

                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Atenção")
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOrdem.Click
        ' Limits the search to orders of the current model, newest id first.
        frmCadPesquisa.SetarDadosPesquisa("cad_ordem", "modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ ", "", " id_ordem DESC")
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Fills the order text boxes from one cad_ordem row. btImprimir_Click later reads txtId_ordem
    ''' as its single-order filter. When no row matches, the boxes keep their previous values.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal aintId As Integer)
        Dim rsOrdem As New ADODB.Recordset
        pstrSQL = "SELECT * FROM cad_ordem WHERE id_ordem = " & aintId
        If Consultar(pstrSQL, rsOrdem, True, False) Then
            With rsOrdem
                If .RecordCount > 0 Then
                    ' DBNull.Value.ToString() returns an empty string, so NULL columns leave the
                    ' box empty. The IIf gives back the same text either way.
                    Me.txtId_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString), "", .Fields("id_ordem").Value.ToString)
                    Me.txtOrdem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString), "", .Fields("cod_ordem").Value.ToString)
                    Me.txtSubOrdem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString), "", .Fields("sub_ordem").Value.ToString)
                    Me.txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Clearing txtId_ordem removes the single-order filter from the next print.
    ''' </summary>
    Private Sub btLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpar.Click
        Me.txtOrdem.Text = ""
        Me.txtSubOrdem.Text = ""
        Me.txtDescr_ordem.Text = ""
        Me.txtId_ordem.Text = ""
    End Sub

End Class
