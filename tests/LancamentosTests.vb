''' <summary>
''' Transferência de Custos, Unitização Individual e Baixa Individual, pelos botões das
''' telas e pelas pesquisas, como o usuário; confere as linhas gravadas. Os testes criam uma obra
''' ODI 10001 (12/2026).
''' </summary>
Public Class LancamentosTests

    ''' <summary>
    ''' Uma obra ODI 10001/pSubOrdem, classificada na conta 1232.1.01, com 1500,00 de
    ''' material (tipo 1) e 800,00 de mão de obra (tipo 3) em 12/2026.
    ''' </summary>
    Private Shared Sub NovaObra(ByVal pSubOrdem As String)
        Sql("INSERT INTO cad_ordem (id_tipo_ordem, cod_tipo_ordem, cod_ordem, sub_ordem, descricao, modelo_ordem, cod_conta, id_tipo_instalacao, cm1, cm2, cm3) " & _
            "VALUES (1, '10001', '10001', '" & pSubOrdem & "', 'OBRA " & pSubOrdem & "', 'ODI', '1232.1.01', 1, 1, 1, 1)")
        Dim strId As String = Texto("SELECT LAST_INSERT_ID()")
        Sql("INSERT INTO cad_classificacao (id_ordem, cod_ordem, sub_ordem, titulo, modelo_ordem) VALUES (" & strId & ", '10001', '" & pSubOrdem & "', 'OBRA', 'ODI')")
        Sql("INSERT INTO cad_classificacao_item (id_classificacao, cod_conta, dt_sit) VALUES (LAST_INSERT_ID(), '1232.1.01', '2026-10-01')")
        Sql("INSERT INTO lan_custo (id_ordem, id_tipo_ordem, cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, modelo_ordem) VALUES " & _
            "(" & strId & ", 1, '10001', '" & pSubOrdem & "', '1232.1.01', 1, '2026-12-05', 1500, 'ODI'), " & _
            "(" & strId & ", 1, '10001', '" & pSubOrdem & "', '1232.1.01', 3, '2026-12-10', 800, 'ODI')")
    End Sub

    ' ------------------------------------------------------------------ Transferência de Custos

    ''' <summary>O custo achado na pesquisa passa para a ordem 10002/0001 (id 2) na data informada.</summary>
    <Fact> Public Sub Transferencia_CustoAchado_VaiParaOutraOrdemEData()
        Entrar()
        NovaObra("0030")
        Dim strId As String = Texto("SELECT MAX(id_lan_custo) FROM lan_custo WHERE sub_ordem = '0030'")
        Dim f = Global.vida.My.MyProject.Forms.frmTransfereCusto
        f.Show()
        f.btnPesCusto.PerformClick()
        EscolherPesquisaSimples(0, strId)
        f.btnPesOrdemDestino.PerformClick()
        EscolherPesquisaSimples(0, "2")
        f.txtData.Text = "15/12/2026"
        f.btTransferir.PerformClick()
        Assert.Contains("Custos transferidos com sucesso.", Mensagens)
        Assert.Equal("2|10002|0001|2|REFORÇO DE REDE RURAL - SÍTIO ALTO|2026-12-15|TRANSF. DE RECLASSIFICAÇÃO DE CUSTO DA ODI 010001-0030 NA DATA DE 15/12/2026", _
                     Texto("SELECT CONCAT_WS('|', id_ordem, cod_ordem, sub_ordem, id_tipo_ordem, titulo, data, compl_hp) FROM lan_custo WHERE id_lan_custo = " & strId))
        f.Close()
    End Sub

    ''' <summary>Sem ordem de destino nem data, o custo fica onde está e os campos faltando são avisados.</summary>
    <Fact> Public Sub Transferencia_SemDestinoNemData_Recusa()
        Entrar()
        NovaObra("0031")
        Dim strId As String = Texto("SELECT MAX(id_lan_custo) FROM lan_custo WHERE sub_ordem = '0031'")
        Dim f = Global.vida.My.MyProject.Forms.frmTransfereCusto
        f.Show()
        f.btnPesCusto.PerformClick()
        EscolherPesquisaSimples(0, strId)
        f.btTransferir.PerformClick()
        Assert.True(Mensagens.Any(Function(m) m.Contains("Ordem de destino deve ser selecionada") And m.Contains("Data deve ser informada")))
        Assert.Equal("10001|0031|2026-12-10", Texto("SELECT CONCAT_WS('|', cod_ordem, sub_ordem, data) FROM lan_custo WHERE id_lan_custo = " & strId))
        f.Close()
    End Sub

    ' ------------------------------------------------------------------ Unitização Individual

    ''' <summary>Preenche o bem da obra: ordem, UC, bem, atributo e UAR pelas pesquisas; valores e documento.</summary>
    Private Shared Sub PreencherUnitizacao(ByVal f As frmUnitizacaoIndividual, ByVal pSubOrdem As String)
        f.btPesOrdem.PerformClick()
        EscolherPesquisaSimples(2, pSubOrdem)
        f.btPesTipoUC.PerformClick()
        EscolherCadPesquisa(0, "295")
        f.btPesTipoBem.PerformClick()
        EscolherCadPesquisa(1, "1")
        f.btPesA2.PerformClick()
        EscolherCadPesquisa(1, "2")
        f.TabControl1.SelectedTab = f.TabPage2
        f.btPesUAR.PerformClick()
        EscolherCadPesquisa(0, "1")
        f.txtDocto.Text = "NF-77"
        f.txtNum_patrimonial.Text = "PAT-NOVO"
        f.txtQtdade.Text = "1,00"
        f.txtValor.Text = "300,00"
        f.txtUnidade.Text = "PC"
        f.txtLocalizacao.Text = "RUA DAS FLORES"
    End Sub

    ''' <summary>
    ''' O bem (300,00) e, como sua segunda UAR, outra de 100,00 gravam as sequências 1 e 2; o
    ''' principal fica com 300 - 100, os valores de UC e CA são rateados pelos custos da obra (300/2300
    ''' de 1500 e de 800) e a transferência (tipo 12) de 300,00 é lançada com as partidas da
    ''' contabilização. Achado e salvo de novo, o bem continua o principal da sua segunda UAR (não o
    ''' maior id); excluir a segunda UAR acerta o lançamento do mês e excluir a última o apaga.
    ''' </summary>
    <Fact> Public Sub Unitizacao_SegundaUAR_AchadaEditadaEExcluida_AcertaLancamento()
        Entrar()
        NovaObra("0033")
        Dim f = Global.vida.My.MyProject.Forms.frmUnitizacaoIndividual
        f.Show()
        PreencherUnitizacao(f, "0033")
        f.btSalvar.PerformClick()
        Assert.Equal("2", f.txtSequencia.Text)
        f.txtValor.Text = "100,00"
        Resposta = DialogResult.No
        f.btSalvar.PerformClick()
        Resposta = DialogResult.Yes
        Dim strIds() As String = Texto("SELECT GROUP_CONCAT(id_material_unitizado ORDER BY sequencia) FROM cad_material_unitizado WHERE sub_ordem = '0033'").Split(","c)
        Assert.Equal(strIds(0) & "|1|295|1|2|1|200.00|300.00|195.65|104.35|2026-12-31|1232.2.01.01.001|1232.1.01.01.001|1", _
                     Texto("SELECT CONCAT_WS('|', id_principal, sequencia, tipo_uc, tipo_bem, a2, id_uar, valor, valor_original, valor_uc, valor_ca, data_imobilizacao, conta_debito, conta_credito, lancto_individual) FROM cad_material_unitizado WHERE id_material_unitizado = " & strIds(0)))
        Assert.Equal(strIds(0) & "|2|100.00", Texto("SELECT CONCAT_WS('|', id_principal, sequencia, valor) FROM cad_material_unitizado WHERE id_material_unitizado = " & strIds(1)))
        Assert.Equal("1|300.00|2026-12-31|NF-77", Texto("SELECT CONCAT_WS('|', COUNT(*), MAX(valor), MAX(data), MAX(num_doc)) FROM lan_custo WHERE cod_tipo_custo = 12 AND sub_ordem = '0033'"))
        Assert.Equal("1232.2.01.01.001 D 300.00|1232.1.01.01.001 C 300.00", _
                     Texto("SELECT GROUP_CONCAT(CONCAT_WS(' ', i.cod_conta_contab, i.tipo, i.valor) ORDER BY i.tipo DESC SEPARATOR '|') FROM lan_custo_item i JOIN lan_custo c ON c.id_lan_custo = i.id_lan_custo WHERE c.cod_tipo_custo = 12 AND c.sub_ordem = '0033'"))

        Dim strCusto As String = "SELECT CONCAT_WS('|', COUNT(DISTINCT c.id_lan_custo), MAX(c.valor), MAX(i.valor)) FROM lan_custo c JOIN lan_custo_item i ON i.id_lan_custo = c.id_lan_custo WHERE c.cod_tipo_custo = 12 AND c.sub_ordem = '0033'"
        f.btPesquisar.PerformClick()
        EscolherCadPesquisa(0, strIds(0))
        Assert.Equal(strIds(0), f.txtIdPrincipal.Text)
        Resposta = DialogResult.No
        f.btSalvar.PerformClick()
        Resposta = DialogResult.Yes
        Assert.Equal(strIds(0) & "," & strIds(0), Texto("SELECT GROUP_CONCAT(id_principal ORDER BY sequencia) FROM cad_material_unitizado WHERE sub_ordem = '0033'"))
        Assert.Equal("1|300.00|300.00", Texto(strCusto))
        f.btPesquisar.PerformClick()
        EscolherCadPesquisa(0, strIds(1))
        f.btExcluir.PerformClick()
        Assert.Equal("1|200.00|200.00", Texto(strCusto))
        f.btPesquisar.PerformClick()
        EscolherCadPesquisa(0, strIds(0))
        f.btExcluir.PerformClick()
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM cad_material_unitizado WHERE sub_ordem = '0033'")))
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM lan_custo WHERE cod_tipo_custo = 12 AND sub_ordem = '0033'")))
        f.Close()
    End Sub

    ''' <summary>
    ''' Depois de Novo: a quantidade vazia e o documento faltando são avisados e nada é gravado; número
    ''' patrimonial que já existe no imob pede confirmação (Não deixa sem gravar, Sim grava).
    ''' </summary>
    <Fact> Public Sub Unitizacao_FaltaDocumentoOuPatrimonioNoImob_SoGravaConfirmado()
        Entrar()
        NovaObra("0035")
        Dim f = Global.vida.My.MyProject.Forms.frmUnitizacaoIndividual
        f.Show()
        f.btNovo.PerformClick()
        f.btSalvar.PerformClick()
        Assert.True(Mensagens.Any(Function(m) m.Contains("Quantidade deve ser informada")))
        Assert.True(f.Visible)
        PreencherUnitizacao(f, "0035")
        f.txtDocto.Text = ""
        f.btSalvar.PerformClick()
        Assert.True(Mensagens.Any(Function(m) m.Contains("Documento deve ser informado")))
        f.txtDocto.Text = "NF-78"
        f.txtQtdade.Text = "abc"
        f.cbxForma_cadast.SelectedIndex = -1
        f.btSalvar.PerformClick()
        Assert.True(Mensagens.Any(Function(m) m.Contains("Quantidade deve ser informada") AndAlso m.Contains("Forma de cadastro deve ser informada")))
        f.txtQtdade.Text = "1,00"
        f.cbxForma_cadast.SelectedIndex = 0
        f.txtNum_patrimonial.Text = "PAT-000101"
        Resposta = DialogResult.No
        f.btSalvar.PerformClick()
        Assert.True(Mensagens.Any(Function(m) m.StartsWith("O numero patrimonial informado existe no imob.")))
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM cad_material_unitizado WHERE sub_ordem = '0035'")))
        Resposta = DialogResult.Yes
        f.btSalvar.PerformClick()
        Assert.Equal("PAT-000101|NF-78|0.00", Texto("SELECT CONCAT_WS('|', num_patrimonial, docto, vlr_part_doa_1) FROM cad_material_unitizado WHERE sub_ordem = '0035'"))
        f.Close()
    End Sub

    ' ------------------------------------------------------------------ Baixa Individual

    ''' <summary>Preenche a baixa: bem do imob pela frmLocalizarImob, ordem 10001/0001 pela pesquisa, UC e bem digitados.</summary>
    Private Shared Function AbrirBaixa(ByVal pPatrimonio As String) As frmBaixaIndividual
        Dim f = Global.vida.My.MyProject.Forms.frmBaixaIndividual
        f.Show()
        f.btNumeroPatrimonial.PerformClick()
        Dim l = Global.vida.My.MyProject.Forms.frmLocalizarImob
        l.lvImob.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = pPatrimonio).Selected = True
        l.btSelecionar.PerformClick()
        f.btPesOrdem.PerformClick()
        EscolherPesquisaSimples(0, "1")
        f.txtCod_tipo_uc.Text = "295"
        SairDoCampo(f.txtCod_tipo_uc)
        f.txtCod_tipo_bem.Text = "1"
        SairDoCampo(f.txtCod_tipo_bem)
        f.txtQtdade.Text = "2,00"
        Return f
    End Function

    ''' <summary>Atualizar UAR copia as UARs do banco do imob e a sessão segue utilizável.</summary>
    <Fact> Public Sub Unitizacao_AtualizarUAR_CopiaDoImob()
        Entrar()
        Dim f = Global.vida.My.MyProject.Forms.frmUnitizacaoIndividual
        f.Show()
        f.btAtualizarUAR.PerformClick()
        Assert.Empty(Mensagens)
        Assert.Equal("5|MEDIÇÃO INDIRETA", Texto("SELECT CONCAT_WS('|', COUNT(*), MAX(IF(id_uar = 2, descricao, NULL))) FROM vida.cad_uar"))
        ' Cópia que falha (banco do imob sem a tabela) não apaga o catálogo.
        Sql("UPDATE config SET valor = 'sem_imob' WHERE chave = 'integracao.bd.imob'")
        f.btAtualizarUAR.PerformClick()
        Assert.Contains(Mensagens, Function(m) m.StartsWith("Erro ao executar a expressão SQL"))
        Assert.Equal(5L, CLng(Valor("SELECT COUNT(*) FROM vida.cad_uar")))
        f.Close()
    End Sub

    ''' <summary>
    ''' A baixa do bem escolhido no imob é gravada, achada na pesquisa, salva de novo (guarda o
    ''' registro do imob que tinha) e excluída.
    ''' </summary>
    <Fact> Public Sub Baixa_BemDoImob_GravaAchaEExclui()
        Entrar()
        Dim f = AbrirBaixa("PAT-000102")
        f.txtQtdade.Text = "abc"
        f.btSalvar.PerformClick()
        Assert.Contains(Mensagens, Function(m) m.Contains("Quantidade deve ser informada"))
        f.txtQtdade.Text = "2,00"
        f.btSalvar.PerformClick()
        Assert.Equal("REG-2019-0002|10001|0001|1232.1.01|2.0000|295|MEDIDOR|1|MEDIDOR ELETRÔNICO|1|12|2026", _
                     Texto("SELECT CONCAT_WS('|', registro_imob, cod_ordem, sub_ordem, conta, qtdade, tipo_uc, descricao_uc, tipo_bem, descricao_bem, individual, mes, ano) FROM baixas_odd WHERE num_patrimonial = 'PAT-000102'"))
        Dim strId As String = Texto("SELECT id FROM baixas_odd WHERE num_patrimonial = 'PAT-000102'")
        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, strId)
        Assert.Equal(Formatar(strId, "######", True), f.txtIdBaixa.Text)
        Assert.Equal("PAT-000102", f.txtNumeroPatrimonial.Text)
        f.txtQtdade.Text = "3,00"
        f.btSalvar.PerformClick()
        Assert.Equal("1|REG-2019-0002|3.0000", Texto("SELECT CONCAT_WS('|', COUNT(*), MAX(registro_imob), MAX(qtdade)) FROM baixas_odd WHERE num_patrimonial = 'PAT-000102'"))
        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, strId)
        f.btExcluir.PerformClick()
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM baixas_odd WHERE num_patrimonial = 'PAT-000102'")))
        f.Close()
    End Sub

    ''' <summary>Com o imob configurado o número patrimonial é obrigatório.</summary>
    <Fact> Public Sub Baixa_SemPatrimonio_Recusa()
        Entrar()
        Dim f = AbrirBaixa("PAT-000201")
        f.txtNumeroPatrimonial.Text = ""
        f.btSalvar.PerformClick()
        Assert.True(Mensagens.Any(Function(m) m.Contains("O Número Patrimonial deve ser informado")))
        f.Close()
    End Sub
End Class
