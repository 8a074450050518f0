''' <summary>
''' Classificação, Tipos de Ordens, Materiais, Contabilização e Conta
''' Contábil: Novo, Salvar (inclusão e alteração), campo obrigatório, Pesquisar, Excluir e as
''' consultas de cada tela, pelos botões, como o usuário faz.
''' </summary>
Public Class Cadastros2Tests

    ''' <summary>
    ''' Substring match over all collected message texts, since the messages may carry text around
    ''' the expected phrase.
    ''' </summary>
    Private Shared Function Contem(ByVal pTexto As String) As Boolean
        Return Mensagens.Any(Function(m) m.Contains(pTexto))
    End Function

    ''' <summary>Ordem escolhida, conta marcada e salva; a ODI nova traz os custos da ODC; pesquisa, desmarca e exclui.</summary>
    <Fact> Public Sub Classificacao_SalvaPesquisaAlteraExclui()
        Entrar()
        ' An ODC cost of 350 for order 10002; saving the classification must bring it into the ODI
        ' model.
        Sql("INSERT INTO lan_custo (cod_ordem, sub_ordem, cod_tipo_custo, data, valor, num_doc, compl_hp, modelo_ordem) " & _
            "VALUES ('10002', '0001', 4, '2026-06-10', 350.00, 'NF-9', 'PROJETO', 'ODC')")
        Dim f As New frmCadClassificacao
        f.Show()
        ' Saving with no order chosen is refused.
        f.btSalvar.PerformClick()
        Assert.True(Contem("Selecione uma ordem"))

        f.btPesOrdem.PerformClick()
        ' Picks the row whose column 1 (order code) is 10002 in the latest frmPesquisaSimples and
        ' clicks Selecionar.
        EscolherPesquisaSimples(1, "10002")
        Assert.Equal("MELHORIA DA REDE RURAL", f.txtDescr_ordem.Text)
        Assert.Equal({"1232.1.01"}, f.lvContas.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        f.lvContas.Items(0).Checked = True
        f.btSalvar.PerformClick()
        Dim id As Object = Valor("SELECT id_classificacao FROM cad_classificacao WHERE cod_ordem = '10002' AND modelo_ordem = 'ODI'")
        Assert.NotNull(id)
        Assert.Equal("1232.1.01", Valor("SELECT cod_conta FROM cad_classificacao_item WHERE id_classificacao = " & id))
        ' The ODC cost of 350 now exists under the ODI model for the same order.
        Assert.Equal(350D, CDec(Valor("SELECT SUM(valor) FROM lan_custo WHERE cod_ordem = '10002' AND modelo_ordem = 'ODI'")))

        f.btPesquisar.PerformClick()
        ' The classification search lists the id in column 0.
        EscolherPesquisaSimples(0, id.ToString)
        Assert.Equal("10002", f.txtCod_tipo_ordem.Text)
        Assert.True(f.lvContas.Items(0).Checked)
        f.lvContas.Items(0).Checked = False
        ' Unchecking the only account and saving removes all its items; the header remains and is
        ' found again below.
        f.btSalvar.PerformClick()
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM cad_classificacao_item WHERE id_classificacao = " & id)))
        f.Close()

        ' A new form instance shows that the saved header reloads from the database and not from
        ' the earlier form's state.
        f = New frmCadClassificacao
        f.Show()
        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, id.ToString)
        Assert.Equal("MELHORIA DA REDE RURAL", f.txtDescr_ordem.Text)
        f.btExcluir.PerformClick()
        Assert.Null(Valor("SELECT id_classificacao FROM cad_classificacao WHERE id_classificacao = " & id))
        ' No exception escaped a form event during the whole flow.
        Assert.Empty(Erros)
        f.Close()
    End Sub

    ''' <summary>Tipo de ordem incluído com a conta escolhida, achado, alterado e excluído.</summary>
    <Fact> Public Sub TipoOrdem_SalvaPesquisaAlteraExclui()
        Entrar()
        Dim f As frmCadTipoOrdem = Global.vida.My.MyProject.Forms.frmCadTipoOrdem
        f.Show()
        ' Novo clears the form; saving without a code is refused.
        f.btNovo.PerformClick()
        f.btSalvar.PerformClick()
        Assert.True(Contem("Código do tipo de ordem deve ser informado"))

        f.txtCod_tipo_ordem.Text = "10003"
        f.txtDescricao.Text = "REFORMA DE REDE"
        f.btPesConta.PerformClick()
        ' Double-clicks the 1232.1.01 row in the frmCadPesquisa default instance, which fills the
        ' account and its description.
        EscolherCadPesquisa(0, "1232.1.01")
        Assert.Equal("IMOBILIZADO EM CURSO - DISTRIBUIÇÃO", f.txtDescr_conta.Text)
        f.btSalvar.PerformClick()
        ' The new row is looked up by code, account and model, and its id drives the searches
        ' below.
        Dim id As Object = Valor("SELECT id_tipo_ordem FROM cad_tipo_ordem WHERE cod_tipo_ordem = '10003' AND cod_conta = '1232.1.01' AND modelo_ordem = 'ODI'")
        Assert.NotNull(id)

        f.btPesquisar.PerformClick()
        EscolherCadPesquisa(0, id.ToString)
        Assert.Equal("REFORMA DE REDE", f.txtDescricao.Text)
        f.txtDescricao.Text = "REFORMA DE REDE URBANA"
        f.btSalvar.PerformClick()
        Assert.Equal("REFORMA DE REDE URBANA", Valor("SELECT descricao FROM cad_tipo_ordem WHERE id_tipo_ordem = " & id))

        f.btPesquisar.PerformClick()
        EscolherCadPesquisa(0, id.ToString)
        f.btExcluir.PerformClick()
        Assert.Null(Valor("SELECT id_tipo_ordem FROM cad_tipo_ordem WHERE id_tipo_ordem = " & id))
        Assert.Empty(Erros)
        f.Close()
    End Sub

    ''' <summary>Código+conta+modelo repetido e conta fora de cad_conta (do modelo) são recusados.</summary>
    <Fact> Public Sub TipoOrdem_RecusaRepetidoEContaInvalida()
        Entrar()
        Dim f As frmCadTipoOrdem = Global.vida.My.MyProject.Forms.frmCadTipoOrdem
        f.Show()
        ' Code 10001 with account 1232.1.01 already exists in the seed, so the save is refused as
        ' a duplicate.
        f.txtCod_tipo_ordem.Text = "10001"
        f.txtDescricao.Text = "OUTRA"
        f.txtCod_conta.Text = "1232.1.01"
        f.btSalvar.PerformClick()
        Assert.True(Contem("Tipo de ordem já cadastrado"))

        ' With account 1232.3.01 the code+account pair is new, but the account is rejected. The
        ' count of 1 shows that neither save inserted a row.
        f.txtCod_conta.Text = "1232.3.01"
        f.btSalvar.PerformClick()
        Assert.True(Contem("Código da conta inválido"))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM cad_tipo_ordem WHERE cod_tipo_ordem = '10001'")))
        f.Close()
    End Sub

    ''' <summary>Material com tipo de UC, bem, atributo e UAR escolhidos nas consultas; achado, alterado e excluído.</summary>
    <Fact> Public Sub Material_SalvaPesquisaAlteraExclui()
        Entrar()
        Dim f As frmCadMaterial = Global.vida.My.MyProject.Forms.frmCadMaterial
        f.Show()
        ' Saving an empty form is refused for the missing identifier.
        f.btSalvar.PerformClick()
        Assert.True(Contem("Identificador deve ser informado"))

        f.txtId_material.Text = "30001"
        f.txtDescricao.Text = "POSTE DT 11 M"
        f.txtUnidade.Text = "PC"
        f.btPesTipoUC.PerformClick()
        EscolherCadPesquisa(0, "345")
        Assert.Equal("POSTE", f.txtDescri_uc.Text)
        f.txtCod_tipo_uc2.Text = "345"
        ' LostFocus on the second UC code looks up its description. A later unknown code (999)
        ' must leave that description empty while the first one keeps POSTE.
        SairDoCampo(f.txtCod_tipo_uc2)
        f.txtCod_tipo_uc2.Text = "999"
        SairDoCampo(f.txtCod_tipo_uc2)
        Assert.Equal("POSTE|", f.txtDescri_uc.Text & "|" & f.txtDescri_uc2.Text)
        ' The second UC code is cleared before saving.
        f.txtCod_tipo_uc2.Text = ""
        f.btPesTipoBem.PerformClick()
        ' Lookups differ in their key column: type of asset and A2 match column 1, while UC type
        ' and UAR match column 0.
        EscolherCadPesquisa(1, "1")
        Assert.Equal("POSTE DE CONCRETO", f.txtDescri_bem.Text)
        f.btPesA2.PerformClick()
        EscolherCadPesquisa(1, "2")
        Assert.Equal("11 METROS", f.txtDescri_a2.Text)
        f.btPesUAR.PerformClick()
        EscolherCadPesquisa(0, "1")
        Assert.Equal("REDE DE DISTRIBUIÇÃO", f.txtDescri_uar.Text)
        f.btSalvar.PerformClick()
        Dim aux As Object = Valor("SELECT id_auxiliar FROM material WHERE id = 30001")
        Assert.NotNull(aux)
        ' The stored fields are uc 1, tipo_uc 345, tipo_bem 01, a2 2, its description, and uar 01.
        ' CONCAT_WS compares them all at once.
        Assert.Equal("1|345|01|2|11 METROS|01", Valor("SELECT CONCAT_WS('|', uc, tipo_uc, tipo_bem, a2, a2_descricao, uar) FROM material WHERE id_auxiliar = " & aux))

        f.btPesquisar.PerformClick()
        ' The material search lists id_auxiliar in column 0; rows are looked up by it, not by the
        ' material id.
        EscolherPesquisaSimples(0, aux.ToString)
        Assert.Equal("30001", f.txtId_material.Text)
        Assert.Equal("11 METROS", f.txtDescri_a2.Text)
        f.txtDescricao.Text = "POSTE DT 11 M 300 DAN"
        f.btSalvar.PerformClick()
        Assert.Equal("POSTE DT 11 M 300 DAN", Valor("SELECT descricao FROM material WHERE id_auxiliar = " & aux))

        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, aux.ToString)
        f.btExcluir.PerformClick()
        Assert.Null(Valor("SELECT id FROM material WHERE id_auxiliar = " & aux))
        Assert.Empty(Erros)
        f.Close()
    End Sub

    ''' <summary>Código já cadastrado como UC é recusado; Enter no código traz o material desse código.</summary>
    <Fact> Public Sub Material_RecusaRepetido_EnterNoCodigoBusca()
        Entrar()
        Dim f As frmCadMaterial = Global.vida.My.MyProject.Forms.frmCadMaterial
        f.Show()
        ' 10001 is already registered in the seed, so this save is refused and the count stays 1.
        f.txtId_material.Text = "10001"
        f.txtDescricao.Text = "OUTRO MEDIDOR"
        f.txtUnidade.Text = "PC"
        f.txtCod_tipo_uc.Text = "295"
        f.txtCod_tipo_bem.Text = "01"
        f.txtId_uar.Text = "01"
        f.btSalvar.PerformClick()
        Assert.True(Contem("Material já cadastrado"))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM material WHERE id = 10001")))

        f.btNovo.PerformClick()
        ' Teclar invokes the protected OnKeyDown. Enter on the id field loads material 20005 of
        ' the type chosen in cbxTipo.
        f.cbxTipo.SelectedIndex = 1
        f.txtId_material.Text = "20005"
        Teclar(f.txtId_material, Keys.Enter)
        Assert.Equal("PARAFUSO M16 X 250", f.txtDescricao.Text)
        f.Close()
    End Sub

    ''' <summary>Tipo de ordem, tipo de custo e HP escolhidos, contas filtradas e marcadas D/C; achada, alterada e excluída.</summary>
    <Fact> Public Sub Contabilizacao_SalvaPesquisaAlteraExclui()
        Entrar()
        Dim f As frmCadContabilizacao = Global.vida.My.MyProject.Forms.frmCadContabilizacao
        f.Show()
        f.btSalvar.PerformClick()
        Assert.True(Contem("Codigo da ordem deve ser informada"))

        f.btPesOrdem.PerformClick()
        ' Picks order row id 2, which fills code 10002 and account 1232.1.01.
        EscolherPesquisaSimples(0, "2")
        Assert.Equal("10002", f.txtCod_ordem.Text)
        Assert.Equal("1232.1.01", f.txtConta.Text)
        ' Index 3 is "SERVIÇOS DE TERCEIROS", stored as cod_tipo_custo 4 (see the query below).
        f.cbxTipo_custo.SelectedIndex = 3
        f.btPesHP.PerformClick()
        EscolherPesquisaSimples(0, "1")
        Assert.Equal("PAGAMENTO A FORNECEDOR", f.txtDescr_hp.Text)
        f.txtFiltro.Text = "123210101001"
        ' LostFocus formats the undotted account 123210101001 as 1232.1.01.01.001.
        SairDoCampo(f.txtFiltro)
        Assert.Equal("1232.1.01.01.001", f.txtFiltro.Text)
        f.btFiltrar.PerformClick()
        ' cbxTipo decides where a checked filter row goes: index 0 puts it in the debit list and
        ' index 1 in the credit list.
        f.cbxTipo.SelectedIndex = 0
        f.lvFiltro.Items(0).Checked = True
        f.txtFiltro.Text = "2111"
        f.btFiltrar.PerformClick()
        f.cbxTipo.SelectedIndex = 1
        f.lvFiltro.Items(0).Checked = True
        f.btSalvar.PerformClick()
        Dim id As Object = Valor("SELECT id FROM cad_custo_contab WHERE id_tipo_ordem = 2 AND cod_tipo_custo = 4 AND id_hp = 1")
        Assert.NotNull(id)
        ' GROUP_CONCAT sorts by tipo descending, so D comes before C.
        Assert.Equal("1232.1.01.01.001 D,2111.1.01.01.001 C", Valor("SELECT GROUP_CONCAT(conta, ' ', tipo ORDER BY tipo DESC) FROM cad_custo_contab_item WHERE id_custo_contab = " & id))

        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, id.ToString)
        Assert.Equal("SERVIÇOS DE TERCEIROS", f.cbxTipo_custo.Text)
        Assert.Equal("PAGAMENTO A FORNECEDOR", f.txtDescr_hp.Text)
        f.lvCredito.Items(0).Selected = True
        ' Removing the only credit and saving leaves just the debit item.
        f.btExcluirCredito.PerformClick()
        f.btSalvar.PerformClick()
        Assert.Equal("1232.1.01.01.001 D", Valor("SELECT GROUP_CONCAT(conta, ' ', tipo) FROM cad_custo_contab_item WHERE id_custo_contab = " & id))

        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, id.ToString)
        f.btExcluir.PerformClick()
        Assert.Null(Valor("SELECT id FROM cad_custo_contab WHERE id = " & id))
        Assert.Empty(Erros)
        f.Close()
    End Sub

    ''' <summary>
    ''' A mesma ordem, tipo de custo e HP é recusada; sem integração contábil o filtro lê o plano
    ''' local; desmarcar uma conta não a põe na outra lista.
    ''' </summary>
    <Fact> Public Sub Contabilizacao_RecusaRepetido_FiltroLocal_Desmarcar()
        Entrar()
        Dim f As frmCadContabilizacao = Global.vida.My.MyProject.Forms.frmCadContabilizacao
        f.Show()
        f.btPesOrdem.PerformClick()
        ' Order id 1, cost-type index 0 and HP 3 repeat a seed contabilização, so the save is
        ' refused and the count stays 1.
        EscolherPesquisaSimples(0, "1")
        f.cbxTipo_custo.SelectedIndex = 0
        f.btPesHP.PerformClick()
        EscolherPesquisaSimples(0, "3")
        f.btSalvar.PerformClick()
        Assert.True(Contem("Essa contabilização já foi cadastrado no sistema!"))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM cad_custo_contab WHERE id_tipo_ordem = 1 AND cod_tipo_custo = 1")))

        ' With empresa.pre_operacional set to 1, Filtrar lists the local plan's accounts under the
        ' 1232.1.01.01 prefix.
        setConfig("empresa.pre_operacional", "String", "1")
        f.txtFiltro.Text = "1232.1.01.01"
        f.btFiltrar.PerformClick()
        Assert.Equal({"1232.1.01.01.001", "1232.1.01.01.002"}, f.lvFiltro.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        f.cbxTipo.SelectedIndex = 0
        f.lvFiltro.Items(0).Checked = True
        ' After the account is checked as a debit, unchecking it in credit mode leaves one debit
        ' and no credit.
        f.cbxTipo.SelectedIndex = 1
        f.lvFiltro.Items(0).Checked = False
        Assert.Equal(1, f.lvDebito.Items.Count)
        Assert.Equal(0, f.lvCredito.Items.Count)
        f.Close()
    End Sub

    ''' <summary>Conta do plano incluída (ativa), achada, alterada e excluída.</summary>
    <Fact> Public Sub ContaContabil_SalvaPesquisaAlteraExclui()
        Entrar()
        Dim f As frmCadContaContabil = Global.vida.My.MyProject.Forms.frmCadContaContabil
        f.Show()
        f.btSalvar.PerformClick()
        Assert.True(Contem("Código da conta deve ser informado"))

        f.txtCod_conta.Text = "1232.1.01.01.003"
        f.txtDescricao.Text = "IMOBILIZADO EM CURSO - SERVIÇOS"
        f.btSalvar.PerformClick()
        ' Ativa como as do plano, que o De/Para Contábil 2015 converte (status = 'ATIVA').
        Assert.Equal("ATIVA", Valor("SELECT status FROM ctb_plano_contas WHERE conta = '1232.1.01.01.003'"))

        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, "1232.1.01.01.003")
        Assert.Equal("IMOBILIZADO EM CURSO - SERVIÇOS", f.txtDescricao.Text)
        f.txtDescricao.Text = "IMOBILIZADO EM CURSO - TERCEIROS"
        f.btSalvar.PerformClick()
        ' The description column has an accented name, so it is quoted with backticks.
        Assert.Equal("IMOBILIZADO EM CURSO - TERCEIROS", Valor("SELECT `descrição` FROM ctb_plano_contas WHERE conta = '1232.1.01.01.003'"))

        f.btPesquisar.PerformClick()
        EscolherPesquisaSimples(0, "1232.1.01.01.003")
        ' Excluir removes the account from ctb_plano_contas.
        f.btExcluir.PerformClick()
        Assert.Null(Valor("SELECT conta FROM ctb_plano_contas WHERE conta = '1232.1.01.01.003'"))
        Assert.Empty(Erros)
        f.Close()
    End Sub
End Class
