<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadContabilizacao
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadContabilizacao))
        Me.gbxDados = New System.Windows.Forms.GroupBox
        Me.txtConta = New System.Windows.Forms.MaskedTextBox
        Me.btExcluirCredito = New System.Windows.Forms.Button
        Me.btExcluirDebito = New System.Windows.Forms.Button
        Me.lvCredito = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lvDebito = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lblTipo_custo = New System.Windows.Forms.Label
        Me.cbxTipo_custo = New System.Windows.Forms.ComboBox
        Me.txtDescr_hp = New System.Windows.Forms.TextBox
        Me.btPesHP = New System.Windows.Forms.Button
        Me.txtId_hp = New System.Windows.Forms.TextBox
        Me.lblId_hp = New System.Windows.Forms.Label
        Me.txtId_tipo_ordem = New System.Windows.Forms.TextBox
        Me.btPesOrdem = New System.Windows.Forms.Button
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox
        Me.txtCod_ordem = New System.Windows.Forms.MaskedTextBox
        Me.lblCod_conta = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lblId_contrato = New System.Windows.Forms.Label
        Me.btExcluir = New System.Windows.Forms.ToolStripButton
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator
        Me.btSalvar = New System.Windows.Forms.ToolStripButton
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.gbxFiltro = New System.Windows.Forms.GroupBox
        Me.btFiltrar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbxTipo = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFiltro = New System.Windows.Forms.TextBox
        Me.lvFiltro = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.gbxDados.SuspendLayout()
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtConta)
        Me.gbxDados.Controls.Add(Me.btExcluirCredito)
        Me.gbxDados.Controls.Add(Me.btExcluirDebito)
        Me.gbxDados.Controls.Add(Me.lvCredito)
        Me.gbxDados.Controls.Add(Me.lvDebito)
        Me.gbxDados.Controls.Add(Me.lblTipo_custo)
        Me.gbxDados.Controls.Add(Me.cbxTipo_custo)
        Me.gbxDados.Controls.Add(Me.txtDescr_hp)
        Me.gbxDados.Controls.Add(Me.btPesHP)
        Me.gbxDados.Controls.Add(Me.txtId_hp)
        Me.gbxDados.Controls.Add(Me.lblId_hp)
        Me.gbxDados.Controls.Add(Me.txtId_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.btPesOrdem)
        Me.gbxDados.Controls.Add(Me.txtDescr_ordem)
        Me.gbxDados.Controls.Add(Me.txtCod_ordem)
        Me.gbxDados.Controls.Add(Me.lblCod_conta)
        Me.gbxDados.Controls.Add(Me.txtId)
        Me.gbxDados.Controls.Add(Me.lblId_contrato)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(12, 57)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(466, 328)
        Me.gbxDados.TabIndex = 1
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados do Contrato"
        '
        'txtConta
        '
        Me.txtConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConta.Location = New System.Drawing.Point(348, 50)
        Me.txtConta.Name = "txtConta"
        Me.txtConta.ReadOnly = True
        Me.txtConta.Size = New System.Drawing.Size(100, 20)
        Me.txtConta.TabIndex = 18
        Me.txtConta.TabStop = False
        Me.txtConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btExcluirCredito
        '
        Me.btExcluirCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirCredito.Location = New System.Drawing.Point(375, 302)
        Me.btExcluirCredito.Name = "btExcluirCredito"
        Me.btExcluirCredito.Size = New System.Drawing.Size(75, 20)
        Me.btExcluirCredito.TabIndex = 16
        Me.btExcluirCredito.Text = "Excluir"
        Me.btExcluirCredito.UseVisualStyleBackColor = True
        '
        'btExcluirDebito
        '
        Me.btExcluirDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcluirDebito.Location = New System.Drawing.Point(187, 302)
        Me.btExcluirDebito.Name = "btExcluirDebito"
        Me.btExcluirDebito.Size = New System.Drawing.Size(75, 20)
        Me.btExcluirDebito.TabIndex = 15
        Me.btExcluirDebito.Text = "Excluir"
        Me.btExcluirDebito.UseVisualStyleBackColor = True
        '
        'lvCredito
        '
        Me.lvCredito.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCredito.FullRowSelect = True
        Me.lvCredito.Location = New System.Drawing.Point(268, 129)
        Me.lvCredito.MultiSelect = False
        Me.lvCredito.Name = "lvCredito"
        Me.lvCredito.Size = New System.Drawing.Size(182, 167)
        Me.lvCredito.TabIndex = 14
        Me.lvCredito.UseCompatibleStateImageBehavior = False
        Me.lvCredito.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Contas de Crédito"
        Me.ColumnHeader2.Width = 159
        '
        'lvDebito
        '
        Me.lvDebito.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDebito.FullRowSelect = True
        Me.lvDebito.Location = New System.Drawing.Point(80, 129)
        Me.lvDebito.MultiSelect = False
        Me.lvDebito.Name = "lvDebito"
        Me.lvDebito.Size = New System.Drawing.Size(182, 167)
        Me.lvDebito.TabIndex = 13
        Me.lvDebito.UseCompatibleStateImageBehavior = False
        Me.lvDebito.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Contas de Débito"
        Me.ColumnHeader1.Width = 159
        '
        'lblTipo_custo
        '
        Me.lblTipo_custo.AutoSize = True
        Me.lblTipo_custo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo_custo.Location = New System.Drawing.Point(6, 105)
        Me.lblTipo_custo.Name = "lblTipo_custo"
        Me.lblTipo_custo.Size = New System.Drawing.Size(61, 13)
        Me.lblTipo_custo.TabIndex = 11
        Me.lblTipo_custo.Tag = ""
        Me.lblTipo_custo.Text = "Tipo Custo:"
        '
        'cbxTipo_custo
        '
        Me.cbxTipo_custo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo_custo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipo_custo.FormattingEnabled = True
        Me.cbxTipo_custo.Location = New System.Drawing.Point(80, 102)
        Me.cbxTipo_custo.Name = "cbxTipo_custo"
        Me.cbxTipo_custo.Size = New System.Drawing.Size(182, 21)
        Me.cbxTipo_custo.TabIndex = 12
        '
        'txtDescr_hp
        '
        Me.txtDescr_hp.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_hp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_hp.Location = New System.Drawing.Point(169, 76)
        Me.txtDescr_hp.MaxLength = 150
        Me.txtDescr_hp.Name = "txtDescr_hp"
        Me.txtDescr_hp.ReadOnly = True
        Me.txtDescr_hp.Size = New System.Drawing.Size(281, 20)
        Me.txtDescr_hp.TabIndex = 10
        Me.txtDescr_hp.TabStop = False
        Me.txtDescr_hp.Tag = "ODI "
        '
        'btPesHP
        '
        Me.btPesHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesHP.Image = CType(resources.GetObject("btPesHP.Image"), System.Drawing.Image)
        Me.btPesHP.Location = New System.Drawing.Point(139, 73)
        Me.btPesHP.Name = "btPesHP"
        Me.btPesHP.Size = New System.Drawing.Size(24, 24)
        Me.btPesHP.TabIndex = 9
        Me.btPesHP.TabStop = False
        Me.btPesHP.Tag = "ODI "
        Me.btPesHP.UseVisualStyleBackColor = True
        '
        'txtId_hp
        '
        Me.txtId_hp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_hp.Location = New System.Drawing.Point(80, 76)
        Me.txtId_hp.MaxLength = 50
        Me.txtId_hp.Name = "txtId_hp"
        Me.txtId_hp.Size = New System.Drawing.Size(53, 20)
        Me.txtId_hp.TabIndex = 8
        Me.txtId_hp.Tag = "ODI "
        Me.txtId_hp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblId_hp
        '
        Me.lblId_hp.AutoSize = True
        Me.lblId_hp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_hp.Location = New System.Drawing.Point(6, 79)
        Me.lblId_hp.Name = "lblId_hp"
        Me.lblId_hp.Size = New System.Drawing.Size(68, 13)
        Me.lblId_hp.TabIndex = 7
        Me.lblId_hp.Tag = "ODI "
        Me.lblId_hp.Text = "Hist. Padrão:"
        '
        'txtId_tipo_ordem
        '
        Me.txtId_tipo_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_ordem.Location = New System.Drawing.Point(395, 24)
        Me.txtId_tipo_ordem.Name = "txtId_tipo_ordem"
        Me.txtId_tipo_ordem.ReadOnly = True
        Me.txtId_tipo_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtId_tipo_ordem.TabIndex = 2
        Me.txtId_tipo_ordem.TabStop = False
        Me.txtId_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_tipo_ordem.Visible = False
        '
        'btPesOrdem
        '
        Me.btPesOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesOrdem.Image = CType(resources.GetObject("btPesOrdem.Image"), System.Drawing.Image)
        Me.btPesOrdem.Location = New System.Drawing.Point(139, 47)
        Me.btPesOrdem.Name = "btPesOrdem"
        Me.btPesOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesOrdem.TabIndex = 5
        Me.btPesOrdem.TabStop = False
        Me.btPesOrdem.UseVisualStyleBackColor = True
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(169, 50)
        Me.txtDescr_ordem.MaxLength = 150
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(173, 20)
        Me.txtDescr_ordem.TabIndex = 6
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = ""
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_ordem.Location = New System.Drawing.Point(80, 50)
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.ReadOnly = True
        Me.txtCod_ordem.Size = New System.Drawing.Size(53, 20)
        Me.txtCod_ordem.TabIndex = 4
        Me.txtCod_ordem.TabStop = False
        Me.txtCod_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_conta
        '
        Me.lblCod_conta.AutoSize = True
        Me.lblCod_conta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_conta.Location = New System.Drawing.Point(6, 53)
        Me.lblCod_conta.Name = "lblCod_conta"
        Me.lblCod_conta.Size = New System.Drawing.Size(41, 13)
        Me.lblCod_conta.TabIndex = 3
        Me.lblCod_conta.Text = "Ordem:"
        '
        'txtId
        '
        Me.txtId.BackColor = System.Drawing.SystemColors.Control
        Me.txtId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId.Location = New System.Drawing.Point(80, 24)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(53, 20)
        Me.txtId.TabIndex = 1
        Me.txtId.TabStop = False
        Me.txtId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblId_contrato
        '
        Me.lblId_contrato.AutoSize = True
        Me.lblId_contrato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_contrato.Location = New System.Drawing.Point(6, 27)
        Me.lblId_contrato.Name = "lblId_contrato"
        Me.lblId_contrato.Size = New System.Drawing.Size(19, 13)
        Me.lblId_contrato.TabIndex = 0
        Me.lblId_contrato.Text = "Id:"
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(729, 54)
        Me.tstPrincipalForm.TabIndex = 0
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbxFiltro
        '
        Me.gbxFiltro.Controls.Add(Me.btFiltrar)
        Me.gbxFiltro.Controls.Add(Me.Label2)
        Me.gbxFiltro.Controls.Add(Me.cbxTipo)
        Me.gbxFiltro.Controls.Add(Me.Label1)
        Me.gbxFiltro.Controls.Add(Me.txtFiltro)
        Me.gbxFiltro.Controls.Add(Me.lvFiltro)
        Me.gbxFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxFiltro.Location = New System.Drawing.Point(484, 57)
        Me.gbxFiltro.Name = "gbxFiltro"
        Me.gbxFiltro.Size = New System.Drawing.Size(234, 328)
        Me.gbxFiltro.TabIndex = 14
        Me.gbxFiltro.TabStop = False
        Me.gbxFiltro.Text = "Filtro de Contas"
        '
        'btFiltrar
        '
        Me.btFiltrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFiltrar.Image = CType(resources.GetObject("btFiltrar.Image"), System.Drawing.Image)
        Me.btFiltrar.Location = New System.Drawing.Point(142, 42)
        Me.btFiltrar.Name = "btFiltrar"
        Me.btFiltrar.Size = New System.Drawing.Size(24, 24)
        Me.btFiltrar.TabIndex = 132
        Me.btFiltrar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Tag = ""
        Me.Label2.Text = "Tipo:"
        '
        'cbxTipo
        '
        Me.cbxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipo.FormattingEnabled = True
        Me.cbxTipo.Items.AddRange(New Object() {"DÉBITO", "CRÉDITO"})
        Me.cbxTipo.Location = New System.Drawing.Point(44, 45)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(92, 21)
        Me.cbxTipo.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Tag = ""
        Me.Label1.Text = "Filtro:"
        '
        'txtFiltro
        '
        Me.txtFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFiltro.Location = New System.Drawing.Point(44, 19)
        Me.txtFiltro.MaxLength = 50
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(184, 20)
        Me.txtFiltro.TabIndex = 9
        Me.txtFiltro.Tag = "ODI "
        Me.txtFiltro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lvFiltro
        '
        Me.lvFiltro.CheckBoxes = True
        Me.lvFiltro.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lvFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFiltro.FullRowSelect = True
        Me.lvFiltro.Location = New System.Drawing.Point(9, 72)
        Me.lvFiltro.MultiSelect = False
        Me.lvFiltro.Name = "lvFiltro"
        Me.lvFiltro.Size = New System.Drawing.Size(219, 250)
        Me.lvFiltro.TabIndex = 1
        Me.lvFiltro.UseCompatibleStateImageBehavior = False
        Me.lvFiltro.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Conta"
        Me.ColumnHeader3.Width = 178
        '
        'frmCadContabilizacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 393)
        Me.Controls.Add(Me.gbxFiltro)
        Me.Controls.Add(Me.gbxDados)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadContabilizacao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Contabilização"
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxFiltro.ResumeLayout(False)
        Me.gbxFiltro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lblId_contrato As System.Windows.Forms.Label
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtId_tipo_ordem As System.Windows.Forms.TextBox
    Friend WithEvents btPesOrdem As System.Windows.Forms.Button
    Friend WithEvents txtDescr_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtCod_ordem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblCod_conta As System.Windows.Forms.Label
    Friend WithEvents txtDescr_hp As System.Windows.Forms.TextBox
    Friend WithEvents btPesHP As System.Windows.Forms.Button
    Friend WithEvents txtId_hp As System.Windows.Forms.TextBox
    Friend WithEvents lblId_hp As System.Windows.Forms.Label
    Friend WithEvents lblTipo_custo As System.Windows.Forms.Label
    Friend WithEvents cbxTipo_custo As System.Windows.Forms.ComboBox
    Friend WithEvents gbxFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents cbxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents lvFiltro As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btFiltrar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvDebito As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvCredito As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btExcluirCredito As System.Windows.Forms.Button
    Friend WithEvents btExcluirDebito As System.Windows.Forms.Button
    Friend WithEvents txtConta As System.Windows.Forms.MaskedTextBox
End Class
