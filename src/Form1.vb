''' <summary>
''' Builds a per-order cost report in the MySQL table temp_rel_custos_unitizacao. Form1_Load creates
''' that table if it is absent. Button1_Click empties it, walks each distinct cod_ordem/sub_ordem
''' pair in cad_material_unitizado, sums the pair's material values per tipo_uc, reads the order's
''' lan_custo entries per cost type, and inserts one report row per tipo_uc. When an order has
''' several tipo_uc rows, each cost is split among them in proportion to total_ca, while a single
''' row takes the costs whole. Text values placed inside quotes in the SQL pass through EscaparSql,
''' and numeric values pass through SetDoubleMySql.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Runs on the UI thread. The DoEvents calls inside both loops let the form repaint and the
    ''' progress bars advance while the work runs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim strSQL As String = ""
        ' rst holds the orders, rstUC holds the tipo_uc rows of the current order, and rstCusto
        ' holds that order's cost sums. The recordsets are reused across iterations, so each is
        ' closed after use before the next Consultar fills it.
        Dim rst As New ADODB.Recordset
        Dim rstUC As New ADODB.Recordset
        Dim rstCusto As New ADODB.Recordset

        'modelo de controle gerencial
        'ODI - ordens depreciaveis imobilizadas
        Dim strModeloOrdem As String = "ODI"
        ' These hold the prorated share of each cost type for the current tipo_uc row. They are
        ' recomputed for every row in the multi-row branch.
        Dim dblPessoal As Double = 0
        Dim dblServTerceiros As Double = 0
        Dim dblTransporte As Double = 0
        Dim dblOutrosCustos As Double = 0
        Dim dblJoa As Double = 0
        Dim dblPartFinanceira As Double = 0
        Dim dblEncFinanceiros As Double = 0
        Dim dblOutrosCreditos As Double = 0
        ' These hold the totals over all tipo_uc rows of the current order. dblTotalCa is the
        ' divisor for the proration.
        Dim dblTotalUC As Double = 0
        Dim dblTotalCom As Double = 0
        Dim dblTotalCa As Double = 0

        ' Empties the report table so each click rebuilds it from scratch. Without this, repeated
        ' runs would append duplicate rows.
        Executar("TRUNCATE temp_rel_custos_unitizacao ", True, 0, "")

        'percorre as ordens ja unitizadas
        strSQL = "SELECT cod_ordem, sub_ordem "
        strSQL += "FROM cad_material_unitizado "
        ' Limits orders to a data_imobilizacao window chosen by intIdEmpresa. For any value other
        ' than 201 or 204, no WHERE is added and every unitized order is processed.
        Select Case intIdEmpresa
            Case 201
                strSQL += "WHERE data_imobilizacao BETWEEN '2011-10-01' AND '2015-08-31' "

            Case 204
                strSQL += "WHERE data_imobilizacao BETWEEN '2012-03-01' AND '2015-07-31' "

        End Select

        ' Grouping reduces the material rows to one row per cod_ordem/sub_ordem pair, so each
        ' order is handled once.
        strSQL += "GROUP BY cod_ordem, sub_ordem "
        strSQL += "ORDER BY cod_ordem, sub_ordem "
        If Consultar(strSQL, rst, True, False) = True Then
            ProgressBarEx1.Minimum = 0
            ' The outer bar counts orders, and it steps once per order at the bottom of the loop.
            ProgressBarEx1.Maximum = rst.RecordCount
            ProgressBarEx1.Value = 0
            Do While Not rst.EOF

                'recupera os valores que foram imputados para o cliente
                strSQL = "SELECT cod_ordem, sub_ordem, tipo_uc, data_imobilizacao, titulo, id_tipo_instalacao, (SELECT descricao FROM cad_tipo_instalacao cti WHERE cti.id = id_tipo_instalacao) AS descricao_instalacao, conta_debito, SUM(COALESCE(valor_uc, 0)) AS total_uc, SUM(COALESCE(valor_com, 0)) AS total_com, SUM(COALESCE(valor_ca, 0)) AS total_ca "
                strSQL += "FROM cad_material_unitizado "
                ' Order keys are inserted as quoted literals, so they are escaped first.
                strSQL += "WHERE cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' "
                strSQL += "AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' "
                strSQL += "GROUP BY cod_ordem, sub_ordem, tipo_uc "
                If Consultar(strSQL, rstUC, True, False) = True Then

                    ' The branch depends on how many tipo_uc rows the order has: zero writes
                    ' nothing, one receives all the order's costs, and more than one shares them.
                    Select Case rstUC.RecordCount

                        Case 0
                            'nao ocorre nada nesta situacao
                        Case 1

                            'recupera os lancamentos de custos da ordem
                            strSQL = "SELECT "
                            ' Each subquery sums lan_custo.valor for this order, modelo_ordem and
                            ' one cod_tipo_custo. COALESCE makes a cost type with no entries read
                            ' as 0 instead of NULL. The statement has no FROM, so it yields
                            ' exactly one row.
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  3), 0) AS pessoal, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  4), 0) AS serv_terceiros, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  5), 0) AS transporte, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  7), 0) AS outros_custos, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  8), 0) AS joa, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  9), 0) AS part_financeira, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo = 10), 0) AS enc_financeiro, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo = 11), 0) AS outros_creditos "


                            If Consultar(strSQL, rstCusto, True, False) = True Then
                                ' Because the cost query always yields one row, this holds
                                ' whenever Consultar succeeded.
                                If rstCusto.RecordCount > 0 Then

                                    'atualiza a tabela do relatorio
                                    strSQL = "INSERT INTO temp_rel_custos_unitizacao SET "
                                    ' INSERT ... SET is MySQL syntax. Here the costs are copied
                                    ' unchanged, because the single tipo_uc row owns all of them.
                                    strSQL += "cod_ordem = '" & EscaparSql(rstUC("cod_ordem").Value.ToString) & "', "
                                    strSQL += "sub_ordem = '" & EscaparSql(rstUC("sub_ordem").Value.ToString) & "', "
                                    strSQL += "tipo_uc = '" & EscaparSql(rstUC("tipo_uc").Value.ToString) & "', "
                                    ' Writes the date as a yyyy-MM-dd literal that MySQL accepts
                                    ' for the date column.
                                    strSQL += "data_imobilizacao = '" & Format(rstUC("data_imobilizacao").Value, "yyyy-MM-dd") & "', "
                                    strSQL += "titulo = '" & EscaparSql(rstUC("titulo").Value.ToString) & "', "
                                    strSQL += "id_tipo_instalacao = " & rstUC("id_tipo_instalacao").Value & ", "
                                    strSQL += "descricao_instalacao = '" & EscaparSql(rstUC("descricao_instalacao").Value.ToString) & "', "
                                    strSQL += "conta_debito = '" & EscaparSql(rstUC("conta_debito").Value.ToString) & "', "
                                    ' Numeric columns go through modPrincipal.SetDoubleMySql and
                                    ' are written without quotes.
                                    strSQL += "total_uc = " & modPrincipal.SetDoubleMySql(rstUC("total_uc").Value) & ", "
                                    strSQL += "total_com = " & modPrincipal.SetDoubleMySql(rstUC("total_com").Value) & ", "
                                    strSQL += "total_ca = " & modPrincipal.SetDoubleMySql(rstUC("total_ca").Value) & ", "
                                    strSQL += "pessoal = " & modPrincipal.SetDoubleMySql(rstCusto("pessoal").Value) & ", "
                                    strSQL += "serv_terceiros = " & modPrincipal.SetDoubleMySql(rstCusto("serv_terceiros").Value) & ", "
                                    strSQL += "transporte = " & modPrincipal.SetDoubleMySql(rstCusto("transporte").Value) & ", "
                                    strSQL += "outros_custos = " & modPrincipal.SetDoubleMySql(rstCusto("outros_custos").Value) & ", "
                                    strSQL += "joa = " & modPrincipal.SetDoubleMySql(rstCusto("joa").Value) & ", "
                                    strSQL += "part_financeira = " & modPrincipal.SetDoubleMySql(rstCusto("part_financeira").Value) & ", "
                                    strSQL += "enc_financeiro = " & modPrincipal.SetDoubleMySql(rstCusto("enc_financeiro").Value) & ", "
                                    strSQL += "outros_creditos = " & modPrincipal.SetDoubleMySql(rstCusto("outros_creditos").Value) & " "
                                    Executar(strSQL, True, 0, "")

                                End If
                                ' Closing lets rstCusto be filled again for the next order.
                                rstCusto.Close()
                            End If

                        Case Else

                            ' These totals are reset for each multi-row order so values from the
                            ' previous order do not carry over.
                            dblTotalUC = 0
                            dblTotalCom = 0
                            dblTotalCa = 0
                            ' This first pass over rstUC only accumulates the divisors that the
                            ' proration loop below needs.
                            Do While Not rstUC.EOF
                                dblTotalUC += rstUC("total_uc").Value
                                dblTotalCom += rstUC("total_com").Value
                                dblTotalCa += rstUC("total_ca").Value
                                rstUC.MoveNext()
                            Loop
                            ' The summing loop leaves the cursor at EOF. Without rewinding, the
                            ' insert loop would not run and the order would produce no report
                            ' rows.
                            rstUC.MoveFirst()

                            'recupera os lancamentos de custos da ordem
                            strSQL = "SELECT "
                            ' This is the same single-row cost query as in the one-tipo_uc branch.
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  3), 0) AS pessoal, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  4), 0) AS serv_terceiros, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  5), 0) AS transporte, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  7), 0) AS outros_custos, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  8), 0) AS joa, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo =  9), 0) AS part_financeira, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo = 10), 0) AS enc_financeiro, "
                            strSQL += "COALESCE((SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = '" & strModeloOrdem & "' AND cod_ordem = '" & EscaparSql(rst("cod_ordem").Value.ToString) & "' AND sub_ordem = '" & EscaparSql(rst("sub_ordem").Value.ToString) & "' AND cod_tipo_custo = 11), 0) AS outros_creditos "

                            If Consultar(strSQL, rstCusto, True, False) = True Then
                                ProgressBarEx2.Minimum = 0
                                ' The inner bar tracks the tipo_uc rows of the current order and
                                ' is reset for every multi-row order.
                                ProgressBarEx2.Maximum = rstUC.RecordCount
                                ProgressBarEx2.Value = 0

                                If rstCusto.RecordCount > 0 Then
                                    Do While Not rstUC.EOF

                                        'rateia os custos proporcionalmente ao valor da UC
                                        If dblTotalCa > 0 Then
                                            ' Each cost is split as cost / dblTotalCa * row
                                            ' total_ca. For example, with pessoal 1000 and rows
                                            ' whose total_ca are 300 and 100, dblTotalCa is 400,
                                            ' so the shares are 1000/400*300 = 750 and
                                            ' 1000/400*100 = 250. The shares always add back up to
                                            ' the order's cost.
                                            dblPessoal = rstCusto("pessoal").Value / dblTotalCa * rstUC("total_ca").Value
                                            dblServTerceiros = rstCusto("serv_terceiros").Value / dblTotalCa * rstUC("total_ca").Value
                                            dblTransporte = rstCusto("transporte").Value / dblTotalCa * rstUC("total_ca").Value
                                            dblOutrosCustos = rstCusto("outros_custos").Value / dblTotalCa * rstUC("total_ca").Value
                                            dblJoa = rstCusto("joa").Value / dblTotalCa * rstUC("total_ca").Value
                                            dblPartFinanceira = rstCusto("part_financeira").Value / dblTotalCa * rstUC("total_ca").Value
                                            dblEncFinanceiros = rstCusto("enc_financeiro").Value / dblTotalCa * rstUC("total_ca").Value
                                            dblOutrosCreditos = rstCusto("outros_creditos").Value / dblTotalCa * rstUC("total_ca").Value
                                        Else
                                            ' When total_ca sums to zero or less, there is no
                                            ' basis for the split. Every share is written as 0
                                            ' instead of dividing, so that order's costs do not
                                            ' reach the report.
                                            dblPessoal = 0
                                            dblServTerceiros = 0
                                            dblTransporte = 0
                                            dblOutrosCustos = 0
                                            dblJoa = 0
                                            dblPartFinanceira = 0
                                            dblEncFinanceiros = 0
                                            dblOutrosCreditos = 0
                                        End If

                                        'atualiza a tabela do relatorio
                                        strSQL = "INSERT INTO temp_rel_custos_unitizacao SET "
                                        ' Each tipo_uc row keeps its own material totals, while
                                        ' the cost columns carry its prorated shares.
                                        strSQL += "cod_ordem = '" & EscaparSql(rstUC("cod_ordem").Value.ToString) & "', "
                                        strSQL += "sub_ordem = '" & EscaparSql(rstUC("sub_ordem").Value.ToString) & "', "
                                        strSQL += "tipo_uc = '" & EscaparSql(rstUC("tipo_uc").Value.ToString) & "', "
                                        strSQL += "data_imobilizacao = '" & Format(rstUC("data_imobilizacao").Value, "yyyy-MM-dd") & "', "
                                        strSQL += "titulo = '" & EscaparSql(rstUC("titulo").Value.ToString) & "', "
                                        strSQL += "id_tipo_instalacao = " & rstUC("id_tipo_instalacao").Value & ", "
                                        strSQL += "descricao_instalacao = '" & EscaparSql(rstUC("descricao_instalacao").Value.ToString) & "', "
                                        strSQL += "conta_debito = '" & EscaparSql(rstUC("conta_debito").Value.ToString) & "', "
                                        strSQL += "total_uc = " & modPrincipal.SetDoubleMySql(rstUC("total_uc").Value) & ", "
                                        strSQL += "total_com = " & modPrincipal.SetDoubleMySql(rstUC("total_com").Value) & ", "
                                        strSQL += "total_ca = " & modPrincipal.SetDoubleMySql(rstUC("total_ca").Value) & ", "
                                        strSQL += "pessoal = " & modPrincipal.SetDoubleMySql(dblPessoal) & ", "
                                        strSQL += "serv_terceiros = " & modPrincipal.SetDoubleMySql(dblServTerceiros) & ", "
                                        strSQL += "transporte = " & modPrincipal.SetDoubleMySql(dblTransporte) & ", "
                                        strSQL += "outros_custos = " & modPrincipal.SetDoubleMySql(dblOutrosCustos) & ", "
                                        strSQL += "joa = " & modPrincipal.SetDoubleMySql(dblJoa) & ", "
                                        strSQL += "part_financeira = " & modPrincipal.SetDoubleMySql(dblPartFinanceira) & ", "
                                        strSQL += "enc_financeiro = " & modPrincipal.SetDoubleMySql(dblEncFinanceiros) & ", "
                                        strSQL += "outros_creditos = " & modPrincipal.SetDoubleMySql(dblOutrosCreditos) & " "
                                        Executar(strSQL, True, 0, "")


                                        ' The inner bar steps once per inserted tipo_uc row, then
                                        ' the cursor advances.
                                        ProgressBarEx2.PerformStep()
                                        rstUC.MoveNext()
                                        System.Windows.Forms.Application.DoEvents()
                                    Loop


                                End If
                                rstCusto.Close()
                            End If
                    End Select
                    ' Closing lets rstUC be filled again for the next order. In the zero-row case
                    ' nothing else was read from it.
                    rstUC.Close()
                End If
                ProgressBarEx1.PerformStep()
                ' Moves to the next order. DoEvents then processes pending window messages so the
                ' form stays responsive during the long loop.
                rst.MoveNext()
                System.Windows.Forms.Application.DoEvents()
            Loop
            ' The outer recordset is closed only when the order query succeeded and it was
            ' actually opened.
            rst.Close()
        End If
        ' This message is shown whether or not the order query succeeded.
        MsgBox("Concluído!", vbInformation)
    End Sub

    ''' <summary>
    ''' Escapes text for a single-quoted MySQL literal. Backslashes are doubled, then single quotes
    ''' are doubled; for example, a'b\c becomes a''b\\c.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Creates the report table on form load so that the TRUNCATE and INSERTs in Button1_Click find
    ''' it. IF NOT EXISTS makes repeated loads leave an existing table and its rows untouched.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim strSQL As String = ""

        '#########################################################################
        'tabela temporaria usada no relatorio
        strSQL = "CREATE TABLE IF NOT EXISTS `temp_rel_custos_unitizacao` ( "
        strSQL += "  `cod_ordem` varchar(10) DEFAULT NULL, "
        strSQL += "  `sub_ordem` varchar(20) DEFAULT NULL, "
        strSQL += "  `tipo_uc` varchar(3) DEFAULT NULL, "
        strSQL += "  `data_imobilizacao` date DEFAULT NULL, "
        strSQL += "  `titulo` varchar(255) DEFAULT NULL COMMENT 'Descricao', "
        strSQL += "  `id_tipo_instalacao` int(11) DEFAULT NULL, "
        strSQL += "  `descricao_instalacao` varchar(255) DEFAULT NULL, "
        strSQL += "  `conta_debito` varchar(25) DEFAULT NULL, "
        strSQL += "  `total_uc` double DEFAULT NULL, "
        strSQL += "  `total_com` double DEFAULT NULL, "
        strSQL += "  `total_ca` double DEFAULT NULL, "
        strSQL += "  `pessoal` double DEFAULT NULL, "
        strSQL += "  `serv_terceiros` double DEFAULT NULL, "
        strSQL += "  `transporte` double DEFAULT NULL, "
        strSQL += "  `outros_custos` double DEFAULT NULL, "
        strSQL += "  `joa` double DEFAULT NULL, "
        strSQL += "  `part_financeira` double DEFAULT NULL, "
        strSQL += "  `enc_financeiro` double DEFAULT NULL, "
        strSQL += "  `outros_creditos` double DEFAULT NULL "
        strSQL += ") ENGINE=InnoDB DEFAULT CHARSET=latin1 "
        ' On failure the user only gets a warning. The form still opens, and later report runs
        ' would fail against the missing table.
        If Executar(strSQL, True, 0, "") = False Then
            MsgBox("Erro ao criar a tabela temporária!", vbExclamation)
        End If
    End Sub
End Class
