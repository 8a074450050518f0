' Lançamentos: materiais aplicados/retirados e devolução, encerramentos mensais ODI e
' ODA, rateio da administração central e JOA, no mês contábil 12/2026.
Public Class Lancamentos2Tests

    ''' <summary>
    ''' Material 10001 na ordem: 10 aplicados a 45,00 e 3 retirados; e uma linha de cada sem material
    ''' (como a Unitização e a Baixa Individual gravam), que não entra na lista.
    ''' </summary>
    Private Function AbrirMateriais(ByVal pIdOrdem As Integer, ByVal pSubOrdem As String) As frmMaterial
        ' The order code is '1000' followed by the id: 1 gives '10001' and 2 gives '10002'. This
        ' row applies 10 units of material 10001 totalling 450, that is 45,00 each.
        Sql("INSERT INTO cad_material_unitizado (id_ordem, cod_ordem, sub_ordem, id_material, unidade, qtdade, valor) VALUES (" & pIdOrdem & ", '1000" & pIdOrdem & "', '" & pSubOrdem & "', 10001, 'PC', 10, 450)")
        ' Three units of 10001 are withdrawn, plus one withdrawal with NULL material that the list
        ' leaves out. The balance of 10001 is 10 − 3 = 7.
        Sql("INSERT INTO baixas_odd (cod_ordem, sub_ordem, id_material, qtdade) VALUES ('1000" & pIdOrdem & "', '" & pSubOrdem & "', 10001, 3), ('1000" & pIdOrdem & "', '" & pSubOrdem & "', NULL, 1)")
        ' An applied row without material, the other line the list must ignore.
        Sql("INSERT INTO cad_material_unitizado (id_ordem, cod_ordem, sub_ordem, unidade, qtdade, valor) VALUES (" & pIdOrdem & ", '1000" & pIdOrdem & "', '" & pSubOrdem & "', 'PC', 1, 300)")
        Dim f = Global.vida.My.MyProject.Forms.frmMaterial
        f.Show()
        ' Loading the order fills lvMaterial with the applied and withdrawn lines of 10001. The
        ' first line is selected so Devolver opens frmMaterialDev for it.
        f.BuscaDadosOrdem("1000" & pIdOrdem, pSubOrdem)
        f.lvMaterial.Items(0).Selected = True
        f.btDevolver.PerformClick()
        Return f
    End Function

    Private Function Devolucao() As frmMaterialDev
        ' Single fails if no devolution form is open, or if one from an earlier step was left
        ' open. Each test must therefore end it with OK or Close.
        Return Application.OpenForms.OfType(Of frmMaterialDev)().Single()
    End Function

    ''' <summary>Devolver 4 do saldo 7 acrescenta a linha "Devolvido" e o saldo fica 3.</summary>
    <Fact> Public Sub Material_DevolucaoValida_AcrescentaDevolvidoERefazSaldo()
        Entrar()
        Dim f = AbrirMateriais(1, "0001")
        Dim dev = Devolucao()
        ' The dialog shows the description of the selected material.
        Assert.Equal("MEDIDOR ELETRÔNICO MONOFÁSICO", dev.txtParametro.Text)
        dev.txtQuantidade.Text = "4,00"
        ' Four out of the balance of 7 is accepted, so OK closes and disposes the dialog.
        dev.btOk.PerformClick()
        Assert.True(dev.IsDisposed)
        Dim linha = f.lvMaterial.Items(f.lvMaterial.Items.Count - 1)
        ' The new last row holds 4 units at 45,00, giving 180,00, flagged Devolvido. All columns
        ' are compared as display text.
        Assert.Equal({"10001", "PC", "4,00", "45,00", "180,00", "Devolvido"}, linha.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
        ' The balance is recomputed as 10 applied − 3 withdrawn − 4 returned = 3,00, read from
        ' column 2 of the first balance row.
        Assert.Equal("3,00", f.lvSaldo.Items(0).SubItems(2).Text)
        f.Close()
    End Sub

    ''' <summary>
    ''' A return above the balance is refused.
    ''' </summary>
    <Fact> Public Sub Material_DevolucaoAcimaDoSaldo_Recusa()
        Entrar()
        ' Order id 2 gets its own codes, '10002'.
        Dim f = AbrirMateriais(2, "0001")
        Dim dev = Devolucao()
        dev.txtQuantidade.Text = "8,00"
        ' Eight exceeds the balance of 7, so OK is refused with the message below.
        dev.btOk.PerformClick()
        Assert.Contains("Quantidade devolvida é maior que a quantidade aplicada. Verifique!", Mensagens)
        ' The refused dialog stays open, and lvMaterial keeps only its two original lines.
        Assert.False(dev.IsDisposed)
        Assert.Equal(2, f.lvMaterial.Items.Count)
        ' Closing without OK leaves the balance at 7,00.
        dev.Close()
        Assert.Equal("7,00", f.lvSaldo.Items(0).SubItems(2).Text)
        f.Close()
    End Sub

    Private Function Acoes(ByVal f As frmEncerramentoMensalODI) As List(Of String)
        ' The grid is found by name inside gbxAcoes. The first cell of each row is one logged
        ' action, kept in order so Last is the final status.
        Dim dtg As DataGridView = f.gbxAcoes.Controls("dtgAcao")
        Return dtg.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
    End Function

    ''' <summary>Obra com ACOC no mês e saldo 800 recebe a unitização (tipo 12) e suas partidas.</summary>
    <Fact> Public Sub EncerramentoODI_ObraComAcoc_LancaUnitizacao()
        Entrar()
        ' Every material with an empty tipo_uc gets 295, so the unclassified-material check does
        ' not stop this run, unlike the next test.
        Sql("UPDATE material SET tipo_uc = '295' WHERE COALESCE(tipo_uc, '') = ''")
        ' An acoc_dt_emissao inside December 2026 makes the order eligible this month.
        Sql("INSERT INTO cad_ordem (id_ordem, id_tipo_ordem, cod_tipo_ordem, cod_ordem, sub_ordem, descricao, modelo_ordem, cod_conta, acoc_dt_emissao) VALUES (11, 1, '10001', '10001', '0011', 'OBRA ONZE', 'ODI', '1232.1.01', '2026-12-20')")
        ' Costs of 1000 (type 1) and 200 (type 2) are posted. The unitization expected below is
        ' 800, that is 1000 − 200.
        Sql("INSERT INTO lan_custo (id_ordem, cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, modelo_ordem) VALUES (11, '10001', '0011', '1232.1.01', 1, '2026-12-01', 1000, 'ODI'), (11, '10001', '0011', '1232.1.01', 2, '2026-12-02', 200, 'ODI')")
        Dim f = Global.vida.My.MyProject.Forms.frmEncerramentoMensalODI
        f.Show()
        f.btEncerrar.PerformClick()
        ' The type 12 entry is dated the month's last day, 2026-12-31.
        Dim id = Valor("SELECT id_lan_custo FROM lan_custo WHERE cod_tipo_custo = 12 AND sub_ordem = '0011' AND valor = 800 AND data = '2026-12-31'")
        Assert.NotNull(id)
        ' Two items of 800 each belong to that entry.
        Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM lan_custo_item WHERE valor = 800 AND id_lan_custo = " & id)))
        Assert.Contains("Unitizada a obra: Ordem: 10001 SubOrdem: 0011;", Acoes(f))
        ' The final action marks a run without errors.
        Assert.Equal("Fim do processamento;", Acoes(f).Last)
        f.btFechar.PerformClick()
        ' Fechar disposes the default instance, so the next access through My.Forms creates a
        ' fresh form.
        Assert.True(f.IsDisposed)
    End Sub

    ''' <summary>Material sem tipo de UC impede o encerramento; Classificar o leva ao frmCadMaterial e, salvo, sai da lista.</summary>
    <Fact> Public Sub EncerramentoODI_MaterialNaoClassificado_ImpedeEClassificaPeloCadastro()
        Entrar()
        ' Material 30030 has uc 0 and no tipo_uc, so it counts as unclassified.
        Sql("INSERT INTO material (id_auxiliar, id, uc, descricao, unidade) VALUES (50, 30030, 0, 'ARRUELA', 'PC')")
        ' The lan_custo count is taken before the run and compared as returned by Valor, proving
        ' the blocked run wrote no cost.
        Dim antes = Valor("SELECT COUNT(*) FROM lan_custo")
        Dim f = Global.vida.My.MyProject.Forms.frmEncerramentoMensalODI
        f.Show()
        f.btEncerrar.PerformClick()
        Assert.Contains("Existem materiais para serem classificados;", Acoes(f))
        ' The final action reports errors.
        Assert.Equal("Fim do processamento com erros;", Acoes(f).Last)
        Assert.Equal(antes, Valor("SELECT COUNT(*) FROM lan_custo"))

        Dim dtg As DataGridView = f.GroupBox1.Controls("dtgProdutos")
        ' This picks the grid row of material 30030, which is made both the current cell and
        ' selected before Classificar.
        Dim linha = dtg.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("id_material").Value) = "30030")
        dtg.CurrentCell = linha.Cells("id_material")
        linha.Selected = True
        f.btClassificar.PerformClick()
        Dim cad = Global.vida.My.MyProject.Forms.frmCadMaterial
        ' Classificar opens frmCadMaterial already loaded with that material.
        Assert.Equal("30030", cad.txtId_material.Text)
        cad.txtCod_tipo_uc.Text = "295"
        cad.btSalvar.PerformClick()
        ' Saving stores 295 on the material row with id_auxiliar 50 inserted above.
        Assert.Equal("295", Valor("SELECT tipo_uc FROM material WHERE id_auxiliar = 50"))
        ' The save also refreshes the encerramento grid, which no longer lists 30030.
        Assert.DoesNotContain(dtg.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("id_material").Value) = "30030")
        f.Close()
    End Sub

    ''' <summary>Encerra o mês ODA pela tela e a fecha; devolve as ações listadas.</summary>
    Private Function EncerrarODA() As List(Of String)
        Dim f = Global.vida.My.MyProject.Forms.frmEncerramentoMensalODA
        f.Show()
        f.btEncerrar.PerformClick()
        ' The actions are read before Fechar, because the form is disposed after it.
        Dim acoes = f.lvAcao.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToList()
        f.btFechar.PerformClick()
        Assert.True(f.IsDisposed)
        Return acoes
    End Function

    ''' <summary>
    ''' Ordem ODA com ACOC no mês e créditos maiores que débitos recebe lucro (tipo 11) e suas
    ''' partidas; uma nova execução apaga o lançamento automático do mês antes de apurar, e o saldo
    ''' devedor vira perda (tipo 12).
    ''' </summary>
    <Fact> Public Sub EncerramentoODA_LucroENovaExecucaoComPerda()
        Entrar("norte", "ODA")
        ' A debit of 1000 (type 1) and a credit of 1500 (type 3) are posted. Credits exceed debits
        ' by 500, the profit expected below.
        Sql("INSERT INTO lan_custo (cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, modelo_ordem) VALUES ('30001', '0001', '1119.2.01', 1, '2026-12-01', 1000, 'ODA'), ('30001', '0001', '1119.2.01', 3, '2026-12-02', 1500, 'ODA')")
        ' This is the contabilização for type 11 on order type 4; its item rows supply the debit
        ' and credit accounts.
        Sql("INSERT INTO cad_custo_contab (id, id_tipo_ordem, cod_tipo_ordem, cod_conta, cod_tipo_custo, modelo_ordem) VALUES (20, 4, '30001', '1119.2.01', 11, 'ODA')")
        Sql("INSERT INTO cad_custo_contab_item (id_custo_contab, conta, tipo) VALUES (20, '1119.2.01.01.001', 'D'), (20, '6105.1.01.01.001', 'C')")
        Assert.Contains("Lançado valor de lucro na obra: Ordem: 30001 SubOrdem: 0001;", EncerrarODA())
        Dim id = Valor("SELECT id_lan_custo FROM lan_custo WHERE cod_tipo_custo = 11 AND sub_ordem = '0001' AND valor = 500 AND data = '2026-12-31' AND id_tipo_ordem = 4")
        Assert.NotNull(id)
        ' ORDER BY tipo DESC lists D before C, and both items carry the 500.
        Assert.Equal("1119.2.01.01.001 D 500.00|6105.1.01.01.001 C 500.00", Valor("SELECT GROUP_CONCAT(cod_conta_contab, ' ', tipo, ' ', valor ORDER BY tipo DESC SEPARATOR '|') FROM lan_custo_item WHERE id_lan_custo = " & id))

        ' Another 2000 of debit makes debits 3000 against 1500 of credit. The rerun removes the
        ' type 11 entry and leaves a single type 12 entry of 1500.
        Sql("INSERT INTO lan_custo (cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, modelo_ordem) VALUES ('30001', '0001', '1119.2.01', 1, '2026-12-03', 2000, 'ODA')")
        EncerrarODA()
        Assert.Equal("12 1500.00", Valor("SELECT GROUP_CONCAT(cod_tipo_custo, ' ', valor) FROM lan_custo WHERE cod_ordem = '30001' AND sub_ordem = '0001' AND cod_tipo_custo IN (11, 12)"))

        ' Another 1500 of credit balances 3000 against 3000. The rerun removes the loss and posts
        ' nothing, so only types 1 and 3 remain.
        Sql("INSERT INTO lan_custo (cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, modelo_ordem) VALUES ('30001', '0001', '1119.2.01', 3, '2026-12-04', 1500, 'ODA')")
        EncerrarODA()
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM lan_custo WHERE cod_ordem = '30001' AND cod_tipo_custo NOT IN (1, 3)")))
    End Sub

    ''' <summary>Base de 800 (mão de obra da ordem classificada), despesas 1.000 e unidades 200: rateio de 80 repartido 60/40.</summary>
    <Fact> Public Sub Rateio_VisualizarEProcessar_LancaParteDaOrdem()
        Entrar()
        Dim f = Global.vida.My.MyProject.Forms.frmLanRateio
        f.Show()
        ' The month is 12/2026, with 1.000,00 of expenses and 200,00 units, typed in Brazilian
        ' number format.
        f.txtMesAno.Text = "12/2026"
        f.txtDespesas.Text = "1.000,00"
        f.txtUnidades.Text = "200,00"
        f.tabControle.SelectedTab = f.tabDespesas
        ' Focusing the next field lets the leave handling of the previous value field run and
        ' update the percent labels: 600 of 1.000 gives 60,00%.
        f.txtValor00.Focus()
        f.txtValor00.Text = "600"
        f.txtValor01.Focus()
        f.txtValor01.Text = "400"
        f.txtValor02.Focus()
        Assert.Equal("60,00%", f.per00.Text)
        f.tabControle.SelectedTab = f.TabProcess
        ' Visualizar lists the single eligible order and a rateio value of 80,00, repeated in
        ' column 6 of its row.
        f.btnVisualizar.PerformClick()
        Assert.Equal(1, f.lvOrdens.Items.Count)
        Assert.Equal("80,00", f.txtValorRateio.Text)
        Assert.Equal("80,00", f.lvOrdens.Items(0).SubItems(6).Text)
        f.btnProcessar.PerformClick()
        Assert.Contains("Processamento concluído.", Mensagens)
        ' Processar posts an entry of 80 for order 1: type 6, num_doc RATEIO, dated the first day
        ' of the month.
        Dim id = Valor("SELECT id_lan_custo FROM lan_custo WHERE num_doc = 'RATEIO' AND id_ordem = 1 AND cod_tipo_custo = 6 AND valor = 80 AND data = '2026-12-01'")
        Assert.NotNull(id)
        ' The accounting lines are a debit of 80 to the order account and credits split 60/40 as
        ' 48 and 32.
        Assert.Equal("1232.1.01 D 80.00|615.04.9.1.01.00.001 C 48.00|615.04.9.1.02.00.001 C 32.00", Valor("SELECT GROUP_CONCAT(conta, ' ', tipo, ' ', valor ORDER BY tipo DESC, conta SEPARATOR '|') FROM lan_contabil WHERE id_custo = " & id))
        f.Close()
    End Sub

    Private Sub ProcessarJoa()
        Dim f = Global.vida.My.MyProject.Forms.frmProJoa
        f.Show()
        ' A rate of 6,00 is typed; the JOA test derives the monthly factor from it as an annual
        ' rate.
        f.txtValor.Text = "6,00"
        f.btProcessar.PerformClick()
        Assert.Contains("Operação realizada com sucesso!", Mensagens)
        f.Close()
    End Sub

    ''' <summary>
    ''' Ordem 9 (tipo de ordem 1) com 2.300 de débitos em dois custos recebe um JOA (tipo 8) de
    ''' 2.300 × (1,06^(1/12) − 1), com as partidas da contabilização do tipo 8.
    ''' </summary>
    <Fact> Public Sub Joa_Processar_LancaJurosDaOrdemComPartidas()
        Entrar()
        Sql("INSERT INTO cad_ordem (id_ordem, id_tipo_ordem, cod_tipo_ordem, cod_ordem, sub_ordem, descricao, modelo_ordem, cod_conta, perc_financiado) VALUES (9, 1, '10001', '10001', '0009', 'OBRA NOVE', 'ODI', '1232.1.01', 0)")
        ' Debits of 1500 (type 1) and 800 (type 3) add up to 2300, the base for the JOA.
        Sql("INSERT INTO lan_custo (id_ordem, cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, modelo_ordem) VALUES (9, '10001', '0009', '1232.1.01', 1, '2026-12-05', 1500, 'ODI'), (9, '10001', '0009', '1232.1.01', 3, '2026-12-10', 800, 'ODI')")
        ' This is the contabilização for type 8 on order type 1; its items give the accounting
        ' lines checked at the end.
        Sql("INSERT INTO cad_custo_contab (id, id_tipo_ordem, cod_tipo_ordem, cod_conta, cod_tipo_custo, modelo_ordem) VALUES (10, 1, '10001', '1232.1.01', 8, 'ODI')")
        Sql("INSERT INTO cad_custo_contab_item (id_custo_contab, conta, tipo) VALUES (10, '1232.1.01.01.003', 'D'), (10, '', 'C')")
        ProcessarJoa()
        ' The monthly rate equals 6% a year by compounding: 2300 × (1.06^(1/12) − 1) ≈ 2300 ×
        ' 0.0048676 ≈ 11.1955, rounded to 11.20.
        Dim juros = Math.Round(2300 * (1.06 ^ (1 / 12) - 1), 2)
        ' There must be exactly one JOA entry for order 9, with num_doc in month/year form and
        ' dated the month's last day.
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM lan_custo WHERE cod_tipo_custo = 8 AND id_ordem = 9 AND num_doc = '12/2026' AND data = '2026-12-31'")))
        Dim id = Valor("SELECT id_lan_custo FROM lan_custo WHERE cod_tipo_custo = 8 AND id_ordem = 9")
        Assert.Equal(CDec(juros), CDec(Valor("SELECT valor FROM lan_custo WHERE id_lan_custo = " & id)))
        ' The debit goes to 1232.1.01.01.003 from the type 8 D item and the credit to 2402.7.02,
        ' with D listed first.
        Assert.Equal("1232.1.01.01.003 D|2402.7.02 C", Valor("SELECT GROUP_CONCAT(conta, ' ', tipo ORDER BY tipo DESC SEPARATOR '|') FROM lan_contabil WHERE id_custo = " & id))
    End Sub

    ''' <summary>No JOA de 01/2027 entram os custos até o fim do mês, também os de meses maiores do ano anterior.</summary>
    <Fact> Public Sub Joa_MesContabilJaneiro_SomaCustosDoAnoAnterior()
        Entrar()
        ' The accounting month is moved to 01/2027 through config before processing.
        setConfig("MES_CONTABIL", "String", "01")
        setConfig("ANO_CONTABIL", "String", "2027")
        ProcessarJoa()
        ' Order 1 still gets a January JOA, dated 2027-01-31 with num_doc 01/2027, so its 2026
        ' costs must count in the base.
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM lan_custo WHERE cod_tipo_custo = 8 AND id_ordem = 1 AND num_doc = '01/2027' AND data = '2027-01-31'")))
    End Sub
End Class
