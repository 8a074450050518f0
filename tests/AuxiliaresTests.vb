' Testes dos menus Auxiliares (Exportações, Importações) e das ferramentas de conversão. Arquivos
' que os testes escrevem são apagados no fim.
Imports System.IO
Imports NPOI.HSSF.UserModel

''' <summary>
''' Test class for the Auxiliares screens. Each test starts with Entrar, which recreates the seed
''' databases and clears Mensagens and Erros, so no test depends on another's data. Message boxes
''' are answered by the Apoio timer with Resposta, which is Yes unless a test changes it.
''' </summary>
Public Class AuxiliaresTests

    ''' <summary>Partidas dos dois custos do seed.</summary>
    Private Const DoSeed As String = " FROM contabil.diario_det t JOIN contabil.diario d ON d.id = t.id_diario WHERE d.string_origem IN ('ODI00001', 'ODI00002')"

    ''' <summary>
    ''' Opens the FrmExportarContabilidade default instance, clicks Exportar and closes it. Closing
    ''' disposes the shown default form, so the next call works on a fresh instance. Message boxes
    ''' raised during the click are answered by the Apoio timer, and their texts are collected in
    ''' Mensagens.
    ''' </summary>
    Private Shared Sub Exportar()
        Dim f = Global.vida.My.MyProject.Forms.FrmExportarContabilidade
        f.Show()
        f.Tsp_Barra_Opcoes_Tsb_Exportar.PerformClick()
        f.Close()
    End Sub

    ''' <summary>
    ''' Os itens de custo do mês vão para o lote, o diário e o diario_det do banco contábil; uma
    ''' nova exportação do mesmo lote estorna a anterior; com o lote fechado, é recusada.
    ''' </summary>
    <Fact> Public Sub ExportarContabilidade_LancaEstornaAnteriorERecusaLoteFechado()
        ' With no arguments this enters company "norte" with model ODI.
        Entrar()
        Exportar()
        Assert.Contains("Fim do processamento.", Mensagens)
        ' The lot is identified as "ODI 12/26", month and two-digit year. Its anomes is
        ' year*100+month: 2026*100+12 = 202612.
        Assert.Equal(202612, CInt(Valor("SELECT anomes FROM contabil.lote WHERE id_string = 'ODI 12/26' AND status = 'A'")))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM contabil.diario d JOIN contabil.lote l ON l.id = d.id_lote WHERE l.id_string = 'ODI 12/26' AND d.string_origem IN ('ODI00001', 'ODI00002')")))
        ' DoSeed limits the count to the detail rows of the two seed costs ODI00001 and ODI00002.
        ' There are four rows, two for each of their two diário rows.
        Assert.Equal(4, CInt(Valor("SELECT COUNT(*)" & DoSeed)))
        Assert.Equal(2300, Numero("SELECT SUM(t.valor)" & DoSeed & " AND t.deb_cred = 'D'"))
        Assert.Equal("IMOBILIZADO EM CURSO - MATERIAL", Valor("SELECT descricao_conta FROM contabil.diario_det WHERE conta_formatada = '1232.1.01.01.001'"))

        ' A second export of the same lot warns about existing entries. The diário and detail
        ' counts stay at 2 and 4, so the seed costs are not posted twice.
        Exportar()
        Assert.Contains(Mensagens, Function(m) m.StartsWith("Existem lançamentos de ODI no período e lote informados."))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM contabil.diario WHERE string_origem IN ('ODI00001', 'ODI00002')")))
        Assert.Equal(4, CInt(Valor("SELECT COUNT(*)" & DoSeed)))

        ' Closing the lot (status 'F') must make the next export refuse. Mensagens is cleared so
        ' the assertions below see only that export's messages.
        Sql("UPDATE contabil.lote SET status = 'F' WHERE id_string = 'ODI 12/26'")
        Mensagens.Clear()
        Exportar()
        Assert.Contains(Mensagens, Function(m) m.Contains("O lote abaixo está fechado no sistema contábil:"))
        Assert.Contains("Processamento cancelado", Mensagens)
        ' Still 4 detail rows, so the refused export wrote nothing.
        Assert.Equal(4, CInt(Valor("SELECT COUNT(*)" & DoSeed)))
    End Sub

    ''' <summary>Uma conta que não está em ctb.plano_contas pergunta se cancela; Sim cancela.</summary>
    <Fact> Public Sub ExportarContabilidade_ContaForaDoPlano_PerguntaECancela()
        Entrar()
        ' Adds an item of seed cost 1 whose account is missing from the plan. Resposta is Yes, so
        ' the "Deseja cancelar?" question is answered Yes and the export stops.
        Sql("INSERT INTO lan_custo_item (id_lan_custo, cod_conta_contab, tipo, valor, modelo_ordem) VALUES (1, '9999.9.99.99.999', 'D', 10, 'ODI')")
        Exportar()
        Assert.Contains("Conta não cadastrada (9999.9.99.99.999)." & vbNewLine & vbNewLine & "Deseja cancelar?", Mensagens)
        Assert.Contains("Processamento cancelado", Mensagens)
        Assert.DoesNotContain("Fim do processamento.", Mensagens)
    End Sub

    ''' <summary>Mês contábil de um dígito (lote com anomes yyyyMM) e dois itens iguais do mesmo custo (os dois lançados).</summary>
    <Fact> Public Sub ExportarContabilidade_MesDeUmDigitoEItensIguais()
        ' Company "sul" is used here.
        Entrar("sul")
        ' Accounting month 3 must still give a two-digit lot name ("ODI 03/26") and anomes 202603
        ' (2026*100+3).
        Sql("UPDATE config SET valor = '3' WHERE chave = 'MES_CONTABIL'")
        Sql("INSERT INTO lan_custo (id_lan_custo, cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, compl_hp, modelo_ordem) VALUES (90, '10001', '0001', '1232.1.01', 1, '2026-03-15', 200, 'DUAS REQUISICOES', 'ODI')")
        ' Two identical debit items of 100 and one credit of 200 for cost 90. Debit and credit
        ' sums of 200 each show that both equal debits were posted and not merged into one.
        Sql("INSERT INTO lan_custo_item (id_lan_custo, cod_conta_contab, tipo, valor, modelo_ordem) VALUES (90, '1232.1.01.01.001', 'D', 100, 'ODI'), (90, '1232.1.01.01.001', 'D', 100, 'ODI'), (90, '1132.1.01.01.001', 'C', 200, 'ODI')")
        Exportar()
        Assert.Contains("Fim do processamento.", Mensagens)
        Assert.Equal(202603, CInt(Valor("SELECT anomes FROM contabil.lote WHERE id_string = 'ODI 03/26'")))
        Assert.Equal(200, Numero("SELECT SUM(valor) FROM contabil.diario_det WHERE deb_cred = 'D'"))
        Assert.Equal(200, Numero("SELECT SUM(valor) FROM contabil.diario_det WHERE deb_cred = 'C'"))
    End Sub

    ''' <summary>A planilha de quatro abas é gravada na pasta escolhida com os projetos unitizados do período.</summary>
    <Fact> Public Sub ExportarProjetosRealValor_GravaPlanilhaNaPasta()
        Entrar()
        ' A ordem 10002 tem ACOC emitida em 12/2026; sem descrição detalhada (NULL).
        Sql("UPDATE cad_ordem SET descr_detalhada = NULL WHERE id_ordem = 2")
        ' Two unitized items of order 10002 in December 2026. The 1300.25 asserted for the project
        ' row equals their valor_uc values, 1000.25 + 300.
        Sql("INSERT INTO cad_material_unitizado (cod_ordem, sub_ordem, tipo_uc, valor_uc, valor_com, valor_ca, data_imobilizacao, id_material, descricao_completa, descricao_a3) VALUES " &
            "('10002', '0001', '160', 1000.25, 200, 1200.25, '2026-12-20', 501, 'POSTE', ''), ('10002', '0001', '295', 300, 50, 350, '2026-12-20', 10002, 'MEDIDOR TRIFÁSICO', 'TRIFÁSICO')")
        ' The folder name carries Now.Ticks, so a folder left over from another run is never
        ' reused.
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "auxiliares_xls_" & Now.Ticks)
        Directory.CreateDirectory(pasta)
        Try
            Dim f As New frmExportacaoProjetosRealValor
            f.Show()
            f.dtInicial.Value = New Date(2026, 1, 1)
            f.dtFinal.Value = New Date(2026, 12, 31)
            ' SelectedPath is preset, so accepting the folder dialog returns this folder.
            f.FolderBrowserDialog1.SelectedPath = pasta
            ' The folder dialog is matched by its type name DialogForm. The Apoio timer closes it
            ' with OK once it becomes visible, then removes the action, so it fires only once.
            AoAbrir("DialogForm") = Sub(d) d.DialogResult = DialogResult.OK
            f.btExportar.PerformClick()
            f.Close()

            ' Exactly one "Projetos *.xls" file must be written to the empty folder.
            Dim arquivos = Directory.GetFiles(pasta, "Projetos *.xls")
            Assert.Single(arquivos)
            ' The success message joins the folder and the file name with a literal backslash.
            Assert.Contains("Arquivo " & pasta & "\" & IO.Path.GetFileName(arquivos(0)) & " gerado com sucesso.", Mensagens)
            Using fs As New FileStream(arquivos(0), FileMode.Open, FileAccess.Read)
                Dim wb As New HSSFWorkbook(fs)
                Assert.Equal(4, wb.NumberOfSheets)
                Dim s = wb.GetSheet("Planilha de projetos")
                Assert.Equal("Nº do Projeto/ODI", s.GetRow(3).GetCell(0).StringCellValue)
                Assert.Equal("0001", s.GetRow(4).GetCell(0).StringCellValue)
                ' The cell text is normalized from comma to dot, so the check holds under either
                ' decimal separator.
                Assert.Equal("1300.25", s.GetRow(4).GetCell(5).ToString().Replace(",", "."))
                ' Only one project row exists: row 4 has data and row 5 is absent.
                Assert.Null(s.GetRow(5))
                Dim m = wb.GetSheet("COM de Medidores")
                Assert.Equal("10002", m.GetRow(4).GetCell(0).ToString())
                Assert.Equal("T", m.GetRow(4).GetCell(4).ToString())
            End Using
        Finally
            ' Deletes the folder and its contents even when an assertion above has failed.
            Directory.Delete(pasta, True)
        End Try
    End Sub

    ''' <summary>A aba com o nome do modelo é importada; ordens não abertas ou não classificadas vão para o log; uma segunda importação substitui.</summary>
    <Fact> Public Sub ImportarCustosExcel_ImportaELogaRecusadas_SemDobrar()
        Entrar()
        Dim arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "auxiliares_custos_" & Now.Ticks & ".xls")
        Dim wb As New HSSFWorkbook()
        ' An empty ODA sheet is placed before the ODI sheet, so the import must pick the sheet
        ' named after the current model and not simply the first one.
        wb.CreateSheet("ODA")
        Dim s = wb.CreateSheet("ODI")
        ' Each row holds five text columns (order, sub-order, account, date, complement), a value
        ' and cost type 4. One order is valid, one exists but is unclassified, and one does not
        ' exist.
        Dim linhas = {({"10001", "0001", "1232.1.01", "15/12/2026", "SERVIÇO EXCEL"}, 150.5, 4),
                      ({"10002", "0001", "1232.1.01", "16/12/2026", "SEM CLASSIFICAÇÃO"}, 20.0, 4),
                      ({"99999", "0001", "1232.1.01", "17/12/2026", "SEM ORDEM"}, 30.0, 4)}
        For i As Integer = 0 To linhas.Length - 1
            ' Data starts at sheet row 2 (zero-based). Text goes in columns 1 to 5, the value in
            ' column 6 and the type in column 7. Column 0 is left empty.
            Dim r = s.CreateRow(2 + i)
            For c As Integer = 0 To 4
                r.CreateCell(1 + c).SetCellValue(CStr(linhas(i).Item1(c)))
            Next
            r.CreateCell(6).SetCellValue(CDbl(linhas(i).Item2))
            r.CreateCell(7).SetCellValue(CDbl(linhas(i).Item3))
        Next
        Using fs As New FileStream(arquivo, FileMode.Create)
            wb.Write(fs)
        End Using
        Try
            Dim f = Global.vida.My.MyProject.Forms.frmImportarCustosExcel
            f.Show()
            f.txtDiretorio.Text = arquivo
            ' The second click re-imports the same file; the count below must still be 1, not 2.
            f.btImportar.PerformClick()
            f.btImportar.PerformClick()
            Dim log = f.lvAcao.Items.Cast(Of String)().ToList()
            Assert.Contains("Ordem: 99999 Sub-Ordem: 0001 Conta: 1232.1.01 não foi aberto. Verifique!", log)
            Assert.Contains("Ordem: 10002 Sub-Ordem: 0001 Conta: 1232.1.01 não foi classificado. Verifique!", log)
            ' The last log line counts only the one accepted row.
            Assert.Equal("Fim do processamento. Foi importado 1 registro(s)!", log.Last())
            f.Close()
            ' Of the three complements, only the valid order's row exists, and only once, after
            ' two imports.
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM lan_custo WHERE compl_hp IN ('SERVIÇO EXCEL', 'SEM CLASSIFICAÇÃO', 'SEM ORDEM')")))
            ' The imported cost also carries the date, cost type, order type and title looked up
            ' for order 10001.
            Assert.Equal(150.5, Numero("SELECT valor FROM lan_custo WHERE compl_hp = 'SERVIÇO EXCEL' AND data = '2026-12-15' AND cod_tipo_custo = 4 AND id_tipo_ordem = 1 AND titulo = 'EXTENSÃO DE REDE - BAIRRO NOVO'"))
        Finally
            ' Removes the temporary spreadsheet whether or not the test passed.
            File.Delete(arquivo)
        End Try
    End Sub

    ''' <summary>Materiais do almoxarifado fora do cadastro; Classificar abre frmCadMaterial preenchido; salvo, sai da lista.</summary>
    <Fact> Public Sub ImportarMatAlmox_ClassificaERecarregaLista()
        Entrar()
        Dim f = Global.vida.My.MyProject.Forms.frmImportarMatAlmox
        f.Show()
        f.btVisualizar.PerformClick()
        ' Visualizar lists the warehouse materials that are missing from the material table: 10002
        ' and 20006.
        Assert.Equal({"10002", "20006"}, f.lvItem.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        f.lvItem.Items(1).Selected = True
        ' Classificar on 20006 opens the frmCadMaterial default instance prefilled with its id,
        ' description and type. It also disables the list form while the material form is open.
        f.btClassificar.PerformClick()
        Dim m = Global.vida.My.MyProject.Forms.frmCadMaterial
        Assert.False(f.Enabled)
        Assert.Equal("20006", m.txtId_material.Text)
        Assert.Equal("ARRUELA QUADRADA 38 MM", m.txtDescricao.Text)
        Assert.Equal(1, m.cbxTipo.SelectedIndex)
        m.txtCod_tipo_uc.Text = "295"
        ' Id já cadastrado: recusado, a tela fica aberta com o que foi digitado.
        Sql("INSERT INTO material (id, descricao, uc) VALUES (20006, 'OUTRA', 0)")
        m.btSalvar.PerformClick()
        Assert.Contains("Material já cadastrado. Verifique os dados.", Mensagens)
        Assert.True(m.Visible)
        ' With the conflicting row removed, the same save succeeds and stores uc = 0 and unidade
        ' PC.
        Sql("DELETE FROM material WHERE id = 20006")
        m.btSalvar.PerformClick()
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM material WHERE id = 20006 AND uc = 0 AND unidade = 'PC'")))
        ' After the save the list form is enabled again and reloaded, and 20006 is no longer
        ' listed.
        Assert.True(f.Enabled)
        Assert.Equal({"10002"}, f.lvItem.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        f.Close()
    End Sub

    ''' <summary>Os custos da ODC de mesmo código vão para a ordem do modelo atual, uma vez só.</summary>
    <Fact> Public Sub ImportarCustosODC_CopiaParaOrdemUmaVez()
        Entrar()
        ' ODI order id 60 is given code 40001, the same code as the ODC cost inserted next. The
        ' ODC cost is booked to a different account.
        Sql("INSERT INTO cad_ordem (id_ordem, id_tipo_ordem, cod_tipo_ordem, cod_ordem, sub_ordem, descricao, modelo_ordem, cod_conta) VALUES (60, 1, '10001', '40001', '0001', 'SUBESTAÇÃO NOVA', 'ODI', '1232.1.01')")
        Sql("INSERT INTO lan_custo (cod_ordem, sub_ordem, conta, cod_tipo_custo, data, num_doc, valor, compl_hp, modelo_ordem) VALUES ('40001', '0001', '1232.3.03.04', 4, '2026-11-20', 'NF-9', 1200, 'PROJETO', 'ODC')")
        Dim f = Global.vida.My.MyProject.Forms.frmImportarCustosODC
        f.Show()
        f.txtCod_ordem.Text = "40001"
        f.txtSubOrdem.Text = "0001"
        f.txtDt_inicio.Text = "01/11/2026"
        f.txtDt_fim.Text = "30/11/2026"
        f.btVisualizar.PerformClick()
        Assert.Equal(1, f.lvCustos.Items.Count)
        ' Importing, viewing and importing again must copy the cost only once. The first import
        ' reports 1 and the second reports 0.
        f.btImportar.PerformClick()
        f.btVisualizar.PerformClick()
        f.btImportar.PerformClick()
        f.Close()
        Assert.Contains("1 custo(s) da ODC importado(s) para a ODI.", Mensagens)
        Assert.Contains("0 custo(s) da ODC importado(s) para a ODI.", Mensagens)
        ' The sum is 1200, not 2400, and the copy carries the ODI order's account 1232.1.01 rather
        ' than the ODC account.
        Assert.Equal(1200, Numero("SELECT SUM(valor) FROM lan_custo WHERE modelo_ordem = 'ODI' AND id_ordem = 60 AND conta = '1232.1.01' AND num_doc = 'NF-9'"))
    End Sub

    ''' <summary>
    ''' Path of the per-company de/para file: ctbdp/dp_&lt;empresa&gt;_2015.dat under the program
    ''' directory.
    ''' </summary>
    Private Shared Function ArquivoDePara(ByVal pEmpresa As String) As String
        Return IO.Path.Combine(Global.vida.My.MyProject.Application.Info.DirectoryPath, "ctbdp", "dp_" & pEmpresa & "_2015.dat")
    End Function

    ''' <summary>
    ''' Returns the newest log_*.txt in the current directory written from one second before pDesde
    ''' on. The test fails if there is none.
    ''' </summary>
    Private Shared Function UltimoLog(ByVal pDesde As Date) As String
        Dim log = Directory.GetFiles(Environment.CurrentDirectory, "log_*.txt").Where(Function(a) File.GetLastWriteTime(a) >= pDesde.AddSeconds(-1)).OrderBy(Function(a) File.GetLastWriteTime(a)).LastOrDefault()
        Assert.NotNull(log)
        Return File.ReadAllText(log)
    End Function

    ''' <summary>O arquivo de/para da empresa converte as contas das tabelas e o log registra o que faltou.</summary>
    <Fact> Public Sub DePara2015_ConverteContasEGravaLog()
        Entrar()
        Dim inicio As Date = Now
        Directory.CreateDirectory(IO.Path.GetDirectoryName(ArquivoDePara("norte")))
        ' Each line is old;new. The empty line is placed between the two mappings, and
        ' '999990000000' is left unmapped.
        File.WriteAllLines(ArquivoDePara("norte"), {"12321;1232.1.01", "", "123210101001;1232.1.01.01.001"})
        Sql("INSERT INTO lan_custo (id_lan_custo, cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, modelo_ordem) VALUES (70, 'DP', '0001', '12321', 1, '2015-12-01', 5, 'ODI')")
        ' The credit item uses an account absent from the file, so the log must report it as not
        ' found.
        Sql("INSERT INTO lan_custo_item (id_lan_custo, cod_conta_contab, tipo, valor, modelo_ordem) VALUES (70, '123210101001', 'D', 5, 'ODI'), (70, '999990000000', 'C', 5, 'ODI')")
        Try
            Dim f As New frmDePara2015
            f.Show()
            f.Button1.PerformClick()
            f.Close()
            Assert.Contains("Processo concluído!", Mensagens)
            Assert.Equal("1232.1.01", Valor("SELECT conta FROM lan_custo WHERE id_lan_custo = 70"))
            Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM lan_custo_item WHERE id_lan_custo = 70 AND cod_conta_contab = '1232.1.01.01.001'")))
            ' The order's account in cad_ordem is converted as well.
            Assert.Equal("1232.1.01", Valor("SELECT cod_conta FROM cad_ordem WHERE id_ordem = 1"))
            Dim log = UltimoLog(inicio)
            ' The log names the file with a backslash-separated relative path.
            Assert.Contains("Arquivo \ctbdp\dp_norte_2015.dat encontrado", log)
            Assert.Contains("A conta correspondente à conta '999990000000' não foi encontrada", log)
            Assert.Contains("Fim da conversão", log)
        Finally
            File.Delete(ArquivoDePara("norte"))
        End Try
    End Sub

    ''' <summary>Sem o arquivo da empresa, avisa e registra no log.</summary>
    <Fact> Public Sub DePara2015_SemArquivo_Avisa()
        ' Company "sul" has no de/para file, so the form warns and logs its absence.
        Entrar("sul")
        Dim inicio As Date = Now
        Dim f As New frmDePara2015
        f.Show()
        f.Button1.PerformClick()
        f.Close()
        Assert.Contains("O arquivo de/para não pôde ser localizado!", Mensagens)
        Assert.Contains("Arquivo \ctbdp\dp_sul_2015.dat não encontrado", UltimoLog(inicio))
    End Sub

    ''' <summary>Temp_rel_custos_unitizacao refeita; com vários tipos de UC, cada custo é rateado pelo total CA de cada tipo.</summary>
    <Fact> Public Sub Form1_RateiaCustosEntreTiposDeUC()
        Entrar("sul")
        ' Order 10001 has two UC types with CA totals 300 (type 295) and 100 (type 160). Order
        ' 10002 has one type (565) with CA 50.
        Sql("INSERT INTO cad_material_unitizado (cod_ordem, sub_ordem, tipo_uc, valor_uc, valor_com, valor_ca, data_imobilizacao, id_tipo_instalacao, titulo, conta_debito) VALUES " &
            "('10001', '0001', '295', 250, 50, 300, '2026-12-20', 1, 'EXTENSÃO', '1232.2.01.01.001'), ('10001', '0001', '160', 80, 20, 100, '2026-12-20', 1, 'EXTENSÃO', '1232.2.01.01.001'), " &
            "('10002', '0001', '565', 40, 10, 50, '2026-12-21', 2, 'REFORÇO', '1232.2.01.01.001')")
        Sql("INSERT INTO lan_custo (cod_ordem, sub_ordem, conta, cod_tipo_custo, data, valor, compl_hp, modelo_ordem) VALUES ('10002', '0001', '1232.1.01', 4, '2026-12-01', 70, 'FORM1', 'ODI')")
        ' A stale row that must disappear: the table is rebuilt, leaving only the three rows of
        ' the unitized items.
        Sql("INSERT INTO temp_rel_custos_unitizacao (cod_ordem) VALUES ('VELHA')")
        Dim f = Global.vida.My.MyProject.Forms.Form1
        f.Show()
        f.Button1.PerformClick()
        f.Close()
        Assert.Contains("Concluído!", Mensagens)
        Assert.Equal(3, CInt(Valor("SELECT COUNT(*) FROM temp_rel_custos_unitizacao")))
        ' 10001's pessoal cost is split by CA share. 600 and 200 are in the ratio 300:100, that is
        ' 75% and 25% of 800.
        Assert.Equal(600, Numero("SELECT pessoal FROM temp_rel_custos_unitizacao WHERE cod_ordem = '10001' AND tipo_uc = '295'"))
        Assert.Equal(200, Numero("SELECT pessoal FROM temp_rel_custos_unitizacao WHERE cod_ordem = '10001' AND tipo_uc = '160' AND total_ca = 100"))
        ' Order 10002 has only type 565, so all of the 70 inserted above, cost type 4, appears in
        ' its serv_terceiros column.
        Assert.Equal(70, Numero("SELECT serv_terceiros FROM temp_rel_custos_unitizacao WHERE cod_ordem = '10002' AND tipo_uc = '565' AND descricao_instalacao = 'REDE DE DISTRIBUIÇÃO RURAL'"))
    End Sub
End Class
