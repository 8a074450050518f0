<global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransfereCusto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransfereCusto))
        Me.gbxDados = New System.Windows.Forms.GroupBox
        Me.txtHistorico_origem = New System.Windows.Forms.TextBox
        Me.lblCompl_hist = New System.Windows.Forms.Label
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.lblCusto = New System.Windows.Forms.Label
        Me.txtId_custo = New System.Windows.Forms.TextBox
        Me.txtCod_conta_origem = New System.Windows.Forms.TextBox
        Me.txtId_ordem_origem = New System.Windows.Forms.TextBox
        Me.txtTitulo_origem = New System.Windows.Forms.TextBox
        Me.lblCod_Conta = New System.Windows.Forms.Label
        Me.btnPesCusto = New System.Windows.Forms.Button
        Me.lblSub_ordem = New System.Windows.Forms.Label
        Me.txtSub_ordem_origem = New System.Windows.Forms.TextBox
        Me.lblOrdem = New System.Windows.Forms.Label
        Me.txtCod_tipo_ordem_origem = New System.Windows.Forms.TextBox
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btTransferir = New System.Windows.Forms.ToolStripButton
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.gbxDestino = New System.Windows.Forms.GroupBox
        Me.txtData = New System.Windows.Forms.MaskedTextBox
        Me.lblData = New System.Windows.Forms.Label
        Me.txtHistorico_destino = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtConta_contab_destino = New System.Windows.Forms.TextBox
        Me.txtId_ordem_destino = New System.Windows.Forms.TextBox
        Me.txtTitulo_destino = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnPesOrdemDestino = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSub_ordem_destino = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCod_tipo_ordem_destino = New System.Windows.Forms.TextBox
        Me.txtIdTipoOrdem = New System.Windows.Forms.TextBox
        Me.gbxDados.SuspendLayout()
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxDestino.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtHistorico_origem)
        Me.gbxDados.Controls.Add(Me.lblCompl_hist)
        Me.gbxDados.Controls.Add(Me.lblTitulo)
        Me.gbxDados.Controls.Add(Me.lblCusto)
        Me.gbxDados.Controls.Add(Me.txtId_custo)
        Me.gbxDados.Controls.Add(Me.txtCod_conta_origem)
        Me.gbxDados.Controls.Add(Me.txtId_ordem_origem)
        Me.gbxDados.Controls.Add(Me.txtTitulo_origem)
        Me.gbxDados.Controls.Add(Me.lblCod_Conta)
        Me.gbxDados.Controls.Add(Me.btnPesCusto)
        Me.gbxDados.Controls.Add(Me.lblSub_ordem)
        Me.gbxDados.Controls.Add(Me.txtSub_ordem_origem)
        Me.gbxDados.Controls.Add(Me.lblOrdem)
        Me.gbxDados.Controls.Add(Me.txtCod_tipo_ordem_origem)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(12, 57)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(603, 114)
        Me.gbxDados.TabIndex = 1
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados da Origem"
        '
        'txtHistorico_origem
        '
        Me.txtHistorico_origem.BackColor = System.Drawing.SystemColors.Control
        Me.txtHistorico_origem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico_origem.Location = New System.Drawing.Point(228, 32)
        Me.txtHistorico_origem.MaxLength = 150
        Me.txtHistorico_origem.Name = "txtHistorico_origem"
        Me.txtHistorico_origem.ReadOnly = True
        Me.txtHistorico_origem.Size = New System.Drawing.Size(364, 20)
        Me.txtHistorico_origem.TabIndex = 4
        Me.txtHistorico_origem.TabStop = False
        Me.txtHistorico_origem.Tag = ""
        '
        'lblCompl_hist
        '
        Me.lblCompl_hist.AutoSize = True
        Me.lblCompl_hist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompl_hist.Location = New System.Drawing.Point(171, 35)
        Me.lblCompl_hist.Name = "lblCompl_hist"
        Me.lblCompl_hist.Size = New System.Drawing.Size(51, 13)
        Me.lblCompl_hist.TabIndex = 3
        Me.lblCompl_hist.Tag = ""
        Me.lblCompl_hist.Text = "Histórico:"
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(6, 87)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(38, 13)
        Me.lblTitulo.TabIndex = 12
        Me.lblTitulo.Tag = ""
        Me.lblTitulo.Text = "Título:"
        '
        'lblCusto
        '
        Me.lblCusto.AutoSize = True
        Me.lblCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusto.Location = New System.Drawing.Point(6, 35)
        Me.lblCusto.Name = "lblCusto"
        Me.lblCusto.Size = New System.Drawing.Size(37, 13)
        Me.lblCusto.TabIndex = 0
        Me.lblCusto.Tag = ""
        Me.lblCusto.Text = "Custo:"
        '
        'txtId_custo
        '
        Me.txtId_custo.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_custo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_custo.Location = New System.Drawing.Point(63, 32)
        Me.txtId_custo.MaxLength = 20
        Me.txtId_custo.Name = "txtId_custo"
        Me.txtId_custo.ReadOnly = True
        Me.txtId_custo.Size = New System.Drawing.Size(72, 20)
        Me.txtId_custo.TabIndex = 1
        Me.txtId_custo.TabStop = False
        Me.txtId_custo.Tag = ""
        Me.txtId_custo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCod_conta_origem
        '
        Me.txtCod_conta_origem.BackColor = System.Drawing.SystemColors.Control
        Me.txtCod_conta_origem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_conta_origem.Location = New System.Drawing.Point(461, 58)
        Me.txtCod_conta_origem.MaxLength = 11
        Me.txtCod_conta_origem.Name = "txtCod_conta_origem"
        Me.txtCod_conta_origem.ReadOnly = True
        Me.txtCod_conta_origem.Size = New System.Drawing.Size(131, 20)
        Me.txtCod_conta_origem.TabIndex = 11
        Me.txtCod_conta_origem.TabStop = False
        Me.txtCod_conta_origem.Tag = ""
        Me.txtCod_conta_origem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtId_ordem_origem
        '
        Me.txtId_ordem_origem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_ordem_origem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_ordem_origem.Location = New System.Drawing.Point(63, 58)
        Me.txtId_ordem_origem.Name = "txtId_ordem_origem"
        Me.txtId_ordem_origem.ReadOnly = True
        Me.txtId_ordem_origem.Size = New System.Drawing.Size(57, 20)
        Me.txtId_ordem_origem.TabIndex = 6
        Me.txtId_ordem_origem.TabStop = False
        Me.txtId_ordem_origem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitulo_origem
        '
        Me.txtTitulo_origem.BackColor = System.Drawing.SystemColors.Control
        Me.txtTitulo_origem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo_origem.Location = New System.Drawing.Point(63, 84)
        Me.txtTitulo_origem.MaxLength = 150
        Me.txtTitulo_origem.Name = "txtTitulo_origem"
        Me.txtTitulo_origem.ReadOnly = True
        Me.txtTitulo_origem.Size = New System.Drawing.Size(529, 20)
        Me.txtTitulo_origem.TabIndex = 13
        Me.txtTitulo_origem.TabStop = False
        Me.txtTitulo_origem.Tag = ""
        '
        'lblCod_Conta
        '
        Me.lblCod_Conta.AutoSize = True
        Me.lblCod_Conta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_Conta.Location = New System.Drawing.Point(377, 61)
        Me.lblCod_Conta.Name = "lblCod_Conta"
        Me.lblCod_Conta.Size = New System.Drawing.Size(78, 13)
        Me.lblCod_Conta.TabIndex = 10
        Me.lblCod_Conta.Tag = ""
        Me.lblCod_Conta.Text = "Conta Contáb.:"
        '
        'btnPesCusto
        '
        Me.btnPesCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesCusto.Image = CType(resources.GetObject("btnPesCusto.Image"), System.Drawing.Image)
        Me.btnPesCusto.Location = New System.Drawing.Point(141, 29)
        Me.btnPesCusto.Name = "btnPesCusto"
        Me.btnPesCusto.Size = New System.Drawing.Size(24, 24)
        Me.btnPesCusto.TabIndex = 2
        Me.btnPesCusto.Tag = ""
        Me.btnPesCusto.UseVisualStyleBackColor = True
        '
        'lblSub_ordem
        '
        Me.lblSub_ordem.AutoSize = True
        Me.lblSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub_ordem.Location = New System.Drawing.Point(189, 61)
        Me.lblSub_ordem.Name = "lblSub_ordem"
        Me.lblSub_ordem.Size = New System.Drawing.Size(63, 13)
        Me.lblSub_ordem.TabIndex = 8
        Me.lblSub_ordem.Tag = ""
        Me.lblSub_ordem.Text = "Sub Ordem:"
        '
        'txtSub_ordem_origem
        '
        Me.txtSub_ordem_origem.BackColor = System.Drawing.SystemColors.Control
        Me.txtSub_ordem_origem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub_ordem_origem.Location = New System.Drawing.Point(258, 58)
        Me.txtSub_ordem_origem.MaxLength = 20
        Me.txtSub_ordem_origem.Name = "txtSub_ordem_origem"
        Me.txtSub_ordem_origem.ReadOnly = True
        Me.txtSub_ordem_origem.Size = New System.Drawing.Size(113, 20)
        Me.txtSub_ordem_origem.TabIndex = 9
        Me.txtSub_ordem_origem.TabStop = False
        Me.txtSub_ordem_origem.Tag = ""
        Me.txtSub_ordem_origem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 61)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(41, 13)
        Me.lblOrdem.TabIndex = 5
        Me.lblOrdem.Tag = ""
        Me.lblOrdem.Text = "Ordem:"
        '
        'txtCod_tipo_ordem_origem
        '
        Me.txtCod_tipo_ordem_origem.BackColor = System.Drawing.SystemColors.Control
        Me.txtCod_tipo_ordem_origem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_ordem_origem.Location = New System.Drawing.Point(126, 58)
        Me.txtCod_tipo_ordem_origem.MaxLength = 11
        Me.txtCod_tipo_ordem_origem.Name = "txtCod_tipo_ordem_origem"
        Me.txtCod_tipo_ordem_origem.ReadOnly = True
        Me.txtCod_tipo_ordem_origem.Size = New System.Drawing.Size(57, 20)
        Me.txtCod_tipo_ordem_origem.TabIndex = 7
        Me.txtCod_tipo_ordem_origem.TabStop = False
        Me.txtCod_tipo_ordem_origem.Tag = ""
        Me.txtCod_tipo_ordem_origem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btTransferir, Me.menuSeparador2, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(627, 54)
        Me.tstPrincipalForm.TabIndex = 0
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btTransferir
        '
        Me.btTransferir.Image = CType(resources.GetObject("btTransferir.Image"), System.Drawing.Image)
        Me.btTransferir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btTransferir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btTransferir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btTransferir.Name = "btTransferir"
        Me.btTransferir.Size = New System.Drawing.Size(61, 51)
        Me.btTransferir.Text = "&Transferir"
        Me.btTransferir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btTransferir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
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
        'gbxDestino
        '
        Me.gbxDestino.Controls.Add(Me.txtIdTipoOrdem)
        Me.gbxDestino.Controls.Add(Me.txtData)
        Me.gbxDestino.Controls.Add(Me.lblData)
        Me.gbxDestino.Controls.Add(Me.txtHistorico_destino)
        Me.gbxDestino.Controls.Add(Me.Label1)
        Me.gbxDestino.Controls.Add(Me.Label2)
        Me.gbxDestino.Controls.Add(Me.txtConta_contab_destino)
        Me.gbxDestino.Controls.Add(Me.txtId_ordem_destino)
        Me.gbxDestino.Controls.Add(Me.txtTitulo_destino)
        Me.gbxDestino.Controls.Add(Me.Label4)
        Me.gbxDestino.Controls.Add(Me.btnPesOrdemDestino)
        Me.gbxDestino.Controls.Add(Me.Label5)
        Me.gbxDestino.Controls.Add(Me.txtSub_ordem_destino)
        Me.gbxDestino.Controls.Add(Me.Label6)
        Me.gbxDestino.Controls.Add(Me.txtCod_tipo_ordem_destino)
        Me.gbxDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDestino.Location = New System.Drawing.Point(12, 177)
        Me.gbxDestino.Name = "gbxDestino"
        Me.gbxDestino.Size = New System.Drawing.Size(603, 145)
        Me.gbxDestino.TabIndex = 2
        Me.gbxDestino.TabStop = False
        Me.gbxDestino.Text = "Dados de Destino"
        '
        'txtData
        '
        Me.txtData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.HidePromptOnLeave = True
        Me.txtData.Location = New System.Drawing.Point(63, 28)
        Me.txtData.Mask = "00/00/0000"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(75, 20)
        Me.txtData.TabIndex = 1
        Me.txtData.Tag = "TODAS"
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(6, 31)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(33, 13)
        Me.lblData.TabIndex = 0
        Me.lblData.Tag = "TODAS"
        Me.lblData.Text = "Data:"
        '
        'txtHistorico_destino
        '
        Me.txtHistorico_destino.BackColor = System.Drawing.SystemColors.Control
        Me.txtHistorico_destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistorico_destino.Location = New System.Drawing.Point(63, 106)
        Me.txtHistorico_destino.MaxLength = 150
        Me.txtHistorico_destino.Name = "txtHistorico_destino"
        Me.txtHistorico_destino.ReadOnly = True
        Me.txtHistorico_destino.Size = New System.Drawing.Size(529, 20)
        Me.txtHistorico_destino.TabIndex = 13
        Me.txtHistorico_destino.TabStop = False
        Me.txtHistorico_destino.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Tag = ""
        Me.Label1.Text = "Histórico:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Tag = ""
        Me.Label2.Text = "Título:"
        '
        'txtConta_contab_destino
        '
        Me.txtConta_contab_destino.BackColor = System.Drawing.SystemColors.Control
        Me.txtConta_contab_destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConta_contab_destino.Location = New System.Drawing.Point(439, 54)
        Me.txtConta_contab_destino.MaxLength = 11
        Me.txtConta_contab_destino.Name = "txtConta_contab_destino"
        Me.txtConta_contab_destino.ReadOnly = True
        Me.txtConta_contab_destino.Size = New System.Drawing.Size(153, 20)
        Me.txtConta_contab_destino.TabIndex = 9
        Me.txtConta_contab_destino.TabStop = False
        Me.txtConta_contab_destino.Tag = ""
        Me.txtConta_contab_destino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtId_ordem_destino
        '
        Me.txtId_ordem_destino.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_ordem_destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_ordem_destino.Location = New System.Drawing.Point(141, 28)
        Me.txtId_ordem_destino.Name = "txtId_ordem_destino"
        Me.txtId_ordem_destino.ReadOnly = True
        Me.txtId_ordem_destino.Size = New System.Drawing.Size(57, 20)
        Me.txtId_ordem_destino.TabIndex = 3
        Me.txtId_ordem_destino.TabStop = False
        Me.txtId_ordem_destino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_ordem_destino.Visible = False
        '
        'txtTitulo_destino
        '
        Me.txtTitulo_destino.BackColor = System.Drawing.SystemColors.Control
        Me.txtTitulo_destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo_destino.Location = New System.Drawing.Point(63, 80)
        Me.txtTitulo_destino.MaxLength = 150
        Me.txtTitulo_destino.Name = "txtTitulo_destino"
        Me.txtTitulo_destino.ReadOnly = True
        Me.txtTitulo_destino.Size = New System.Drawing.Size(529, 20)
        Me.txtTitulo_destino.TabIndex = 11
        Me.txtTitulo_destino.TabStop = False
        Me.txtTitulo_destino.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(355, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Tag = ""
        Me.Label4.Text = "Conta Contáb.:"
        '
        'btnPesOrdemDestino
        '
        Me.btnPesOrdemDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesOrdemDestino.Image = CType(resources.GetObject("btnPesOrdemDestino.Image"), System.Drawing.Image)
        Me.btnPesOrdemDestino.Location = New System.Drawing.Point(126, 51)
        Me.btnPesOrdemDestino.Name = "btnPesOrdemDestino"
        Me.btnPesOrdemDestino.Size = New System.Drawing.Size(24, 24)
        Me.btnPesOrdemDestino.TabIndex = 5
        Me.btnPesOrdemDestino.Tag = ""
        Me.btnPesOrdemDestino.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(156, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Tag = ""
        Me.Label5.Text = "Sub Ordem:"
        '
        'txtSub_ordem_destino
        '
        Me.txtSub_ordem_destino.BackColor = System.Drawing.SystemColors.Control
        Me.txtSub_ordem_destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub_ordem_destino.Location = New System.Drawing.Point(225, 54)
        Me.txtSub_ordem_destino.MaxLength = 20
        Me.txtSub_ordem_destino.Name = "txtSub_ordem_destino"
        Me.txtSub_ordem_destino.ReadOnly = True
        Me.txtSub_ordem_destino.Size = New System.Drawing.Size(124, 20)
        Me.txtSub_ordem_destino.TabIndex = 7
        Me.txtSub_ordem_destino.TabStop = False
        Me.txtSub_ordem_destino.Tag = ""
        Me.txtSub_ordem_destino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Tag = ""
        Me.Label6.Text = "Ordem:"
        '
        'txtCod_tipo_ordem_destino
        '
        Me.txtCod_tipo_ordem_destino.BackColor = System.Drawing.SystemColors.Control
        Me.txtCod_tipo_ordem_destino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_ordem_destino.Location = New System.Drawing.Point(63, 54)
        Me.txtCod_tipo_ordem_destino.MaxLength = 11
        Me.txtCod_tipo_ordem_destino.Name = "txtCod_tipo_ordem_destino"
        Me.txtCod_tipo_ordem_destino.ReadOnly = True
        Me.txtCod_tipo_ordem_destino.Size = New System.Drawing.Size(57, 20)
        Me.txtCod_tipo_ordem_destino.TabIndex = 4
        Me.txtCod_tipo_ordem_destino.TabStop = False
        Me.txtCod_tipo_ordem_destino.Tag = ""
        Me.txtCod_tipo_ordem_destino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdTipoOrdem
        '
        Me.txtIdTipoOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.txtIdTipoOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdTipoOrdem.Location = New System.Drawing.Point(204, 28)
        Me.txtIdTipoOrdem.Name = "txtIdTipoOrdem"
        Me.txtIdTipoOrdem.ReadOnly = True
        Me.txtIdTipoOrdem.Size = New System.Drawing.Size(57, 20)
        Me.txtIdTipoOrdem.TabIndex = 14
        Me.txtIdTipoOrdem.TabStop = False
        Me.txtIdTipoOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIdTipoOrdem.Visible = False
        '
        'frmTransfereCusto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 334)
        Me.Controls.Add(Me.gbxDestino)
        Me.Controls.Add(Me.gbxDados)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmTransfereCusto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transferência de Custos"
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxDestino.ResumeLayout(False)
        Me.gbxDestino.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    Friend WithEvents txtCod_conta_origem As System.Windows.Forms.TextBox
    Friend WithEvents txtId_ordem_origem As System.Windows.Forms.TextBox
    Friend WithEvents txtTitulo_origem As System.Windows.Forms.TextBox
    Friend WithEvents lblCod_Conta As System.Windows.Forms.Label
    Friend WithEvents btnPesCusto As System.Windows.Forms.Button
    Friend WithEvents lblSub_ordem As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem_origem As System.Windows.Forms.TextBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_tipo_ordem_origem As System.Windows.Forms.TextBox
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btTransferir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCusto As System.Windows.Forms.Label
    Friend WithEvents txtId_custo As System.Windows.Forms.TextBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents txtHistorico_origem As System.Windows.Forms.TextBox
    Friend WithEvents lblCompl_hist As System.Windows.Forms.Label
    Friend WithEvents gbxDestino As System.Windows.Forms.GroupBox
    Friend WithEvents txtHistorico_destino As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtConta_contab_destino As System.Windows.Forms.TextBox
    Friend WithEvents txtId_ordem_destino As System.Windows.Forms.TextBox
    Friend WithEvents txtTitulo_destino As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnPesOrdemDestino As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem_destino As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCod_tipo_ordem_destino As System.Windows.Forms.TextBox
    Friend WithEvents txtData As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents txtIdTipoOrdem As System.Windows.Forms.TextBox
End Class
