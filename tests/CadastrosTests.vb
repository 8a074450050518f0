''' <summary>
''' Os cadastros simples do menu Cadastros. Cada tela pelos botões, como o usuário:
''' Salvar inclui, Pesquisar acha e preenche, Salvar altera, Novo limpa, Excluir apaga; e as regras.
''' </summary>
Public Class CadastrosTests

    ''' <summary>Clica em Pesquisar e escolhe o único registro com esse texto na descrição (frmPesquisaSimples ou frmCadPesquisa).</summary>
    Private Shared Sub Pesquisar(ByVal pBotao As ToolStripButton, ByVal pTexto As String)
        ' Clicking Pesquisar opens either a frmPesquisaSimples or the frmCadPesquisa default
        ' instance, depending on the form. The branch below handles whichever one appeared. If
        ' several simple searches are open, it takes the most recently opened one.
        pBotao.PerformClick()
        Dim ps As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples)().LastOrDefault()
        If ps IsNot Nothing Then
            ' Index 1 of the field combo is the field the filter text is matched against. Every
            ' caller passes description text, so both branches filter by description.
            ps.cbxCampo.SelectedIndex = 1
            ps.txtFiltro.Text = pTexto
            ps.btFiltrar.PerformClick()
            ' Requiring exactly one hit makes Selecionar load the record the test created, not
            ' another row whose text also matches.
            Assert.Equal(1, ps.lvResultado.Items.Count)
            ps.btSelecionar.PerformClick()
        Else
            ' No simple search is open, so Pesquisar must have shown frmCadPesquisa. Its
            ' visibility is asserted before the filter is typed.
            Dim cp As frmCadPesquisa = Global.vida.My.MyProject.Forms.frmCadPesquisa
            Assert.True(cp.Visible)
            ' The description filter is found by control name inside tlpDetalhe. If that control
            ' is renamed, the lookup returns Nothing and the test fails.
            cp.tlpDetalhe.Controls("descricao").Text = pTexto
            cp.btPesquisar.PerformClick()
            Assert.Equal(1, cp.lvResultado.Items.Count)
            EscolherCadPesquisa()
        End If
    End Sub

    ''' <summary>
    ''' Inclui (pPreencher completa os outros campos), acha, altera, limpa com Novo, acha de novo e
    ''' exclui; confere as linhas da tabela a cada passo.
    ''' </summary>
    Private Shared Sub UsarCadastro(ByVal f As Form, ByVal btNovo As ToolStripButton, ByVal btSalvar As ToolStripButton, _
                                    ByVal btPesquisar As ToolStripButton, ByVal btExcluir As ToolStripButton, _
                                    ByVal txtId As TextBox, ByVal txtDescricao As TextBox, ByVal pTabela As String, _
                                    Optional ByVal pPreencher As Action = Nothing)
        ' The key column comes from the id text box name. Mid is 1-based, so 'txtId_hp' keeps
        ' 'Id_hp', which is lowercased to 'id_hp'. The result must match the table's key column.
        Dim strChave As String = Mid(txtId.Name, 4).ToLower
        f.Show()
        txtDescricao.Text = "TESTE NOVO"
        ' Extra mandatory fields are filled after the description so that forms needing them, such
        ' as sigla or CNPJ, can save.
        If pPreencher IsNot Nothing Then pPreencher()
        btSalvar.PerformClick()
        ' The insert is found by description together with id_usuario 999 and a non-null
        ' data_hora_usuario. Save must therefore stamp the user fields as well as the data.
        Dim id As Object = Valor("SELECT " & strChave & " FROM " & pTabela & " WHERE descricao = 'TESTE NOVO' AND id_usuario = 999 AND data_hora_usuario IS NOT NULL")
        Assert.NotNull(id)
        ' An empty description after Save shows the form cleared itself for the next record.
        Assert.Equal("", txtDescricao.Text)

        Pesquisar(btPesquisar, "TESTE NOVO")
        ' The search must load the same key that was inserted. Both sides are compared as
        ' integers.
        Assert.Equal(CInt(id), CInt(txtId.Text))
        Assert.Equal("TESTE NOVO", txtDescricao.Text)
        txtDescricao.Text = "TESTE ALTERADO"
        btSalvar.PerformClick()
        ' The second Save updates the loaded row in place: the same key now holds the new text,
        ' and no row with the old text remains.
        Assert.Equal("TESTE ALTERADO", Valor("SELECT descricao FROM " & pTabela & " WHERE " & strChave & " = " & id))
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM " & pTabela & " WHERE descricao LIKE 'TESTE NOVO'")))

        Pesquisar(btPesquisar, "TESTE ALTERADO")
        ' Novo must clear both id and description. The concatenation is empty only when both are
        ' empty.
        btNovo.PerformClick()
        Assert.Equal("", txtId.Text & txtDescricao.Text)
        ' Novo left nothing loaded, so the record is searched again before Excluir, which acts on
        ' the loaded record.
        Pesquisar(btPesquisar, "TESTE ALTERADO")
        btExcluir.PerformClick()
        ' Excluir asks for confirmation first. The deletion asserted next runs with whatever
        ' Resposta currently holds, unlike the required-field test that sets it to No.
        Assert.Contains(Mensagens, Function(m) m.StartsWith("Tem certeza de que deseja excluir"))
        Assert.Null(Valor("SELECT " & strChave & " FROM " & pTabela & " WHERE " & strChave & " = " & id))
        ' Erros must stay empty across the whole include, search, change, clear and delete
        ' sequence.
        Assert.Empty(Erros)
        f.Close()
    End Sub

    ''' <summary>Histórico Padrão (pesquisa simples).</summary>
    <Fact> Public Sub HistoricoPadrao_IncluiAchaAlteraExclui()
        ' Entrar runs first in every test, before any form default instance is touched.
        Entrar()
        Dim f As frmCadHP = Global.vida.My.MyProject.Forms.frmCadHP
        UsarCadastro(f, f.btNovo, f.btSalvar, f.btPesquisar, f.btExcluir, f.txtId_hp, f.txtDescricao, "cad_hp")
    End Sub

    ''' <summary>Itens Orçamentários (pesquisa simples).</summary>
    <Fact> Public Sub ItemOrcamentario_IncluiAchaAlteraExclui()
        Entrar()
        Dim f As frmCadItemOrc = Global.vida.My.MyProject.Forms.frmCadItemOrc
        UsarCadastro(f, f.btNovo, f.btSalvar, f.btPesquisar, f.btExcluir, f.txtId_item_orc, f.txtDescricao, "cad_item_orc")
    End Sub

    ''' <summary>Natureza de Custos (frmCadPesquisa).</summary>
    <Fact> Public Sub NaturezaCusto_IncluiAchaAlteraExclui()
        Entrar()
        Dim f As frmCadNatCusto = Global.vida.My.MyProject.Forms.frmCadNatCusto
        UsarCadastro(f, f.btNovo, f.btSalvar, f.btPesquisar, f.btExcluir, f.txtId_nat_custo, f.txtDescricao, "cad_nat_custo")
    End Sub

    ''' <summary>Programas (frmCadPesquisa).</summary>
    <Fact> Public Sub Programa_IncluiAchaAlteraExclui()
        Entrar()
        Dim f As frmCadPrograma = Global.vida.My.MyProject.Forms.frmCadPrograma
        UsarCadastro(f, f.btNovo, f.btSalvar, f.btPesquisar, f.btExcluir, f.txtId_programa, f.txtDescricao, "cad_programa")
    End Sub

    ''' <summary>Contratos (pesquisa simples).</summary>
    <Fact> Public Sub Contrato_IncluiAchaAlteraExclui()
        Entrar()
        Dim f As frmCadContrato = Global.vida.My.MyProject.Forms.frmCadContrato
        UsarCadastro(f, f.btNovo, f.btSalvar, f.btPesquisar, f.btExcluir, f.txtId_contrato, f.txtDescricao, "cad_contrato")
    End Sub

    ''' <summary>Setores (frmCadPesquisa), com a sigla.</summary>
    <Fact> Public Sub Setor_IncluiAchaAlteraExclui()
        Entrar()
        Dim f As frmCadSetor = Global.vida.My.MyProject.Forms.frmCadSetor
        ' The callback fills the sigla because Setor refuses a Save without it, as the
        ' required-field test shows.
        UsarCadastro(f, f.btNovo, f.btSalvar, f.btPesquisar, f.btExcluir, f.txtId_setor, f.txtDescricao, "cad_setor",
                     Sub() f.txtSigla.Text = "TST")
        ' After the helper's deletion, no cad_setor row with sigla TST may remain.
        Assert.Equal(0L, CLng(Valor("SELECT COUNT(*) FROM cad_setor WHERE sigla = 'TST'")))
    End Sub

    ''' <summary>Consórcios (pesquisa simples), com sigla, CNPJ e percentual.</summary>
    <Fact> Public Sub Consorcio_IncluiAchaAlteraExclui()
        Entrar()
        Dim f As frmCadConsorcio = Global.vida.My.MyProject.Forms.frmCadConsorcio
        UsarCadastro(f, f.btNovo, f.btSalvar, f.btPesquisar, f.btExcluir, f.txtId_consorcio, f.txtDescricao, "cad_consorcio",
                     Sub()
                         f.txtSigla.Text = "TST"
                         ' This CNPJ passes the check-digit test. The same number ending in 2 is
                         ' refused in the CNPJ test below.
                         f.txtCnpj.Text = "11444777000161"
                         ' The percent uses a comma as decimal separator.
                         f.txtPercentual.Text = "25,5"
                     End Sub)
    End Sub

    ''' <summary>
    ''' Regras comuns: campos obrigatórios em falta são recusados com a lista de mensagens, e
    ''' Excluir sem confirmação não apaga.
    ''' </summary>
    <Fact> Public Sub CampoObrigatorio_Recusa_ExclusaoNaoConfirmada_Mantem()
        Entrar()
        Dim f As frmCadSetor = Global.vida.My.MyProject.Forms.frmCadSetor
        f.Show()
        ' Saving an empty Setor form must report both missing fields in one message; the lambda
        ' needs both texts in the same entry.
        f.btSalvar.PerformClick()
        Assert.Contains(Mensagens, Function(m) m.Contains("Descrição deve ser informada") And m.Contains("Sigla deve ser informada"))
        ' The table still has exactly one row, the existing id_setor 1 used below, so the refused
        ' Save inserted nothing.
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM cad_setor")))

        ' Setting Resposta to No answers the deletion confirmation negatively.
        Resposta = DialogResult.No
        ' BuscaDados loads record 1 straight into the form, skipping the search screen.
        f.BuscaDados("1")
        f.btExcluir.PerformClick()
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM cad_setor WHERE id_setor = 1")))
        ' The declined deletion leaves the record loaded in the form as well as in the table.
        Assert.NotEqual("", f.txtDescricao.Text)
        Assert.Empty(Erros)
        f.Close()
    End Sub

    ''' <summary>CNPJ com dígito errado é recusado; percentual acima de 100 vira 100,00 ao sair do campo.</summary>
    <Fact> Public Sub Consorcio_CnpjInvalido_Recusa_PercentualLimitadoA100()
        Entrar()
        Dim f As frmCadConsorcio = Global.vida.My.MyProject.Forms.frmCadConsorcio
        f.Show()
        f.txtDescricao.Text = "CONSÓRCIO TESTE"
        f.txtSigla.Text = "CTS"
        f.txtCnpj.Text = "11444777000162"
        f.txtPercentual.Text = "150"
        ' Leaving the field runs its check, which clamps 150 to 100 and formats it with two
        ' decimals.
        SairDoCampo(f.txtPercentual)
        Assert.Equal("100,00", f.txtPercentual.Text)
        ' A Save with a CNPJ whose check digit fails is refused, so no row with sigla CTS exists.
        f.btSalvar.PerformClick()
        Assert.Contains(Mensagens, Function(m) m.Contains("CPF/CNPJ Inválido"))
        Assert.Null(Valor("SELECT id_consorcio FROM cad_consorcio WHERE sigla = 'CTS'"))

        ' Only the CNPJ is corrected; the clamped 100,00 is what gets stored.
        f.txtCnpj.Text = "11444777000161"
        f.btSalvar.PerformClick()
        Assert.Equal(100D, CDec(Valor("SELECT percentual FROM cad_consorcio WHERE sigla = 'CTS'")))
        Assert.Empty(Erros)
        f.Close()
    End Sub
End Class
