' Relatórios: cada teste grava os seus dados (ordens 9000x, conta 9232.1.01, ano
' 2031), imprime pela tela e confere as linhas e os parâmetros entregues ao relatório.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Integration tests for the report screens: each test fills the screen's fields as a user would,
''' clicks Imprimir and then checks the rows and parameters of the report that opened.
''' </summary>
Public Class RelatoriosTests

    ''' <summary>Contas e tipos de ordem 901-909 dos testes (antes de abrir a tela, que lista as contas no Load).</summary>
    Private Sub Base()
        ' Only these two accounts are registered; the loop below also points one order type at
        ' 9232.1.04, which the annual summary test selects by typing its text into the combo box.
        Sql("INSERT INTO cad_conta (cod_conta, descricao, modelo_ordem) VALUES ('9232.1.01', 'CONTA DE TESTE', 'ODI'), ('9232.3.03', 'CONTA ODC DE TESTE', 'ODC')")
        For n As Integer = 1 To 9
            ' For n from 1 to 9 this inserts id 900+n and code 90000+n. For n = 3 it inserts id
            ' 903, code '90003', account 9232.3.03, model ODC. For n = 4 it uses 9232.1.04 with
            ' ODI, and every other n uses 9232.1.01 with ODI. The nested If also closes the quoted
            ' account and the VALUES parenthesis.
            Sql("INSERT INTO cad_tipo_ordem (id_tipo_ordem, cod_tipo_ordem, descricao, cod_conta, modelo_ordem) VALUES (" & 900 + n & ", '" & 90000 + n & "', 'ORDEM DE TESTE " & n & "', '" &
                If(n = 3, "9232.3.03', 'ODC')", If(n = 4, "9232.1.04', 'ODI')", "9232.1.01', 'ODI')")))
        Next
    End Sub

    ''' <summary>
    ''' Lançamento de custo da ordem de teste pOrdem (1 a 9: tipo 90n, ordem 9000n, sub-ordem 0001, na conta
    ''' do tipo); devolve o id.
    ''' </summary>
    Private Function Custo(ByVal pOrdem As Integer, ByVal pTipo As Integer, ByVal pData As String, ByVal pValor As Integer) As Integer
        ' Model and account repeat the mapping in Base, so each cost is posted to the account of
        ' its own order type; pOrdem = 3 gives ODC and 9232.3.03.
        Dim modelo = If(pOrdem = 3, "ODC", "ODI")
        Dim conta = If(pOrdem = 3, "9232.3.03", If(pOrdem = 4, "9232.1.04", "9232.1.01"))
        ' Built by concatenation: Custo(5, 1, "2031-04-05", 100) writes type 905, order '90005',
        ' document 'DOC-1', value 100, HP 1 and complement 'COMPL'. The slip test later expects
        ' the document and complement text to appear in the HP description.
        Sql("INSERT INTO lan_custo (id_tipo_ordem, cod_ordem, sub_ordem, conta, titulo, cod_tipo_custo, data, num_doc, valor, id_hp, compl_hp, modelo_ordem) " &
            "VALUES (" & 900 + pOrdem & ", '" & 90000 + pOrdem & "', '0001', '" & conta & "', 'TESTE', " & pTipo & ", '" & pData & "', 'DOC-" & pTipo & "', " & pValor & ", 1, 'COMPL', '" & modelo & "')")
        ' In MySQL, LAST_INSERT_ID is per connection, so this id is the new row only if Valor runs
        ' on the connection that did the insert.
        Return CInt(Valor("SELECT LAST_INSERT_ID()"))
    End Function

    ''' <summary>
    ''' O frmRelatorio que a impressão abriu: confere o arquivo .rpt e o cabeçalho (empresa); fecha-o e
    ''' devolve o relatório.
    ''' </summary>
    Private Function Relatorio(ByVal pArquivo As String, Optional ByVal pCabecalho As String = "relCabecPadraoP.rpt") As ReportDocument
        ' LastOrDefault takes the most recently opened report form, so an older frmRelatorio still
        ' open cannot be the one checked.
        Dim f = Application.OpenForms.OfType(Of frmRelatorio)().LastOrDefault()
        ' On failure, the collected messages explain why no report window appeared.
        Assert.True(f IsNot Nothing, "Sem relatório: " & String.Join(" | ", Mensagens))
        Dim rpt As ReportDocument = f.cryRpt
        ' Only the file name is compared, so the folder the report was loaded from does not
        ' matter.
        Assert.Equal(pArquivo, IO.Path.GetFileName(rpt.FileName))
        ' An empty pCabecalho skips the header check for reports without the company subreport;
        ' otherwise that subreport must hold exactly one row.
        If pCabecalho <> "" Then
            Assert.Equal(1, rpt.Subreports(pCabecalho).Dados.Rows.Count)
        End If
        ' Closing here means the next print in a loop opens a new report form rather than finding
        ' this one again.
        f.Close()
        ' Erros is checked only after the whole print path has run and the form is closed.
        Assert.Empty(Erros)
        Return rpt
    End Function

    ''' <summary>Os dois modelos do espelho, com a totalização por tipo de trabalho e de obra.</summary>
    <Fact> Public Sub EspelhoOrdem_DoisModelos_ComTotalizacao()
        Entrar()
        Base()
        ' The 'AP', 'U' and 'REDE' values are what the totals below expect to see as "Ampliação -
        ' Urbano" and "REDE - Urbano".
        Sql("INSERT INTO cad_ordem (id_ordem, id_tipo_ordem, cod_tipo_ordem, cod_ordem, sub_ordem, descricao, modelo_ordem, cod_conta, tipo, classificacao, tipo_obra, situacao, item_orc, acoc_dt_emissao) " &
            "VALUES (901, 901, '90001', '90001', '0001', 'ESPELHO DE TESTE', 'ODI', '9232.1.01', 'AP', 'U', 'REDE', 'E', 1, '2031-01-15')")
        ' One cost of 250 on 20 January, inside the 1 to 31 January window used by both models.
        Custo(1, 12, "2031-01-20", 250)
        ' Index 0 of the model combo is expected to print relEspelhoOrdem.rpt, and index 1 the
        ' detailed voltage report.
        For Each modelo As Integer In {0, 1}
            ' My.Forms gives the default instance; because the form is closed at the end of each
            ' pass, the next pass gets a new one.
            Dim f = Global.vida.My.MyProject.Forms.frmRelEspelhoOrdem
            f.Show()
            f.cbxModelo.SelectedIndex = modelo
            f.dtpDataInicial.Value = New Date(2031, 1, 1)
            f.dtpDataFinal.Value = New Date(2031, 1, 31)
            f.btImprimir.PerformClick()
            Dim rpt = Relatorio(If(modelo = 0, "relEspelhoOrdem.rpt", "relEspelhoOrdemDetalhadoTensao.rpt"))
            Assert.Equal(1, rpt.Dados.Rows.Count)
            Assert.Equal(250D, CDec(rpt.Dados.Rows(0)("valor")))
            Assert.Equal("ODI - " & gstrDescricaoOrdem, rpt.Parametros("p_label"))
            Dim totais = rpt.Subreports("relEspelhoTotalizacao.rpt").Dados.Rows.Cast(Of DataRow).Select(Function(r) r("descricao") & "=" & r("valor").ToString).ToList()
            ' Heading rows carry an empty valor, which is why they end in "=". Each total equals
            ' the single cost of 250.
            Assert.Equal({"TOTALIZAÇÃO POR TIPO DE TRABALHO=", "Ampliação - Urbano=250", "Total=250", "TOTALIZAÇÃO POR TIPO DE OBRA=", "REDE - Urbano=250", "Total=250"}, totais)
            f.Close()
        Next
    End Sub

    ''' <summary>O tipo de UC escolhido na pesquisa filtra os materiais.</summary>
    <Fact> Public Sub Materiais_FiltroPorUCDaPesquisa()
        Entrar()
        ' The material's tipo_uc '345' is the key the search below has to supply.
        Sql("INSERT INTO material (id, uc, descricao, unidade, forma_cadast, tipo_uc) VALUES (90001, 1, 'POSTE DE TESTE', 'PC', 'I', '345')")
        Dim f = Global.vida.My.MyProject.Forms.frmRelMateriais
        f.Show()
        ' An invalid code is typed and the field is left first, so the search has to replace the
        ' text; the assertion checks that it ends up as "345".
        f.txtCod_tipo_uc.Text = "abc"
        SairDoCampo(f.txtCod_tipo_uc)
        f.btPesTipoUC.PerformClick()
        EscolherCadPesquisa(0, "345")
        Assert.Equal("345", f.txtCod_tipo_uc.Text)
        f.btImprimir.PerformClick()
        Dim rpt = Relatorio("relMaterial.rpt")
        ' Only the inserted material 90001 passes the UC filter.
        Assert.Equal({"90001"}, rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) r("id").ToString))
        f.Close()
    End Sub

    ''' <summary>Custos por tipo da ordem unitizada no mês; a ordem escolhida na pesquisa filtra.</summary>
    <Fact> Public Sub CustoRP132_OrdemDaPesquisaFiltra()
        Entrar()
        Base()
        ' This unitized order is dated February 2031, the month chosen below.
        Sql("INSERT INTO cad_ordem (id_ordem, id_tipo_ordem, cod_ordem, sub_ordem, modelo_ordem, cod_conta, id_tipo_instalacao, acoc_dt_emissao) VALUES (902, 901, '90001', '0001', 'ODI', '9232.1.01', 1, '2031-02-20')")
        ' Two unitized rows are inserted, but only order 90001 should count. With the filter,
        ' total_uc is 100; without it, it would be 170.
        Sql("INSERT INTO cad_material_unitizado (cod_ordem, sub_ordem, conta, id_tipo_instalacao, valor_uc, valor_com, valor_ca, data_imobilizacao) VALUES " &
            "('90001', '0001', '9232.1.01', 1, 100, 10, 5, '2031-02-20'), ('90002', '0001', '9232.1.01', 1, 70, 0, 0, '2031-02-21')")
        Custo(1, 1, "2031-02-10", 400)
        Dim f = Global.vida.My.MyProject.Forms.frmRelCustoRP132
        f.Show()
        f.dtpMesAno.Value = New Date(2031, 2, 1)
        f.btOrdem.PerformClick()
        ' The search is keyed by id 901, and the screen is expected to fill in the order code
        ' 90001.
        EscolherCadPesquisa(0, "901")
        Assert.Equal("90001", f.txtCod_ordem.Text)
        f.btImprimir.PerformClick()
        Dim rpt = Relatorio("relCustosRP132.rpt")
        Assert.Equal(1, rpt.Dados.Rows.Count)
        Assert.Equal("ORDEM DE TESTE 1", rpt.Dados.Rows(0)("titulo"))
        ' total_uc comes from valor_uc of order 90001 alone, and material from the cost of type 1
        ' posted on 10 February.
        Assert.Equal(100.0, CDbl(rpt.Dados.Rows(0)("total_uc")))
        Assert.Equal(400.0, CDbl(rpt.Dados.Rows(0)("material")))
        Assert.Equal("Mês/Ano: 02/2031", rpt.Parametros("p_descricao"))
        f.Close()
    End Sub

    ''' <summary>Totais por tipo de custo no mês; o saldo atual é o anterior da conta (débitos - créditos antes do período) mais o mês.</summary>
    <Fact> Public Sub ResumoAnualPorConta_SaldoAnteriorDaConta()
        Entrar()
        Base()
        ' Before the period, type 1 posts 300 and type 2 posts 100, so the opening balance is 300
        ' − 100 = 200. The March entry of 50 then brings the current balance to 250.
        Custo(4, 1, "2030-12-10", 300)
        Custo(4, 2, "2030-12-11", 100)
        Custo(4, 3, "2031-03-05", 50)
        Dim f = Global.vida.My.MyProject.Forms.frmRelResumoAnualPorConta
        f.Show()
        f.dtpMesAno1.Value = New Date(2031, 1, 1)
        f.dtpMesAno2.Value = New Date(2031, 12, 1)
        ' Set through Text because the account is picked by its code string.
        f.cbxConta.Text = "9232.1.04"
        f.btImprimir.PerformClick()
        Dim rpt = Relatorio("relResumoAnualPorConta.rpt")
        Assert.Equal(1, rpt.Dados.Rows.Count)
        Dim r = rpt.Dados.Rows(0)
        ' Only March has movement in 2031, so a single row is expected; column "3" holds the 50 of
        ' cost type 3, which counts as a debit.
        Assert.Equal({"03", "2031", "50", "50", "0", "250"}, {r("mes"), r("ano"), r("3").ToString, r("debito").ToString, r("credito").ToString, r("atual").ToString})
        Assert.Equal("ODI", rpt.Parametros("p_modelo_ordem"))
        ' Sem o arquivo do relatório: avisa e a tela volta a responder.
        Dim arquivo = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "rel", "relResumoAnualPorConta.rpt")
        ' Renaming the .rpt file makes it unreachable for the second print; Finally restores it
        ' even if the click throws, so later tests still find the file.
        IO.File.Move(arquivo, arquivo & ".x")
        Try
            f.btImprimir.PerformClick()
        Finally
            IO.File.Move(arquivo & ".x", arquivo)
        End Try
        ' After the failure the screen must show the message, stay enabled and leave no waiting
        ' window open.
        Assert.Contains(Mensagens, Function(m) m.StartsWith("Não foi possível localizar o arquivo!"))
        Assert.True(f.Enabled)
        Assert.False(Application.OpenForms.OfType(Of frmAguarde)().Any())
        f.Close()
    End Sub

    ''' <summary>Lançamentos da ordem no período, com tipo de custo e HP descritos.</summary>
    <Fact> Public Sub ConferenciaCusto_LancamentosDaOrdem()
        Entrar()
        Base()
        ' The id is kept to compare with id_lan_custo in the report.
        Dim id = Custo(9, 1, "2031-04-05", 120)
        Dim f = Global.vida.My.MyProject.Forms.frmRelConferenciaCusto
        f.Show()
        ' Both pickers are set to 1 April, yet the cost of 5 April is expected, because the period
        ' is read by month, as the "04/2031 a 04/2031" parameter shows.
        f.dtpDataInicial.Value = New Date(2031, 4, 1)
        f.dtpDataFinal.Value = New Date(2031, 4, 1)
        f.txtCod_ordem.Text = "90009"
        f.btImprimir.PerformClick()
        Dim rpt = Relatorio("relConferenciaCusto.rpt")
        Assert.Equal(1, rpt.Dados.Rows.Count)
        Dim r = rpt.Dados.Rows(0)
        ' Descriptions for cost type 1 and HP 1 come from data that is not inserted in this test.
        Assert.Equal({id.ToString, "120", "1 MATERIAL APLICADO", "1 PAGAMENTO A FORNECEDOR"}, {r("id_lan_custo").ToString, CDbl(r("valor")).ToString, r("tipo_custo"), r("hp")})
        Assert.Equal("Período de: 04/2031 a 04/2031", rpt.Parametros("p_descricao"))
        f.Close()
    End Sub

    ''' <summary>Impressão sem dados no período: só a mensagem, nenhum relatório.</summary>
    <Fact> Public Sub Relatorio_SemDados_Avisa()
        Entrar()
        Dim f = Global.vida.My.MyProject.Forms.frmRelConferenciaCusto
        f.Show()
        ' No cost exists in November and no order is typed, so the query returns nothing.
        f.dtpDataInicial.Value = New Date(2031, 11, 1)
        f.dtpDataFinal.Value = New Date(2031, 11, 1)
        f.btImprimir.PerformClick()
        Assert.Contains("Nenhum resultado encontrado", Mensagens)
        ' No report form may open on an empty result, and the screen must be enabled again.
        Assert.Empty(Application.OpenForms.OfType(Of frmRelatorio)())
        Assert.True(f.Enabled)
        f.Close()
    End Sub

    ''' <summary>Razão da conta com saldo acumulado a partir do saldo anterior.</summary>
    <Fact> Public Sub RazaoPorConta_SaldoAcumulado()
        Entrar()
        Base()
        ' The April entry falls before May, so it becomes the opening balance of 100.
        Custo(5, 1, "2031-04-05", 100)
        Dim id1 = Custo(5, 1, "2031-05-10", 300)
        Dim id2 = Custo(5, 2, "2031-05-20", 50)
        Dim f = Global.vida.My.MyProject.Forms.frmRelRazaoPorConta
        f.Show()
        f.dtpDataInicial.Value = New Date(2031, 5, 1)
        f.dtpDataFinal.Value = New Date(2031, 5, 1)
        f.cbxConta.SelectedItem = "9232.1.01"
        f.txtCod_ordem.Text = "90005"
        f.btImprimir.PerformClick()
        Dim rpt = Relatorio("relRazaoPorConta.rpt")
        ' Running balance: 100 + 300 debit = 400, then 400 − 50 credit = 350. Ids are padded to
        ' six digits, so id 42 prints as "000042".
        Assert.Equal({Format(id1, "000000") & " 300 0 400", Format(id2, "000000") & " 0 50 350"},
                     rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) r("id_lan_custo") & " " & r("debito") & " " & r("credito") & " " & r("saldo_atual")))
        ' Only the start is compared, since the rest of the description is not fixed here.
        Assert.StartsWith("Conta: 9232.1.01", rpt.Parametros("p_descricao"))
        f.Close()
    End Sub

    ''' <summary>Adições e baixas do mês (as duas entradas do menu), filtradas pelo material da pesquisa simples.</summary>
    <Fact> Public Sub AdicoesEBaixasPorOrdem_MaterialDaPesquisa()
        Entrar()
        Sql("INSERT INTO material (id, uc, descricao, unidade, forma_cadast, tipo_uc) VALUES (90002, 1, 'TRANSFORMADOR DE TESTE', 'PC', 'M', '565')")
        ' One addition of quantity 2 in June 2031 for material 90002.
        Sql("INSERT INTO cad_material_unitizado (cod_ordem, sub_ordem, id_material, forma_cadastro, qtdade, nome_uc, tipo_uc, data_imobilizacao) VALUES ('90001', '0001', 90002, 'M', 2, 'TRAFO', '565', '2031-06-10')")
        ' Two write-offs of 3 each, in different orders; mes and ano are stored as text ('6',
        ' '2031').
        Sql("INSERT INTO baixas_odd (cod_ordem, sub_ordem, id_material, qtdade, descricao_uc, tipo_uc, mes, ano) VALUES ('90001', '0001', 90002, 3, 'TRAFO', '565', '6', '2031'), ('90003', '0001', 90002, 3, 'TRAFO', '565', '6', '2031')")
        For Each tipo As String In {"Adição", "Baixas"}
            Dim f = Global.vida.My.MyProject.Forms.frmRelAdicoesPorOrdem
            ' One form class serves both menu entries, and this field chooses which one; it is set
            ' before Show.
            f.pstrTipoDeRelatorio = tipo
            f.Show()
            f.dtpMesAnoInicio.Value = New Date(2031, 6, 1)
            f.btPesq.PerformClick()
            EscolherPesquisaSimples(0, "90002")
            Assert.Equal("90002", f.txtCodigoMaterial.Text)
            f.btImprimir.PerformClick()
            Dim rpt = Relatorio("relAdicaoPorOrdem.rpt", "relCabecPadraoR.rpt")
            ' Additions give one row of 2, and write-offs give both rows of 3.
            Assert.Equal(If(tipo = "Adição", {"2"}, {"3", "3"}), rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("qtdade")).ToString))
            Assert.Equal(If(tipo = "Adição", "Adições por Ordem", "Baixas por Ordem"), rpt.Parametros("p_titulo"))
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Conferência de Saldos Mensal (com resumo: o mês escolhido fecha a janela das datas, não
    ''' o seletor final escondido) e por Período.
    ''' </summary>
    <Fact> Public Sub BalanceteMensal_MensalEPorPeriodo()
        Entrar()
        Base()
        Custo(6, 1, "2031-02-10", 700)
        ' A debit of 700 in February and a credit of 200 in March.
        Custo(6, 2, "2031-03-05", 200)
        For Each modo As String In {"Mensal", "Período"}
            Dim f = Global.vida.My.MyProject.Forms.frmRelBalanceteMensal
            f.pstrTipoDeRelatorio = modo
            f.Show()
            ' Mensal picks March, so February's 700 becomes the opening balance. Período spans
            ' February to March, so 700 is a debit in the period and the opening balance is 0.
            f.dtpMesAnoInicio.Value = New Date(2031, If(modo = "Mensal", 3, 2), 1)
            If modo = "Período" Then f.dtpMesAnoFim.Value = New Date(2031, 3, 1)
            f.chkResumo.Checked = True
            f.txtCod_ordem.Text = "90006"
            f.btImprimir.PerformClick()
            Dim rpt = Relatorio("relBalanceteMensal.rpt")
            ' With chkResumo checked, the order and account come back as one summarized row;
            ' Single fails on zero rows or more than one.
            Dim r = rpt.Dados.Rows.Cast(Of DataRow).Single()
            Dim esperado = If(modo = "Mensal", "700 0 200", "0 700 200")
            Assert.Equal("90006 9232.1.01 " & esperado, r("cod_ordem") & " " & r("conta") & " " & r("anterior") & " " & r("debito") & " " & r("credito"))
            Assert.Equal(If(modo = "Mensal", "Conferência de Saldos Mensal", "Conferência de Saldos por Período"), rpt.Parametros("p_titulo"))
            f.Close()
        Next
    End Sub

    ''' <summary>Movimentação por tipo de custo, no modelo geral e no da ODC.</summary>
    <Fact> Public Sub Movimentacao_DoisModelos()
        Entrar()
        Base()
        Custo(7, 1, "2031-07-10", 500)
        ' Order 3 is the ODC one, so its cost belongs to account 9232.3.03.
        Custo(3, 3, "2031-07-11", 90)
        For Each modelo As String In {"ODI", "ODC"}
            ' The global model is set before the screen opens. It decides both the .rpt file used
            ' and the p_modelo_ordem parameter.
            gstrModeloOrdem = modelo
            Dim f = Global.vida.My.MyProject.Forms.frmRelMovimentacao
            f.Show()
            f.dtpMesAno1.Value = New Date(2031, 7, 1)
            f.dtpMesAno2.Value = New Date(2031, 7, 1)
            f.txtCod_ordem.Text = If(modelo = "ODI", "90007", "90003")
            f.btImprimir.PerformClick()
            Dim rpt = Relatorio(If(modelo = "ODI", "relMovimentacao.rpt", "relMovimentacaoODC.rpt"))
            Dim r = rpt.Dados.Rows.Cast(Of DataRow).Single()
            If modelo = "ODI" Then
                ' With no earlier cost, the opening balance is 0, and the debit equals the type 1
                ' column of 500.
                Assert.Equal("90007 500 500 0", r("cod_ordem") & " " & CDbl(r("debito")) & " " & CDbl(r("1")) & " " & CDbl(r("anterior")))
            Else
                Assert.Equal("90003 90 90", r("cod_ordem") & " " & CDbl(r("debito")) & " " & CDbl(r("3")))
            End If
            Assert.Equal(modelo, rpt.Parametros("p_modelo_ordem"))
            f.Close()
        Next
    End Sub

    ''' <summary>Partidas contábeis dos lançamentos do período.</summary>
    <Fact> Public Sub SlipContabil_Partidas()
        Entrar()
        Base()
        Dim id = Custo(8, 1, "2031-09-05", 640)
        ' A balanced pair for the cost: debit and credit of 640 in two accounting accounts.
        Sql("INSERT INTO lan_custo_item (id_lan_custo, cod_conta_contab, tipo, valor, modelo_ordem) VALUES (" & id & ", '1232.1.01.01.001', 'D', 640, 'ODI'), (" & id & ", '1132.1.01.01.001', 'C', 640, 'ODI')")
        Dim f = Global.vida.My.MyProject.Forms.frmRelSlipContabil
        f.Show()
        f.dtpDataInicial.Value = New Date(2031, 9, 1)
        f.dtpDataFinal.Value = New Date(2031, 9, 1)
        f.btImprimir.PerformClick()
        Dim rpt = Relatorio("relSlipContabil.rpt")
        ' The rows are sorted before comparing, since their order from the report is not asserted.
        Assert.Equal({"1132.1.01.01.001 0 640", "1232.1.01.01.001 640 0"},
                     rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("cod_conta_contab") & " " & CDbl(r("debito")) & " " & CDbl(r("credito")))).OrderBy(Function(t) t))
        ' The expected description joins the HP text, the document number DOC-1 and the complement
        ' COMPL.
        Assert.Equal("PAGAMENTO A FORNECEDOR DOC-1 COMPL", rpt.Dados.Rows(0)("descricao_hp"))
        f.Close()
    End Sub

    ''' <summary>Os históricos vão para o exemplo na ordem escolhida (descrição, decrescente); Fechar fecha.</summary>
    <Fact> Public Sub RelHP_HistoricosNaOrdemEscolhida()
        Entrar()
        Dim f = Global.vida.My.MyProject.Forms.frmRelHP
        f.Show()
        f.cbxOrdCampo.SelectedIndex = 1
        ' Index 1 in both combos is expected to sort by description, descending, according to the
        ' summary above.
        f.cbxClassifCampo.SelectedIndex = 1
        f.btImprimir.PerformClick()
        ' exemplo.rpt is checked with no header subreport.
        Dim rpt = Relatorio("exemplo.rpt", "")
        ' The HP records 1 to 3 come from existing data, not from this test.
        Assert.Equal({"3", "1", "2"}, rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) r("id_hp").ToString))
        f.btFechar.PerformClick()
        Assert.False(f.Visible)
    End Sub

    ''' <summary>Setor escolhido na pesquisa; os dois relatórios usam relSetor.</summary>
    <Fact> Public Sub RelSetorEUsuario_SetorDaPesquisa()
        Entrar()
        Sql("INSERT INTO cad_setor (id_setor, descricao, sigla) VALUES (91, 'SETOR DE TESTE', 'TST')")
        Dim setor = Global.vida.My.MyProject.Forms.frmRelSetor
        setor.Show()
        setor.btSetor.PerformClick()
        ' The search is keyed by the id 91 inserted above.
        EscolherCadPesquisa(0, "91")
        setor.btImprimir.PerformClick()
        Dim rpt = Relatorio("relSetor.rpt", "relCabecPadraoR.rpt")
        Assert.Equal({"SETOR DE TESTE"}, rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) r("descricao").ToString))
        Assert.Equal("Relatório de Setor", rpt.Parametros("p_titulo"))
        setor.btFechar.PerformClick()
        Assert.False(setor.Visible)

        Dim usuario = Global.vida.My.MyProject.Forms.frmRelUsuario
        usuario.Show()
        usuario.txtId_setor.Text = "91"
        ' Typing a sector id is expected to leave the print button enabled.
        Assert.True(usuario.btImprimir.Enabled)
        usuario.btImprimir.PerformClick()
        rpt = Relatorio("relSetor.rpt", "relCabecPadraoR.rpt")
        Assert.Equal(1, rpt.Dados.Rows.Count)
        Assert.Equal("Relatório de Usuários", rpt.Parametros("p_titulo"))
        ' Novo clears the sector field for a new query.
        usuario.btNovo.PerformClick()
        Assert.Equal("", usuario.txtId_setor.Text)
        usuario.Close()
    End Sub

    ''' <summary>Todas as naturezas de custo e tipos de ordem com a descrição da conta; Fechar fecha as telas.</summary>
    <Fact> Public Sub RelNatCustoETipoOrdem()
        Entrar()
        Base()
        Sql("INSERT INTO cad_nat_custo (id_nat_custo, descricao) VALUES (2, 'NATUREZA DE TESTE')")
        Dim nat = Global.vida.My.MyProject.Forms.frmRelNatCusto
        nat.Show()
        nat.btImprimir.PerformClick()
        Dim rpt = Relatorio("relNatCusto.rpt", "relCabecPadraoR.rpt")
        ' "CUSTO DIRETO" is an existing nature; only "NATUREZA DE TESTE" is inserted here.
        Assert.Equal({"CUSTO DIRETO", "NATUREZA DE TESTE"}, rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) r("descricao").ToString))
        nat.btFechar.PerformClick()
        Assert.False(nat.Visible)

        Dim tipo = Global.vida.My.MyProject.Forms.frmRelTipoOrdem
        tipo.Show()
        tipo.btImprimir.PerformClick()
        rpt = Relatorio("relTipoOrdem.rpt", "relCabecPadraoR.rpt")
        ' Contains is used because other order types can exist besides those inserted by Base.
        Assert.Contains("90001 CONTA DE TESTE", rpt.Dados.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("cod_tipo_ordem") & " " & r("desc_conta"))))
        tipo.btFechar.PerformClick()
        Assert.False(tipo.Visible)

        ' For the open orders screen, only the Fechar button is checked.
        Dim aberta = Global.vida.My.MyProject.Forms.frmRelOrdemAberta
        aberta.Show()
        aberta.btFechar.PerformClick()
        Assert.False(aberta.Visible)
    End Sub

    ''' <summary>
    ''' Na tela do ACOC, ordem desconhecida é avisada; a ordem digitada imprime o aviso com
    ''' data de energização, conta e assinaturas.
    ''' </summary>
    <Fact> Public Sub ImprimirAcoc_DadosDaOrdem()
        Entrar()
        Base()
        ' Sub-order 0002, with energization on 5 October and emission on 10 October.
        Sql("INSERT INTO cad_ordem (id_ordem, id_tipo_ordem, cod_ordem, sub_ordem, descricao, modelo_ordem, cod_conta, acoc_dt_emissao, acoc_dt_energizacao) VALUES (903, 901, '90001', '0002', 'ACOC DE TESTE', 'ODI', '9232.1.01', '2031-10-10', '2031-10-05')")
        ' This configuration value is what the report receives as assignatura1.
        setConfig("espelho.assinatura1", "String", "ENG. RESPONSÁVEL")
        Dim acoc = Global.vida.My.MyProject.Forms.frmCadAcoc
        acoc.Show()
        acoc.txtCod_ordem.Text = "90001"
        ' Sub-order 0099 does not exist, so printing must only show the not-found message.
        acoc.txtSub_ordem.Text = "0099"
        acoc.btImprimir.PerformClick()
        Assert.Contains("Ordem 90001 / 0099 não encontrada!", Mensagens)
        acoc.txtSub_ordem.Text = "0002"
        ' Leaving the field after the change is what loads sub-order 0002 before the second print.
        SairDoCampo(acoc.txtSub_ordem)
        acoc.btImprimir.PerformClick()
        Dim rpt = Relatorio("relEmissaoACOC.rpt", "relCabecPadraoR.rpt")
        Assert.Equal({"90001", "ACOC DE TESTE"}, {rpt.Dados.Rows(0)("cod_tipo_ordem"), rpt.Dados.Rows(0)("descricao")})
        ' The energization date 2031-10-05 is expected as "05/10/2031", in day/month/year order.
        Assert.Equal({"05/10/2031", "9232.1.01", "ENG. RESPONSÁVEL"}, {rpt.Parametros("pDataEnergizacao"), rpt.Parametros("conta"), rpt.Parametros("assinatura1")})
        acoc.Close()
    End Sub
End Class
