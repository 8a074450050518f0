Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.mnuPrincipal = New System.Windows.Forms.MenuStrip
        Me.mnuSistema = New System.Windows.Forms.ToolStripMenuItem
        Me.ContasDeUsuáriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PermissõesDeMenusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelecionarOrdem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSair = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCadastros = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCadAcoc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCadClassificar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEspelhoOrdem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItemOrc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNatCusto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrograma = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCadContrato = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTipoOrdens = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSetor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConsorcio = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCadEngenheiro = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCadMateriais = New System.Windows.Forms.ToolStripMenuItem
        Me.ContabilizaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CadastroDeConcessãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContaContábilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLancamentos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLanCustos = New System.Windows.Forms.ToolStripMenuItem
        Me.MateriaisAplicadosRetiradosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTransfCustos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnUnitizacaoIndividual = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBaixaIndividual = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEncerramentoMensalODI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEncerramentoMensalODD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEncerramentoMensalODA = New System.Windows.Forms.ToolStripMenuItem
        Me.AuxiliaresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContabilidadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuExportacoesProjetosRealValor = New System.Windows.Forms.ToolStripMenuItem
        Me.menuAuxiliaresExportacoesRazaoCustosObra = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportarCustosODC = New System.Windows.Forms.ToolStripMenuItem
        Me.CustosDoIMOBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCustosPeltanix = New System.Windows.Forms.ToolStripMenuItem
        Me.CustosExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MateriaisAlmoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportarCustosODD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportarCustosFinanceiro = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelatorios = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelCadastros = New System.Windows.Forms.ToolStripMenuItem
        Me.EspelhoDeOrdemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MateriaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DossiêDaOrdemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelEspelho = New System.Windows.Forms.ToolStripMenuItem
        Me.EspelhoCustosEfetivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUcsBaixar = New System.Windows.Forms.ToolStripMenuItem
        Me.DiversosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCustoFinOdi = New System.Windows.Forms.ToolStripMenuItem
        Me.UnitizaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustosRP132ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TermoDeEncerramentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResumoAnualPorContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConferênciaDeCustosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RazãoPorContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelObrasEncerradas = New System.Windows.Forms.ToolStripMenuItem
        Me.AdiçõesPorOrdemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BaixasPorOrdemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MensaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalanceteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConferênciaDeSaldosPorPeríodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MovimentaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RazãoContábilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SlipContábilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuFerramentas = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuConfiguracoesGerais = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuConfiguracoesProxy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuTrocarUsuário = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTrocarEmpresa = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ManutençõesSELTEZAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArquivoManifestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.checkUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.SolicitarSuporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRastreamento = New System.Windows.Forms.ToolStripMenuItem
        Me.frmHoraOrdem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeParaContábil2015ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AtualizarEstruturaPadrãoDosMenusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuBancodeDados = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCriarBackUp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRestaurarBackUp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuParametrosConexao = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTeste = New System.Windows.Forms.ToolStripMenuItem
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuAjudaVerificarAtualizacoes = New System.Windows.Forms.ToolStripMenuItem
        Me.labelHost = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelHostname = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelSeparador1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelUsuario = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelUsername = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelSeparador2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelEmpresa = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelNomeEmpresa = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelMesAno = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelOrdem = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.labelSeparador5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelVersao = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelNumeroVersao = New System.Windows.Forms.ToolStripStatusLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TimerCheckUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btCadastroEspelho = New System.Windows.Forms.ToolStripButton
        Me.btClassificacao = New System.Windows.Forms.ToolStripButton
        Me.btACOC = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btLancamentoCusto = New System.Windows.Forms.ToolStripButton
        Me.btUcsBaixar = New System.Windows.Forms.ToolStripButton
        Me.lanCustosAdm = New System.Windows.Forms.ToolStripMenuItem
        Me.ProJoa = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelHP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelSetor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelUsuarios = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelNatCusto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelTipOrdem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelOrdenAberta = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuManutenções = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrincipal.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuPrincipal
        '
        Me.mnuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSistema, Me.mnuCadastros, Me.mnuLancamentos, Me.AuxiliaresToolStripMenuItem, Me.mnuRelatorios, Me.MenuFerramentas, Me.AjudaToolStripMenuItem})
        Me.mnuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.mnuPrincipal.Name = "mnuPrincipal"
        Me.mnuPrincipal.Size = New System.Drawing.Size(784, 24)
        Me.mnuPrincipal.TabIndex = 0
        Me.mnuPrincipal.Text = "MenuStrip1"
        '
        'mnuSistema
        '
        Me.mnuSistema.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContasDeUsuáriosToolStripMenuItem, Me.PermissõesDeMenusToolStripMenuItem, Me.mnuSelecionarOrdem, Me.ToolStripSeparator1, Me.mnuSair})
        Me.mnuSistema.Name = "mnuSistema"
        Me.mnuSistema.Size = New System.Drawing.Size(60, 20)
        Me.mnuSistema.Text = "&Sistema"
        '
        'ContasDeUsuáriosToolStripMenuItem
        '
        Me.ContasDeUsuáriosToolStripMenuItem.Name = "ContasDeUsuáriosToolStripMenuItem"
        Me.ContasDeUsuáriosToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ContasDeUsuáriosToolStripMenuItem.Text = "Co&ntas de usuários..."
        '
        'PermissõesDeMenusToolStripMenuItem
        '
        Me.PermissõesDeMenusToolStripMenuItem.Name = "PermissõesDeMenusToolStripMenuItem"
        Me.PermissõesDeMenusToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PermissõesDeMenusToolStripMenuItem.Text = "Permissões de &menus..."
        '
        'mnuSelecionarOrdem
        '
        Me.mnuSelecionarOrdem.Name = "mnuSelecionarOrdem"
        Me.mnuSelecionarOrdem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuSelecionarOrdem.Size = New System.Drawing.Size(197, 22)
        Me.mnuSelecionarOrdem.Text = "Se&lecionar Ordem"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'mnuSair
        '
        Me.mnuSair.Name = "mnuSair"
        Me.mnuSair.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuSair.Size = New System.Drawing.Size(197, 22)
        Me.mnuSair.Text = "&Sair"
        '
        'mnuCadastros
        '
        Me.mnuCadastros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCadAcoc, Me.mnuCadClassificar, Me.mnuEspelhoOrdem, Me.mnuHP, Me.mnuItemOrc, Me.mnuNatCusto, Me.mnuPrograma, Me.mnuCadContrato, Me.mnuTipoOrdens, Me.mnuSetor, Me.mnuConsorcio, Me.mnuCadEngenheiro, Me.mnuCadMateriais, Me.ContabilizaçãoToolStripMenuItem, Me.CadastroDeConcessãoToolStripMenuItem, Me.ContasToolStripMenuItem, Me.ContaContábilToolStripMenuItem})
        Me.mnuCadastros.Name = "mnuCadastros"
        Me.mnuCadastros.Size = New System.Drawing.Size(71, 20)
        Me.mnuCadastros.Text = "&Cadastros"
        '
        'mnuCadAcoc
        '
        Me.mnuCadAcoc.Name = "mnuCadAcoc"
        Me.mnuCadAcoc.Size = New System.Drawing.Size(222, 22)
        Me.mnuCadAcoc.Text = "&ACOC - Aviso de Conclusão"
        '
        'mnuCadClassificar
        '
        Me.mnuCadClassificar.Name = "mnuCadClassificar"
        Me.mnuCadClassificar.Size = New System.Drawing.Size(222, 22)
        Me.mnuCadClassificar.Text = "&Classificação"
        '
        'mnuEspelhoOrdem
        '
        Me.mnuEspelhoOrdem.Name = "mnuEspelhoOrdem"
        Me.mnuEspelhoOrdem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuEspelhoOrdem.Size = New System.Drawing.Size(222, 22)
        Me.mnuEspelhoOrdem.Text = "&Espelho da Ordem"
        '
        'mnuHP
        '
        Me.mnuHP.Name = "mnuHP"
        Me.mnuHP.Size = New System.Drawing.Size(222, 22)
        Me.mnuHP.Text = "&Histórico Padrão"
        '
        'mnuItemOrc
        '
        Me.mnuItemOrc.Name = "mnuItemOrc"
        Me.mnuItemOrc.Size = New System.Drawing.Size(222, 22)
        Me.mnuItemOrc.Text = "&Itens Orçamentários"
        '
        'mnuNatCusto
        '
        Me.mnuNatCusto.Name = "mnuNatCusto"
        Me.mnuNatCusto.Size = New System.Drawing.Size(222, 22)
        Me.mnuNatCusto.Text = "&Natureza de Custos"
        '
        'mnuPrograma
        '
        Me.mnuPrograma.Name = "mnuPrograma"
        Me.mnuPrograma.Size = New System.Drawing.Size(222, 22)
        Me.mnuPrograma.Text = "&Programas"
        '
        'mnuCadContrato
        '
        Me.mnuCadContrato.Name = "mnuCadContrato"
        Me.mnuCadContrato.Size = New System.Drawing.Size(222, 22)
        Me.mnuCadContrato.Text = "C&ontratos"
        '
        'mnuTipoOrdens
        '
        Me.mnuTipoOrdens.Name = "mnuTipoOrdens"
        Me.mnuTipoOrdens.Size = New System.Drawing.Size(222, 22)
        Me.mnuTipoOrdens.Text = "&Tipos de Ordens"
        '
        'mnuSetor
        '
        Me.mnuSetor.Name = "mnuSetor"
        Me.mnuSetor.Size = New System.Drawing.Size(222, 22)
        Me.mnuSetor.Text = "&Setores"
        '
        'mnuConsorcio
        '
        Me.mnuConsorcio.Name = "mnuConsorcio"
        Me.mnuConsorcio.Size = New System.Drawing.Size(222, 22)
        Me.mnuConsorcio.Text = "&Consórcios"
        '
        'mnuCadEngenheiro
        '
        Me.mnuCadEngenheiro.Name = "mnuCadEngenheiro"
        Me.mnuCadEngenheiro.Size = New System.Drawing.Size(222, 22)
        Me.mnuCadEngenheiro.Text = "En&genheiros"
        '
        'mnuCadMateriais
        '
        Me.mnuCadMateriais.Name = "mnuCadMateriais"
        Me.mnuCadMateriais.Size = New System.Drawing.Size(222, 22)
        Me.mnuCadMateriais.Text = "&Materiais"
        '
        'ContabilizaçãoToolStripMenuItem
        '
        Me.ContabilizaçãoToolStripMenuItem.Name = "ContabilizaçãoToolStripMenuItem"
        Me.ContabilizaçãoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ContabilizaçãoToolStripMenuItem.Text = "Contabili&zação"
        '
        'CadastroDeConcessãoToolStripMenuItem
        '
        Me.CadastroDeConcessãoToolStripMenuItem.Name = "CadastroDeConcessãoToolStripMenuItem"
        Me.CadastroDeConcessãoToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CadastroDeConcessãoToolStripMenuItem.Text = "Contrato de Concessão"
        '
        'ContasToolStripMenuItem
        '
        Me.ContasToolStripMenuItem.Name = "ContasToolStripMenuItem"
        Me.ContasToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ContasToolStripMenuItem.Text = "Contas"
        '
        'ContaContábilToolStripMenuItem
        '
        Me.ContaContábilToolStripMenuItem.Name = "ContaContábilToolStripMenuItem"
        Me.ContaContábilToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ContaContábilToolStripMenuItem.Text = "Conta Contábil"
        '
        'mnuLancamentos
        '
        Me.mnuLancamentos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLanCustos, Me.MateriaisAplicadosRetiradosToolStripMenuItem, Me.mnuTransfCustos, Me.mnUnitizacaoIndividual, Me.mnuBaixaIndividual, Me.mnuEncerramentoMensalODI, Me.mnuEncerramentoMensalODD, Me.mnuEncerramentoMensalODA, Me.lanCustosAdm, Me.ProJoa})
        Me.mnuLancamentos.Name = "mnuLancamentos"
        Me.mnuLancamentos.Size = New System.Drawing.Size(90, 20)
        Me.mnuLancamentos.Text = "&Lançamentos"
        '
        'ProJoa
        '
        Me.ProJoa.Name = "ProJoa"
        Me.ProJoa.Size = New System.Drawing.Size(222, 22)
        Me.ProJoa.Text = "JOA"
        '
        'lanCustosAdm
        '
        Me.lanCustosAdm.Name = "lanCustosAdm"
        Me.lanCustosAdm.Size = New System.Drawing.Size(222, 22)
        Me.lanCustosAdm.Text = "Rateio de Administração Central"
        '
        'mnuLanCustos
        '
        Me.mnuLanCustos.Name = "mnuLanCustos"
        Me.mnuLanCustos.Size = New System.Drawing.Size(240, 22)
        Me.mnuLanCustos.Text = "&Custos"
        '
        'MateriaisAplicadosRetiradosToolStripMenuItem
        '
        Me.MateriaisAplicadosRetiradosToolStripMenuItem.Name = "MateriaisAplicadosRetiradosToolStripMenuItem"
        Me.MateriaisAplicadosRetiradosToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.MateriaisAplicadosRetiradosToolStripMenuItem.Text = "&Materiais Aplicados/Retirados..."
        '
        'mnuTransfCustos
        '
        Me.mnuTransfCustos.Name = "mnuTransfCustos"
        Me.mnuTransfCustos.Size = New System.Drawing.Size(240, 22)
        Me.mnuTransfCustos.Text = "&Transferência de Custos"
        '
        'mnUnitizacaoIndividual
        '
        Me.mnUnitizacaoIndividual.Name = "mnUnitizacaoIndividual"
        Me.mnUnitizacaoIndividual.Size = New System.Drawing.Size(240, 22)
        Me.mnUnitizacaoIndividual.Text = "&Unitização Individual"
        '
        'mnuBaixaIndividual
        '
        Me.mnuBaixaIndividual.Name = "mnuBaixaIndividual"
        Me.mnuBaixaIndividual.Size = New System.Drawing.Size(240, 22)
        Me.mnuBaixaIndividual.Text = "Baixa Individual"
        '
        'mnuEncerramentoMensalODI
        '
        Me.mnuEncerramentoMensalODI.Name = "mnuEncerramentoMensalODI"
        Me.mnuEncerramentoMensalODI.Size = New System.Drawing.Size(240, 22)
        Me.mnuEncerramentoMensalODI.Text = "&Encerramento Mensal - ODI"
        Me.mnuEncerramentoMensalODI.Visible = False
        '
        'mnuEncerramentoMensalODD
        '
        Me.mnuEncerramentoMensalODD.Name = "mnuEncerramentoMensalODD"
        Me.mnuEncerramentoMensalODD.Size = New System.Drawing.Size(240, 22)
        Me.mnuEncerramentoMensalODD.Text = "&Encerramento Mensal - ODD"
        Me.mnuEncerramentoMensalODD.Visible = False
        '
        'mnuEncerramentoMensalODA
        '
        Me.mnuEncerramentoMensalODA.Name = "mnuEncerramentoMensalODA"
        Me.mnuEncerramentoMensalODA.Size = New System.Drawing.Size(240, 22)
        Me.mnuEncerramentoMensalODA.Text = "Encerramento Mensal - ODA"
        Me.mnuEncerramentoMensalODA.Visible = False
        '
        'AuxiliaresToolStripMenuItem
        '
        Me.AuxiliaresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportaçõesToolStripMenuItem, Me.ImportaçõesToolStripMenuItem})
        Me.AuxiliaresToolStripMenuItem.Name = "AuxiliaresToolStripMenuItem"
        Me.AuxiliaresToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.AuxiliaresToolStripMenuItem.Text = "&Auxiliares"
        '
        'ExportaçõesToolStripMenuItem
        '
        Me.ExportaçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContabilidadeToolStripMenuItem, Me.MenuExportacoesProjetosRealValor, Me.menuAuxiliaresExportacoesRazaoCustosObra})
        Me.ExportaçõesToolStripMenuItem.Name = "ExportaçõesToolStripMenuItem"
        Me.ExportaçõesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExportaçõesToolStripMenuItem.Text = "&Exportações"
        '
        'ContabilidadeToolStripMenuItem
        '
        Me.ContabilidadeToolStripMenuItem.Name = "ContabilidadeToolStripMenuItem"
        Me.ContabilidadeToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ContabilidadeToolStripMenuItem.Text = "&Contabilidade"
        '
        'MenuExportacoesProjetosRealValor
        '
        Me.MenuExportacoesProjetosRealValor.Name = "MenuExportacoesProjetosRealValor"
        Me.MenuExportacoesProjetosRealValor.Size = New System.Drawing.Size(225, 22)
        Me.MenuExportacoesProjetosRealValor.Text = "Projetos (Planilha Real Valor)"
        '
        'menuAuxiliaresExportacoesRazaoCustosObra
        '
        Me.menuAuxiliaresExportacoesRazaoCustosObra.Name = "menuAuxiliaresExportacoesRazaoCustosObra"
        Me.menuAuxiliaresExportacoesRazaoCustosObra.Size = New System.Drawing.Size(225, 22)
        Me.menuAuxiliaresExportacoesRazaoCustosObra.Text = "Razão de Custos por Obra"
        '
        'ImportaçõesToolStripMenuItem
        '
        Me.ImportaçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportarCustosODC, Me.CustosDoIMOBToolStripMenuItem, Me.mnuCustosPeltanix, Me.CustosExcelToolStripMenuItem, Me.MateriaisAlmoxToolStripMenuItem, Me.mnuImportarCustosODD, Me.mnuImportarCustosFinanceiro})
        Me.ImportaçõesToolStripMenuItem.Name = "ImportaçõesToolStripMenuItem"
        Me.ImportaçõesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ImportaçõesToolStripMenuItem.Text = "&Importações"
        '
        'mnuImportarCustosODC
        '
        Me.mnuImportarCustosODC.Name = "mnuImportarCustosODC"
        Me.mnuImportarCustosODC.Size = New System.Drawing.Size(210, 22)
        Me.mnuImportarCustosODC.Text = "&Custos da ODC"
        '
        'CustosDoIMOBToolStripMenuItem
        '
        Me.CustosDoIMOBToolStripMenuItem.Name = "CustosDoIMOBToolStripMenuItem"
        Me.CustosDoIMOBToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CustosDoIMOBToolStripMenuItem.Text = "Custos do IMOB"
        '
        'mnuCustosPeltanix
        '
        Me.mnuCustosPeltanix.Name = "mnuCustosPeltanix"
        Me.mnuCustosPeltanix.Size = New System.Drawing.Size(210, 22)
        Me.mnuCustosPeltanix.Text = "Custos PELTANIX"
        '
        'CustosExcelToolStripMenuItem
        '
        Me.CustosExcelToolStripMenuItem.Name = "CustosExcelToolStripMenuItem"
        Me.CustosExcelToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CustosExcelToolStripMenuItem.Text = "Custos Excel"
        '
        'MateriaisAlmoxToolStripMenuItem
        '
        Me.MateriaisAlmoxToolStripMenuItem.Name = "MateriaisAlmoxToolStripMenuItem"
        Me.MateriaisAlmoxToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MateriaisAlmoxToolStripMenuItem.Text = "Materiais Almox"
        '
        'mnuImportarCustosODD
        '
        Me.mnuImportarCustosODD.Name = "mnuImportarCustosODD"
        Me.mnuImportarCustosODD.Size = New System.Drawing.Size(210, 22)
        Me.mnuImportarCustosODD.Text = "Custos da ODD de Reparo"
        '
        'mnuImportarCustosFinanceiro
        '
        Me.mnuImportarCustosFinanceiro.Name = "mnuImportarCustosFinanceiro"
        Me.mnuImportarCustosFinanceiro.Size = New System.Drawing.Size(210, 22)
        Me.mnuImportarCustosFinanceiro.Text = "Custos Financeiro"
        '
        'mnuRelatorios
        '
        Me.mnuRelatorios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRelCadastros, Me.DossiêDaOrdemToolStripMenuItem, Me.DiversosToolStripMenuItem, Me.MensaisToolStripMenuItem})
        Me.mnuRelatorios.Name = "mnuRelatorios"
        Me.mnuRelatorios.Size = New System.Drawing.Size(71, 20)
        Me.mnuRelatorios.Text = "&Relatórios"
        '
        'mnuRelCadastros
        '
        Me.mnuRelCadastros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EspelhoDeOrdemToolStripMenuItem, Me.MateriaisToolStripMenuItem, Me.mnuRelHP, Me.mnuRelSetor, Me.mnuRelUsuarios, Me.mnuRelNatCusto, Me.mnuRelTipOrdem})
        Me.mnuRelCadastros.Name = "mnuRelCadastros"
        Me.mnuRelCadastros.Size = New System.Drawing.Size(180, 22)
        Me.mnuRelCadastros.Text = "&Cadastros"
        '
        'mnuRelTipOrdem
        '
        Me.mnuRelTipOrdem.Name = "mnuRelTipOrdem"
        Me.mnuRelTipOrdem.Size = New System.Drawing.Size(222, 22)
        Me.mnuRelTipOrdem.Text = "Tipos de Ordens"
        '
        'mnuRelNatCusto
        '
        Me.mnuRelNatCusto.Name = "mnuRelNatCusto"
        Me.mnuRelNatCusto.Size = New System.Drawing.Size(222, 22)
        Me.mnuRelNatCusto.Text = "Natureza de Custos"
        '
        'mnuRelUsuarios
        '
        Me.mnuRelUsuarios.Name = "mnuRelUsuarios"
        Me.mnuRelUsuarios.Size = New System.Drawing.Size(222, 22)
        Me.mnuRelUsuarios.Text = "Usuários"
        '
        'mnuRelSetor
        '
        Me.mnuRelSetor.Name = "mnuRelSetor"
        Me.mnuRelSetor.Size = New System.Drawing.Size(222, 22)
        Me.mnuRelSetor.Text = "Setores"
        '
        'mnuRelHP
        '
        Me.mnuRelHP.Name = "mnuRelHP"
        Me.mnuRelHP.Size = New System.Drawing.Size(222, 22)
        Me.mnuRelHP.Text = "Histórico Padrão"
        '
        'EspelhoDeOrdemToolStripMenuItem
        '
        Me.EspelhoDeOrdemToolStripMenuItem.Name = "EspelhoDeOrdemToolStripMenuItem"
        Me.EspelhoDeOrdemToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.EspelhoDeOrdemToolStripMenuItem.Text = "Espelho da Ordem"
        '
        'MateriaisToolStripMenuItem
        '
        Me.MateriaisToolStripMenuItem.Name = "MateriaisToolStripMenuItem"
        Me.MateriaisToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.MateriaisToolStripMenuItem.Text = "Materiais"
        '
        'DossiêDaOrdemToolStripMenuItem
        '
        Me.DossiêDaOrdemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRelEspelho, Me.EspelhoCustosEfetivosToolStripMenuItem, Me.mnuUcsBaixar})
        Me.DossiêDaOrdemToolStripMenuItem.Name = "DossiêDaOrdemToolStripMenuItem"
        Me.DossiêDaOrdemToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DossiêDaOrdemToolStripMenuItem.Text = "Dossiê da Ordem"
        '
        'mnuRelEspelho
        '
        Me.mnuRelEspelho.Name = "mnuRelEspelho"
        Me.mnuRelEspelho.Size = New System.Drawing.Size(209, 22)
        Me.mnuRelEspelho.Text = "Espelho (Custos Orçados)"
        '
        'EspelhoCustosEfetivosToolStripMenuItem
        '
        Me.EspelhoCustosEfetivosToolStripMenuItem.Name = "EspelhoCustosEfetivosToolStripMenuItem"
        Me.EspelhoCustosEfetivosToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.EspelhoCustosEfetivosToolStripMenuItem.Text = "Espelho (Custos Efetivos)"
        '
        'mnuUcsBaixar
        '
        Me.mnuUcsBaixar.Name = "mnuUcsBaixar"
        Me.mnuUcsBaixar.Size = New System.Drawing.Size(209, 22)
        Me.mnuUcsBaixar.Text = "UC´s a Baixar"
        '
        'DiversosToolStripMenuItem
        '
        Me.DiversosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustoFinOdi, Me.UnitizaçãoToolStripMenuItem, Me.CustosRP132ToolStripMenuItem, Me.TermoDeEncerramentoToolStripMenuItem, Me.ResumoAnualPorContaToolStripMenuItem, Me.ConferênciaDeCustosToolStripMenuItem, Me.RazãoPorContaToolStripMenuItem, Me.mnuRelObrasEncerradas, Me.AdiçõesPorOrdemToolStripMenuItem, Me.BaixasPorOrdemToolStripMenuItem, Me.mnuRelOrdenAberta})
        Me.DiversosToolStripMenuItem.Name = "DiversosToolStripMenuItem"
        Me.DiversosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DiversosToolStripMenuItem.Text = "Diversos"
        '
        'mnuRelOrdenAberta
        '
        Me.mnuRelOrdenAberta.Name = "mnuRelOrdenAberta"
        Me.mnuRelOrdenAberta.Size = New System.Drawing.Size(222, 22)
        Me.mnuRelOrdenAberta.Text = "Ordens Abertas"
        '
        'mnuCustoFinOdi
        '
        Me.mnuCustoFinOdi.Name = "mnuCustoFinOdi"
        Me.mnuCustoFinOdi.Size = New System.Drawing.Size(209, 22)
        Me.mnuCustoFinOdi.Text = "Custo Final ODD/ODI"
        '
        'UnitizaçãoToolStripMenuItem
        '
        Me.UnitizaçãoToolStripMenuItem.Name = "UnitizaçãoToolStripMenuItem"
        Me.UnitizaçãoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.UnitizaçãoToolStripMenuItem.Text = "&Unitização"
        '
        'CustosRP132ToolStripMenuItem
        '
        Me.CustosRP132ToolStripMenuItem.Name = "CustosRP132ToolStripMenuItem"
        Me.CustosRP132ToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.CustosRP132ToolStripMenuItem.Text = "Custos - RP132"
        '
        'TermoDeEncerramentoToolStripMenuItem
        '
        Me.TermoDeEncerramentoToolStripMenuItem.Name = "TermoDeEncerramentoToolStripMenuItem"
        Me.TermoDeEncerramentoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.TermoDeEncerramentoToolStripMenuItem.Text = "Termo de Encerramento"
        '
        'ResumoAnualPorContaToolStripMenuItem
        '
        Me.ResumoAnualPorContaToolStripMenuItem.Name = "ResumoAnualPorContaToolStripMenuItem"
        Me.ResumoAnualPorContaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ResumoAnualPorContaToolStripMenuItem.Text = "Resumo Anual por Conta"
        '
        'ConferênciaDeCustosToolStripMenuItem
        '
        Me.ConferênciaDeCustosToolStripMenuItem.Name = "ConferênciaDeCustosToolStripMenuItem"
        Me.ConferênciaDeCustosToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ConferênciaDeCustosToolStripMenuItem.Text = "Conferência de Custos"
        '
        'RazãoPorContaToolStripMenuItem
        '
        Me.RazãoPorContaToolStripMenuItem.Name = "RazãoPorContaToolStripMenuItem"
        Me.RazãoPorContaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.RazãoPorContaToolStripMenuItem.Text = "Razão por Conta"
        '
        'mnuRelObrasEncerradas
        '
        Me.mnuRelObrasEncerradas.Name = "mnuRelObrasEncerradas"
        Me.mnuRelObrasEncerradas.Size = New System.Drawing.Size(209, 22)
        Me.mnuRelObrasEncerradas.Text = "Total de obras encerradas"
        '
        'AdiçõesPorOrdemToolStripMenuItem
        '
        Me.AdiçõesPorOrdemToolStripMenuItem.Name = "AdiçõesPorOrdemToolStripMenuItem"
        Me.AdiçõesPorOrdemToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AdiçõesPorOrdemToolStripMenuItem.Text = "Adições por Ordem"
        '
        'BaixasPorOrdemToolStripMenuItem
        '
        Me.BaixasPorOrdemToolStripMenuItem.Name = "BaixasPorOrdemToolStripMenuItem"
        Me.BaixasPorOrdemToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.BaixasPorOrdemToolStripMenuItem.Text = "Baixas por Ordem"
        '
        'MensaisToolStripMenuItem
        '
        Me.MensaisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BalanceteToolStripMenuItem, Me.ConferênciaDeSaldosPorPeríodoToolStripMenuItem, Me.MovimentaçãoToolStripMenuItem, Me.RazãoContábilToolStripMenuItem, Me.SlipContábilToolStripMenuItem})
        Me.MensaisToolStripMenuItem.Name = "MensaisToolStripMenuItem"
        Me.MensaisToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MensaisToolStripMenuItem.Text = "&Mensais"
        '
        'BalanceteToolStripMenuItem
        '
        Me.BalanceteToolStripMenuItem.Name = "BalanceteToolStripMenuItem"
        Me.BalanceteToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.BalanceteToolStripMenuItem.Text = "&Conferência de Saldos Mensal "
        '
        'ConferênciaDeSaldosPorPeríodoToolStripMenuItem
        '
        Me.ConferênciaDeSaldosPorPeríodoToolStripMenuItem.Name = "ConferênciaDeSaldosPorPeríodoToolStripMenuItem"
        Me.ConferênciaDeSaldosPorPeríodoToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ConferênciaDeSaldosPorPeríodoToolStripMenuItem.Text = "C&onferência de Saldos por Período"
        '
        'MovimentaçãoToolStripMenuItem
        '
        Me.MovimentaçãoToolStripMenuItem.Name = "MovimentaçãoToolStripMenuItem"
        Me.MovimentaçãoToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.MovimentaçãoToolStripMenuItem.Text = "&Movimentação"
        '
        'RazãoContábilToolStripMenuItem
        '
        Me.RazãoContábilToolStripMenuItem.Name = "RazãoContábilToolStripMenuItem"
        Me.RazãoContábilToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.RazãoContábilToolStripMenuItem.Text = "&Razão Contábil"
        '
        'SlipContábilToolStripMenuItem
        '
        Me.SlipContábilToolStripMenuItem.Name = "SlipContábilToolStripMenuItem"
        Me.SlipContábilToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.SlipContábilToolStripMenuItem.Text = "&SLIP Contábil"
        '
        'MenuFerramentas
        '
        Me.MenuFerramentas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuConfiguracoesGerais, Me.MenuConfiguracoesProxy, Me.ToolStripSeparator2, Me.MenuTrocarUsuário, Me.MenuTrocarEmpresa, Me.ToolStripSeparator9, Me.ManutençõesSELTEZAToolStripMenuItem, Me.MenuBancodeDados, Me.mnuTeste})
        Me.MenuFerramentas.Name = "MenuFerramentas"
        Me.MenuFerramentas.Size = New System.Drawing.Size(84, 20)
        Me.MenuFerramentas.Text = "F&erramentas"
        '
        'MenuConfiguracoesGerais
        '
        Me.MenuConfiguracoesGerais.Image = CType(resources.GetObject("MenuConfiguracoesGerais.Image"), System.Drawing.Image)
        Me.MenuConfiguracoesGerais.Name = "MenuConfiguracoesGerais"
        Me.MenuConfiguracoesGerais.Size = New System.Drawing.Size(208, 22)
        Me.MenuConfiguracoesGerais.Text = "Configurações Gerais..."
        '
        'MenuConfiguracoesProxy
        '
        Me.MenuConfiguracoesProxy.Name = "MenuConfiguracoesProxy"
        Me.MenuConfiguracoesProxy.Size = New System.Drawing.Size(208, 22)
        Me.MenuConfiguracoesProxy.Text = "Configurações de Proxy..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        'MenuTrocarUsuário
        '
        Me.MenuTrocarUsuário.Image = CType(resources.GetObject("MenuTrocarUsuário.Image"), System.Drawing.Image)
        Me.MenuTrocarUsuário.Name = "MenuTrocarUsuário"
        Me.MenuTrocarUsuário.Size = New System.Drawing.Size(208, 22)
        Me.MenuTrocarUsuário.Text = "Trocar Usuário"
        '
        'MenuTrocarEmpresa
        '
        Me.MenuTrocarEmpresa.Image = CType(resources.GetObject("MenuTrocarEmpresa.Image"), System.Drawing.Image)
        Me.MenuTrocarEmpresa.Name = "MenuTrocarEmpresa"
        Me.MenuTrocarEmpresa.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.MenuTrocarEmpresa.Size = New System.Drawing.Size(208, 22)
        Me.MenuTrocarEmpresa.Text = "Trocar Empresa"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(205, 6)
        '
        'ManutençõesSELTEZAToolStripMenuItem
        '
        Me.ManutençõesSELTEZAToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoManifestToolStripMenuItem, Me.checkUpdate, Me.SolicitarSuporteToolStripMenuItem, Me.mnuRastreamento, Me.frmHoraOrdem, Me.DeParaContábil2015ToolStripMenuItem, Me.AtualizarEstruturaPadrãoDosMenusToolStripMenuItem, Me.MenuManutenções})
        Me.ManutençõesSELTEZAToolStripMenuItem.Image = CType(resources.GetObject("ManutençõesSELTEZAToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManutençõesSELTEZAToolStripMenuItem.Name = "ManutençõesSELTEZAToolStripMenuItem"
        Me.ManutençõesSELTEZAToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ManutençõesSELTEZAToolStripMenuItem.Text = "&Manutenções SELTEZA"
        '
        'MenuManutenções
        '
        Me.MenuManutenções.Name = "MenuManutenções"
        Me.MenuManutenções.Size = New System.Drawing.Size(222, 22)
        Me.MenuManutenções.Text = "Manutenções"
        '
        'ArquivoManifestToolStripMenuItem
        '
        Me.ArquivoManifestToolStripMenuItem.Name = "ArquivoManifestToolStripMenuItem"
        Me.ArquivoManifestToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ArquivoManifestToolStripMenuItem.Text = "Gerar Arquivo para Atualização"
        '
        'checkUpdate
        '
        Me.checkUpdate.Name = "checkUpdate"
        Me.checkUpdate.Size = New System.Drawing.Size(280, 22)
        Me.checkUpdate.Text = "Verificar atualizações"
        '
        'SolicitarSuporteToolStripMenuItem
        '
        Me.SolicitarSuporteToolStripMenuItem.Name = "SolicitarSuporteToolStripMenuItem"
        Me.SolicitarSuporteToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.SolicitarSuporteToolStripMenuItem.Text = "Solicitar Suporte"
        '
        'mnuRastreamento
        '
        Me.mnuRastreamento.Name = "mnuRastreamento"
        Me.mnuRastreamento.Size = New System.Drawing.Size(280, 22)
        Me.mnuRastreamento.Text = "Rastreamento"
        '
        'frmHoraOrdem
        '
        Me.frmHoraOrdem.Name = "frmHoraOrdem"
        Me.frmHoraOrdem.Size = New System.Drawing.Size(280, 22)
        Me.frmHoraOrdem.Text = "Hora Ordem"
        '
        'DeParaContábil2015ToolStripMenuItem
        '
        Me.DeParaContábil2015ToolStripMenuItem.Name = "DeParaContábil2015ToolStripMenuItem"
        Me.DeParaContábil2015ToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.DeParaContábil2015ToolStripMenuItem.Text = "De/Para Contábil 2015..."
        '
        'AtualizarEstruturaPadrãoDosMenusToolStripMenuItem
        '
        Me.AtualizarEstruturaPadrãoDosMenusToolStripMenuItem.Name = "AtualizarEstruturaPadrãoDosMenusToolStripMenuItem"
        Me.AtualizarEstruturaPadrãoDosMenusToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AtualizarEstruturaPadrãoDosMenusToolStripMenuItem.Text = "Atualizar Estrutura Padrão dos Menus..."
        '
        'MenuBancodeDados
        '
        Me.MenuBancodeDados.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCriarBackUp, Me.MenuRestaurarBackUp, Me.ToolStripSeparator3, Me.MenuParametrosConexao})
        Me.MenuBancodeDados.Image = CType(resources.GetObject("MenuBancodeDados.Image"), System.Drawing.Image)
        Me.MenuBancodeDados.Name = "MenuBancodeDados"
        Me.MenuBancodeDados.Size = New System.Drawing.Size(208, 22)
        Me.MenuBancodeDados.Text = "Banco de Dados"
        '
        'MenuCriarBackUp
        '
        Me.MenuCriarBackUp.Image = CType(resources.GetObject("MenuCriarBackUp.Image"), System.Drawing.Image)
        Me.MenuCriarBackUp.Name = "MenuCriarBackUp"
        Me.MenuCriarBackUp.Size = New System.Drawing.Size(199, 22)
        Me.MenuCriarBackUp.Text = "Criar Back-Up..."
        '
        'MenuRestaurarBackUp
        '
        Me.MenuRestaurarBackUp.Image = CType(resources.GetObject("MenuRestaurarBackUp.Image"), System.Drawing.Image)
        Me.MenuRestaurarBackUp.Name = "MenuRestaurarBackUp"
        Me.MenuRestaurarBackUp.Size = New System.Drawing.Size(199, 22)
        Me.MenuRestaurarBackUp.Text = "Restaurar Back-Up..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(196, 6)
        '
        'MenuParametrosConexao
        '
        Me.MenuParametrosConexao.Image = CType(resources.GetObject("MenuParametrosConexao.Image"), System.Drawing.Image)
        Me.MenuParametrosConexao.Name = "MenuParametrosConexao"
        Me.MenuParametrosConexao.Size = New System.Drawing.Size(199, 22)
        Me.MenuParametrosConexao.Text = "Parâmetros de Conexão"
        '
        'mnuTeste
        '
        Me.mnuTeste.Name = "mnuTeste"
        Me.mnuTeste.Size = New System.Drawing.Size(208, 22)
        Me.mnuTeste.Text = "TESTES"
        Me.mnuTeste.Visible = False
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAjudaVerificarAtualizacoes})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'MenuAjudaVerificarAtualizacoes
        '
        Me.MenuAjudaVerificarAtualizacoes.Image = CType(resources.GetObject("MenuAjudaVerificarAtualizacoes.Image"), System.Drawing.Image)
        Me.MenuAjudaVerificarAtualizacoes.Name = "MenuAjudaVerificarAtualizacoes"
        Me.MenuAjudaVerificarAtualizacoes.Size = New System.Drawing.Size(193, 22)
        Me.MenuAjudaVerificarAtualizacoes.Text = "Verificar atualizações..."
        '
        'labelHost
        '
        Me.labelHost.Name = "labelHost"
        Me.labelHost.Size = New System.Drawing.Size(94, 17)
        Me.labelHost.Text = "Servidor MySQL:"
        '
        'labelHostname
        '
        Me.labelHostname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelHostname.Name = "labelHostname"
        Me.labelHostname.Size = New System.Drawing.Size(12, 17)
        Me.labelHostname.Text = "-"
        '
        'labelSeparador1
        '
        Me.labelSeparador1.Name = "labelSeparador1"
        Me.labelSeparador1.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador1.Text = "     "
        '
        'labelUsuario
        '
        Me.labelUsuario.Name = "labelUsuario"
        Me.labelUsuario.Size = New System.Drawing.Size(50, 17)
        Me.labelUsuario.Text = "Usuário:"
        '
        'labelUsername
        '
        Me.labelUsername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelUsername.Name = "labelUsername"
        Me.labelUsername.Size = New System.Drawing.Size(12, 17)
        Me.labelUsername.Text = "-"
        '
        'labelSeparador2
        '
        Me.labelSeparador2.Name = "labelSeparador2"
        Me.labelSeparador2.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador2.Text = "     "
        '
        'labelEmpresa
        '
        Me.labelEmpresa.Name = "labelEmpresa"
        Me.labelEmpresa.Size = New System.Drawing.Size(55, 17)
        Me.labelEmpresa.Text = "Empresa:"
        '
        'labelNomeEmpresa
        '
        Me.labelNomeEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelNomeEmpresa.Name = "labelNomeEmpresa"
        Me.labelNomeEmpresa.Size = New System.Drawing.Size(12, 17)
        Me.labelNomeEmpresa.Text = "-"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(22, 17)
        Me.ToolStripStatusLabel4.Text = "     "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(59, 17)
        Me.ToolStripStatusLabel1.Text = "Mês/Ano:"
        '
        'labelMesAno
        '
        Me.labelMesAno.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelMesAno.Name = "labelMesAno"
        Me.labelMesAno.Size = New System.Drawing.Size(12, 17)
        Me.labelMesAno.Text = "-"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(22, 17)
        Me.ToolStripStatusLabel2.Text = "     "
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(107, 17)
        Me.ToolStripStatusLabel3.Text = "Modelo da Ordem:"
        '
        'labelOrdem
        '
        Me.labelOrdem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelOrdem.Name = "labelOrdem"
        Me.labelOrdem.Size = New System.Drawing.Size(12, 17)
        Me.labelOrdem.Text = "-"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labelHost, Me.labelHostname, Me.labelSeparador1, Me.labelUsuario, Me.labelUsername, Me.labelSeparador2, Me.labelEmpresa, Me.labelNomeEmpresa, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel1, Me.labelMesAno, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.labelOrdem, Me.labelSeparador5, Me.labelVersao, Me.labelNumeroVersao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 554)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "labelOrdem"
        '
        'labelSeparador5
        '
        Me.labelSeparador5.Name = "labelSeparador5"
        Me.labelSeparador5.Size = New System.Drawing.Size(199, 17)
        Me.labelSeparador5.Spring = True
        Me.labelSeparador5.Text = "     "
        '
        'labelVersao
        '
        Me.labelVersao.Name = "labelVersao"
        Me.labelVersao.Size = New System.Drawing.Size(45, 17)
        Me.labelVersao.Text = "Versão:"
        '
        'labelNumeroVersao
        '
        Me.labelNumeroVersao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelNumeroVersao.Name = "labelNumeroVersao"
        Me.labelNumeroVersao.Size = New System.Drawing.Size(12, 17)
        Me.labelNumeroVersao.Text = "-"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 368.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(784, 530)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 290)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(426, 405)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(348, 115)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox3, 3)
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.TableLayoutPanel1.SetRowSpan(Me.PictureBox3, 2)
        Me.PictureBox3.Size = New System.Drawing.Size(784, 290)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'TimerCheckUpdate
        '
        Me.TimerCheckUpdate.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btCadastroEspelho, Me.btClassificacao, Me.btACOC, Me.ToolStripSeparator4, Me.btLancamentoCusto, Me.btUcsBaixar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 57)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btCadastroEspelho
        '
        Me.btCadastroEspelho.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btCadastroEspelho.Image = CType(resources.GetObject("btCadastroEspelho.Image"), System.Drawing.Image)
        Me.btCadastroEspelho.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btCadastroEspelho.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCadastroEspelho.Name = "btCadastroEspelho"
        Me.btCadastroEspelho.Size = New System.Drawing.Size(52, 52)
        Me.btCadastroEspelho.ToolTipText = "Cadastro de Espelho da Ordem"
        '
        'btClassificacao
        '
        Me.btClassificacao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btClassificacao.Image = CType(resources.GetObject("btClassificacao.Image"), System.Drawing.Image)
        Me.btClassificacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btClassificacao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btClassificacao.Name = "btClassificacao"
        Me.btClassificacao.Size = New System.Drawing.Size(52, 52)
        Me.btClassificacao.ToolTipText = "Cadastro de Classificação de Ordem"
        '
        'btACOC
        '
        Me.btACOC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btACOC.Image = CType(resources.GetObject("btACOC.Image"), System.Drawing.Image)
        Me.btACOC.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btACOC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btACOC.Name = "btACOC"
        Me.btACOC.Size = New System.Drawing.Size(52, 52)
        Me.btACOC.ToolTipText = "Cadastro de Aviso de Conclusão - ACOC"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 55)
        '
        'btLancamentoCusto
        '
        Me.btLancamentoCusto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btLancamentoCusto.Image = CType(resources.GetObject("btLancamentoCusto.Image"), System.Drawing.Image)
        Me.btLancamentoCusto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btLancamentoCusto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btLancamentoCusto.Name = "btLancamentoCusto"
        Me.btLancamentoCusto.Size = New System.Drawing.Size(52, 52)
        Me.btLancamentoCusto.ToolTipText = "Lançamento de Custo"
        '
        'btUcsBaixar
        '
        Me.btUcsBaixar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btUcsBaixar.Image = CType(resources.GetObject("btUcsBaixar.Image"), System.Drawing.Image)
        Me.btUcsBaixar.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.btUcsBaixar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btUcsBaixar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btUcsBaixar.Name = "btUcsBaixar"
        Me.btUcsBaixar.Size = New System.Drawing.Size(54, 54)
        Me.btUcsBaixar.ToolTipText = "UCs a Baixar"
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(784, 576)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.mnuPrincipal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuPrincipal
        Me.Name = "frmPrincipal"
        Me.Text = "Vida.NET - Ordens em Curso"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuPrincipal.ResumeLayout(False)
        Me.mnuPrincipal.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
