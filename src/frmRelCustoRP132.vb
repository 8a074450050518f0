Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelCustoRP132

    ''' <summary>
    ''' Holds the SQL text of the latest query. btImprimir_Click and BuscaDadosOrdem each assign it
    ''' from scratch before calling Consultar, so text from one query never carries into the other.
    ''' </summary>
    Dim pstrSQL As String
    ''' <summary>
    ''' Field initializers run once, when the form instance is created. This value and
    ''' pstrAnoContabil are only used to seed the month picker in the Load handler, so later
    ''' configuration changes are not seen by a form that already exists.
    ''' </summary>
    Dim pstrMesContabil As String = getConfig("MES_CONTABIL", "")
    Dim pstrAnoContabil As String = getConfig("ANO_CONTABIL", "")

    ''' <summary>
    ''' Runs on every change of Enabled, not only when the order search closes. btImprimir_Click
    ''' ends by setting Enabled back to True, so a print also passes through here. If a row is still
    ''' selected in the search list, the lookup (or the not-found message) is repeated.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles Me.EnabledChanged
        If Me.Enabled Then
            ' With no selected row in the search form's list nothing happens, so leaving the
            ' search without picking keeps the order fields as they were.
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()
                    Case "cad_tipo_ordem"
                        ' The first subitem of the selected row is taken as the id_tipo_ordem key
                        ' for BuscaDadosOrdem. CInt throws if that text is not an integer.
                        BuscaDadosOrdem(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case Else
                        ' Any other table reported by the search form ends here, because this form
                        ' only consumes order searches.
                        MsgBox("Pesquisa não econtrada", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles keys at form level. Escape closes the window the same way btFechar does.
    ''' </summary>
    Private Sub frmRelCustoRP132_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then

            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelCustoRP132_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DateSerial builds day 1 of the configured accounting month and year. The two
        ' configuration strings are converted to numbers implicitly.
        Me.dtpMesAno.Value = DateSerial(pstrAnoContabil, pstrMesContabil, 1)
    End Sub

    ''' <summary>
    ''' Builds one query for the month shown in dtpMesAno, optionally limited to one order code, and
    ''' runs it through Consultar. The resulting recordset feeds relCustosRP132.rpt, which is shown
    ''' in a new frmRelatorio. Every path re-enables the form and closes the wait form.
    ''' </summary>
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim crpRelatorio As New ReportDocument
        Dim rstRelatorio As New ADODB.Recordset
        Dim strCod_ordem As String = ""

        ' Disabling here and re-enabling at the end also fires ExecutarEnabledChanged, see that
        ' handler.
        Me.Enabled = False 'desabilita a tela principal
        AbrirFormAguarde("", Nothing)  'chama a tela aguarde

        ' The typed order code is spliced in as written, without quotes, so it is compared as a
        ' number. For example, typing 42 adds " AND u.cod_ordem = 42". A blank box leaves the
        ' filter out, and every order of the month is listed.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strCod_ordem = " AND u.cod_ordem = " & txtCod_ordem.Text
        End If

        ' Seleciona os dados que serão apresentados no relatório
        pstrSQL = "SELECT u.cod_ordem, "
        pstrSQL &= "       u.sub_ordem, "
        pstrSQL &= "       t.descricao AS titulo, "
        pstrSQL &= "       u.id_tipo_instalacao, "
        pstrSQL &= "       i.descricao AS descricao_instalacao, "
        ' These three sums, together with the GROUP BY at the end, collapse all unitized material
        ' rows sharing a cod_ordem, sub_ordem and id_tipo_instalacao into one report line.
        pstrSQL &= "       SUM(u.valor_uc) AS total_uc, "
        pstrSQL &= "       SUM(u.valor_com) AS total_com, "
        pstrSQL &= "       SUM(u.valor_ca) AS total_ca, "
        ' Each of the ten correlated subqueries from here on sums lan_custo.valor for the outer
        ' row's order, sub-order and installation type. The matching cad_ordem must have the same
        ' account, model 'ODI' on both tables, and an emission date in the chosen month and year.
        ' Cost dates fall in a window open at the bottom and closed at the top. The lower bound is
        ' the newest type-12 cost date before day 01 of the month, or '1950-01-01' when none
        ' exists; the upper bound uses the day UltimoDiaMes returns. Month is not zero-padded, so
        ' month 3 is written as -3-01. COALESCE turns an empty sum into 0.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                        "WHERE custo.cod_ordem = u.cod_ordem " & _
                        "AND custo.sub_ordem = u.sub_ordem " & _
                        "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                        "AND custo.modelo_ordem = 'ODI' " & _
                        "AND ordem.modelo_ordem = 'ODI' " & _
                        "AND custo.cod_ordem = ordem.cod_ordem " & _
                        "AND custo.sub_ordem = ordem.sub_ordem " & _
                        "AND custo.conta = ordem.cod_conta " & _
                        "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                        "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                        "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                    "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                    "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                    "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                    "AND custo_data.modelo_ordem = 'ODI' " & _
                                                    "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                        "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                        "AND custo.cod_tipo_custo = 1),0) as 'material', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Same joins and date window as the block above. Only the cost type and the alias differ,
        ' so a change to the shared conditions must be repeated in all ten blocks to keep the
        ' columns comparable.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 2),0) as 'material_devolvido', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Cost type 3 feeds the pessoal column. Apart from that it matches the first subquery.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 3),0) as 'pessoal', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Cost type 4 feeds serv_terceiros. The alias is the column name the report receives in
        ' the recordset.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 4),0) as 'serv_terceiros', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Cost type 5 feeds transporte. No block queries type 6, so costs of that type are not
        ' summed into any column of this report.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 5),0) as 'transporte', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Cost type 7 feeds outros_custos, with the same window bounded by the latest type-12
        ' entry.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 7),0) as 'outros_custos', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Cost type 8 feeds the joa column.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 8),0) as 'joa', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Cost type 9 feeds part_financeira.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 9),0) as 'part_financeira', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Cost type 10 feeds enc_financeiro.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 10),0) as 'enc_financeiro', " 'Atenção ao trocar o código do tipo de custo no último trecho da query
        ' Last subquery (type 11). It has no trailing comma because the FROM clause follows
        ' directly.
        pstrSQL &= "       COALESCE((SELECT SUM(custo.valor) FROM lan_custo AS custo, cad_ordem AS ordem " & _
                    "WHERE custo.cod_ordem = u.cod_ordem " & _
                    "AND custo.sub_ordem = u.sub_ordem " & _
                    "AND ordem.id_tipo_instalacao = u.id_tipo_instalacao " & _
                    "AND custo.modelo_ordem = 'ODI' " & _
                    "AND ordem.modelo_ordem = 'ODI' " & _
                    "AND custo.cod_ordem = ordem.cod_ordem " & _
                    "AND custo.sub_ordem = ordem.sub_ordem " & _
                    "AND custo.conta = ordem.cod_conta " & _
                    "AND MONTH(ordem.acoc_dt_emissao) = """ & Month(Me.dtpMesAno.Text) & """ " & _
                    "AND year(ordem.acoc_dt_emissao) = """ & Year(Me.dtpMesAno.Text) & """ " & _
                    "AND custo.data > coalesce((SELECT custo_data.data FROM lan_custo AS custo_data " & _
                                                "WHERE custo_data.data < """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-01"" " & _
                                                "AND custo_data.cod_ordem = u.cod_ordem " & _
                                                "AND custo_data.sub_ordem = u.sub_ordem " & _
                                                "AND custo_data.modelo_ordem = 'ODI' " & _
                                                "AND custo_data.cod_tipo_custo = 12 ORDER BY custo_data.data DESC LIMIT 1),'1950-01-01') " & _
                    "AND custo.data <= """ & Year(Me.dtpMesAno.Text) & "-" & Month(Me.dtpMesAno.Text) & "-" & UltimoDiaMes(Month(Me.dtpMesAno.Text), Year(Me.dtpMesAno.Text)) & """ " & _
                    "AND custo.cod_tipo_custo = 11),0) as 'outros_creditos' "
        ' Unitized material drives the result, with one output row per group. Orders that have
        ' costs in lan_custo but no unitized material in the chosen month do not appear.
        pstrSQL &= "FROM cad_material_unitizado AS u  "
        ' The LEFT OUTER JOIN keeps material rows whose id_tipo_instalacao has no match, and their
        ' descricao_instalacao comes back NULL. The trailing comma makes cad_tipo_ordem a plain
        ' join limited by the WHERE below.
        pstrSQL &= "     LEFT OUTER JOIN cad_tipo_instalacao AS i ON (u.id_tipo_instalacao = i.id), "
        pstrSQL &= "     cad_tipo_ordem AS t "
        ' Material is tied to its order type by both code and account. A material row whose conta
        ' differs from the order type's cod_conta is dropped.
        pstrSQL &= "WHERE u.cod_ordem = t.cod_tipo_ordem "
        pstrSQL &= "  AND u.conta = t.cod_conta "
        ' Month and year are compared separately. This selects material whose data_imobilizacao
        ' falls in the same calendar month the cost subqueries use for emission.
        pstrSQL &= "  AND MONTH(u.data_imobilizacao) = """ & Month(Me.dtpMesAno.Text) & """ "
        pstrSQL &= "  AND YEAR(u.data_imobilizacao) = """ & Year(Me.dtpMesAno.Text) & """ "
        ' Empty when no order code was typed, leaving only a space before GROUP BY.
        pstrSQL &= strCod_ordem & " "

        pstrSQL &= "GROUP BY cod_ordem, sub_ordem, id_tipo_instalacao "

        ' When Consultar returns False nothing is shown, and execution falls through to the
        ' cleanup at the end.
        If Consultar(pstrSQL, rstRelatorio, True, False) Then
            With rstRelatorio
                ' With zero rows only the information box is shown, and no report is loaded.
                If .RecordCount > 0 Then
                    Try
                        ' The report file is looked up in the rel folder under the application's
                        ' startup path.
                        crpRelatorio.Load(Application.StartupPath & "\rel\" & "relCustosRP132.rpt")
                    Catch exp As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\" & "relCustosRP132.rpt", MsgBoxStyle.Critical)
                        ' Exit Sub skips the shared cleanup at the bottom, so the re-enable and
                        ' wait-form close are repeated here.
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End Try

                    ' The grouped recordset becomes the main report's data, with one report row
                    ' per order, sub-order and installation type.
                    crpRelatorio.SetDataSource(rstRelatorio)
                    ' The standard header subreport is selected by its embedded name and gets its
                    ' own data from getCabecalhoRelatorio.
                    crpRelatorio.Subreports("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio)
                    ' The three parameters fill the title, a label built from the global order
                    ' model and its description, and the month text from the picker.
                    crpRelatorio.SetParameterValue("p_titulo", "Relatório de Custos RP132")
                    crpRelatorio.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                    crpRelatorio.SetParameterValue("p_descricao", "Mês/Ano: " & dtpMesAno.Text)
                    Dim frmRelatorio As New frmRelatorio
                    frmRelatorio.cryRpt = crpRelatorio

                    ' Shown modeless with this form as owner, so this handler keeps running and
                    ' re-enables the form while the report window stays open.
                    frmRelatorio.Show(Me)
                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")

                End If
                ' Closing is guarded by State, so it runs only on a recordset that is open.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        ' Reached on every path except the report-load failure, which does these two steps itself.
        Me.Enabled = True 'habilita a tela principal
        frmAguarde.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOrdem.Click
        ' Opens the shared search form on cad_tipo_ordem, filtered to the current global order
        ' model wrapped in double quotes. The choice comes back through ExecutarEnabledChanged,
        ' not through a return value.
        frmCadPesquisa.SetarDadosPesquisa("cad_tipo_ordem", "modelo_ordem = """ & gstrModeloOrdem & """", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Public. Looks up one cad_tipo_ordem row by its id and copies its code and description into
    ''' the text boxes. When no row matches, the boxes keep their previous values.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal aintId As Integer)
        Dim rstBusca As New ADODB.Recordset

        ' ----------------------------------------------------
        ' Carrega as informações da ordem
        ' ----------------------------------------------------
        pstrSQL = "SELECT * FROM cad_tipo_ordem WHERE id_tipo_ordem = " & aintId
        If Consultar(pstrSQL, rstBusca, True, False) Then
            With rstBusca
                ' preenche os campos com as informações da ordem
                If .RecordCount > 0 Then
                    ' The box receives cod_tipo_ordem, not the id, and btImprimir_Click later
                    ' compares it with u.cod_ordem. DBNull.ToString gives an empty string, so a
                    ' NULL column ends as "" on either IIf branch. IIf evaluates both branches.
                    txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), "", .Fields("cod_tipo_ordem").Value.ToString)
                    ' Codes shorter than five characters go through Formatar with a five-position
                    ' mask. Longer codes are kept as they are.
                    If txtCod_ordem.Text.Trim.Length < 5 Then
                        txtCod_ordem.Text = Formatar(txtCod_ordem.Text, "#####", True)
                    End If
                    ' The description is copied only for display and is not used by the report
                    ' query.
                    txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                End If

                ' The recordset is closed only if Consultar left it open.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If
    End Sub
End Class
