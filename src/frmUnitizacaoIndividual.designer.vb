Partial Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUnitizacaoIndividual))
        Me.gbxDados = New System.Windows.Forms.GroupBox
        Me.txtIdPrincipal = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtSequencia = New System.Windows.Forms.TextBox
        Me.cbxCredito = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNum_patrimonial = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cbxDebito = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtNomeUC = New System.Windows.Forms.TextBox
        Me.txtId_tipo_ordem = New System.Windows.Forms.TextBox
        Me.txtDocto = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtId_ordem = New System.Windows.Forms.TextBox
        Me.cbxConta = New System.Windows.Forms.ComboBox
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox
        Me.lblCod_Conta = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtA6 = New System.Windows.Forms.TextBox
        Me.txtCM3 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btPesOrdem = New System.Windows.Forms.Button
        Me.txtDescriCM3 = New System.Windows.Forms.TextBox
        Me.lblA6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblSub_ordem = New System.Windows.Forms.Label
        Me.txtCM2 = New System.Windows.Forms.TextBox
        Me.btPesA6 = New System.Windows.Forms.Button
        Me.txtId_tipo_instalacao = New System.Windows.Forms.TextBox
        Me.txtDescriCM2 = New System.Windows.Forms.TextBox
        Me.txtSub_ordem = New System.Windows.Forms.TextBox
        Me.txtDescrInstalacao = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblOrdem = New System.Windows.Forms.Label
        Me.txtDescri_a6 = New System.Windows.Forms.TextBox
        Me.txtCM1 = New System.Windows.Forms.TextBox
        Me.txtDescriCM1 = New System.Windows.Forms.TextBox
        Me.txtCod_ordem = New System.Windows.Forms.TextBox
        Me.txtA5 = New System.Windows.Forms.TextBox
        Me.lblA5 = New System.Windows.Forms.Label
        Me.btPesA5 = New System.Windows.Forms.Button
        Me.txtDescri_a5 = New System.Windows.Forms.TextBox
        Me.txtA4 = New System.Windows.Forms.TextBox
        Me.lblA4 = New System.Windows.Forms.Label
        Me.btPesA4 = New System.Windows.Forms.Button
        Me.txtDescri_a4 = New System.Windows.Forms.TextBox
        Me.txtA3 = New System.Windows.Forms.TextBox
        Me.lblA3 = New System.Windows.Forms.Label
        Me.btPesA3 = New System.Windows.Forms.Button
        Me.txtDescri_a3 = New System.Windows.Forms.TextBox
        Me.txtA2 = New System.Windows.Forms.TextBox
        Me.lblA2 = New System.Windows.Forms.Label
        Me.btPesA2 = New System.Windows.Forms.Button
        Me.txtDescri_a2 = New System.Windows.Forms.TextBox
        Me.txtCod_tipo_bem = New System.Windows.Forms.TextBox
        Me.lblCod_tipo_bem = New System.Windows.Forms.Label
        Me.btPesTipoBem = New System.Windows.Forms.Button
        Me.txtDescri_bem = New System.Windows.Forms.TextBox
        Me.txtCod_tipo_uc = New System.Windows.Forms.TextBox
        Me.lblCod_tipo_uc = New System.Windows.Forms.Label
        Me.btPesTipoUC = New System.Windows.Forms.Button
        Me.txtDescri_uc = New System.Windows.Forms.TextBox
        Me.lblForma_cadast = New System.Windows.Forms.Label
        Me.cbxForma_cadast = New System.Windows.Forms.ComboBox
        Me.txtId_material_unitizado = New System.Windows.Forms.TextBox
        Me.lblId = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNomeUAR = New System.Windows.Forms.TextBox
        Me.txtId_uar = New System.Windows.Forms.TextBox
        Me.btPesUAR = New System.Windows.Forms.Button
        Me.txtDescri_uar = New System.Windows.Forms.TextBox
        Me.txtValor = New System.Windows.Forms.TextBox
        Me.lblUAR = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQtdade = New System.Windows.Forms.TextBox
        Me.lblValor = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtData_imob = New System.Windows.Forms.MaskedTextBox
        Me.txtUnidade = New System.Windows.Forms.TextBox
        Me.lblData = New System.Windows.Forms.Label
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btExcluir = New System.Windows.Forms.ToolStripButton
        Me.btSalvar = New System.Windows.Forms.ToolStripButton
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btAtualizarUAR = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbxOrigem = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.gbxPartDoacoes = New System.Windows.Forms.GroupBox
        Me.txtUniversalizacao = New System.Windows.Forms.TextBox
        Me.lblUniversalizacao = New System.Windows.Forms.Label
        Me.txtOutros = New System.Windows.Forms.TextBox
        Me.lblOutros = New System.Windows.Forms.Label
        Me.txtPesq_desenv = New System.Windows.Forms.TextBox
        Me.lblPesq_desenv = New System.Windows.Forms.Label
        Me.txtPee = New System.Windows.Forms.TextBox
        Me.lblPee = New System.Windows.Forms.Label
        Me.txtDoacoes_subvencoes = New System.Windows.Forms.TextBox
        Me.lblDoacoesSubvencoes = New System.Windows.Forms.Label
        Me.txtPart_fin_cons = New System.Windows.Forms.TextBox
        Me.lblPart_fin_cons = New System.Windows.Forms.Label
        Me.txtUniao_est_mun = New System.Windows.Forms.TextBox
        Me.lblUniao_est_mun = New System.Windows.Forms.Label
        Me.txtDescricao_completa = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtAno = New System.Windows.Forms.TextBox
        Me.txtModelo = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtNum_serie = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFabricante = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLocalizacao = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.gbxDados.SuspendLayout()
        Me.tstPrincipalForm.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbxPartDoacoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtIdPrincipal)
        Me.gbxDados.Controls.Add(Me.Label21)
        Me.gbxDados.Controls.Add(Me.txtSequencia)
        Me.gbxDados.Controls.Add(Me.cbxCredito)
        Me.gbxDados.Controls.Add(Me.Label9)
        Me.gbxDados.Controls.Add(Me.txtNum_patrimonial)
        Me.gbxDados.Controls.Add(Me.Label15)
        Me.gbxDados.Controls.Add(Me.Label6)
        Me.gbxDados.Controls.Add(Me.Label13)
        Me.gbxDados.Controls.Add(Me.cbxDebito)
        Me.gbxDados.Controls.Add(Me.Label5)
        Me.gbxDados.Controls.Add(Me.txtNomeUC)
        Me.gbxDados.Controls.Add(Me.txtId_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.txtDocto)
        Me.gbxDados.Controls.Add(Me.Label3)
        Me.gbxDados.Controls.Add(Me.txtId_ordem)
        Me.gbxDados.Controls.Add(Me.cbxConta)
        Me.gbxDados.Controls.Add(Me.txtDescr_ordem)
        Me.gbxDados.Controls.Add(Me.lblCod_Conta)
        Me.gbxDados.Controls.Add(Me.Label12)
        Me.gbxDados.Controls.Add(Me.txtA6)
        Me.gbxDados.Controls.Add(Me.txtCM3)
        Me.gbxDados.Controls.Add(Me.Label16)
        Me.gbxDados.Controls.Add(Me.btPesOrdem)
        Me.gbxDados.Controls.Add(Me.txtDescriCM3)
        Me.gbxDados.Controls.Add(Me.lblA6)
        Me.gbxDados.Controls.Add(Me.Label11)
        Me.gbxDados.Controls.Add(Me.lblSub_ordem)
        Me.gbxDados.Controls.Add(Me.txtCM2)
        Me.gbxDados.Controls.Add(Me.btPesA6)
        Me.gbxDados.Controls.Add(Me.txtId_tipo_instalacao)
        Me.gbxDados.Controls.Add(Me.txtDescriCM2)
        Me.gbxDados.Controls.Add(Me.txtSub_ordem)
        Me.gbxDados.Controls.Add(Me.txtDescrInstalacao)
        Me.gbxDados.Controls.Add(Me.Label10)
        Me.gbxDados.Controls.Add(Me.lblOrdem)
        Me.gbxDados.Controls.Add(Me.txtDescri_a6)
        Me.gbxDados.Controls.Add(Me.txtCM1)
        Me.gbxDados.Controls.Add(Me.txtDescriCM1)
        Me.gbxDados.Controls.Add(Me.txtCod_ordem)
        Me.gbxDados.Controls.Add(Me.txtA5)
        Me.gbxDados.Controls.Add(Me.lblA5)
        Me.gbxDados.Controls.Add(Me.btPesA5)
        Me.gbxDados.Controls.Add(Me.txtDescri_a5)
        Me.gbxDados.Controls.Add(Me.txtA4)
        Me.gbxDados.Controls.Add(Me.lblA4)
        Me.gbxDados.Controls.Add(Me.btPesA4)
        Me.gbxDados.Controls.Add(Me.txtDescri_a4)
        Me.gbxDados.Controls.Add(Me.txtA3)
        Me.gbxDados.Controls.Add(Me.lblA3)
        Me.gbxDados.Controls.Add(Me.btPesA3)
        Me.gbxDados.Controls.Add(Me.txtDescri_a3)
        Me.gbxDados.Controls.Add(Me.txtA2)
        Me.gbxDados.Controls.Add(Me.lblA2)
        Me.gbxDados.Controls.Add(Me.btPesA2)
        Me.gbxDados.Controls.Add(Me.txtDescri_a2)
        Me.gbxDados.Controls.Add(Me.txtCod_tipo_bem)
        Me.gbxDados.Controls.Add(Me.lblCod_tipo_bem)
        Me.gbxDados.Controls.Add(Me.btPesTipoBem)
        Me.gbxDados.Controls.Add(Me.txtDescri_bem)
        Me.gbxDados.Controls.Add(Me.txtCod_tipo_uc)
        Me.gbxDados.Controls.Add(Me.lblCod_tipo_uc)
        Me.gbxDados.Controls.Add(Me.btPesTipoUC)
        Me.gbxDados.Controls.Add(Me.txtDescri_uc)
        Me.gbxDados.Controls.Add(Me.lblForma_cadast)
        Me.gbxDados.Controls.Add(Me.cbxForma_cadast)
        Me.gbxDados.Controls.Add(Me.txtId_material_unitizado)
        Me.gbxDados.Controls.Add(Me.lblId)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(6, 6)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(677, 440)
        Me.gbxDados.TabIndex = 0
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados Principais"
        '
        'txtIdPrincipal
        '
        Me.txtIdPrincipal.BackColor = System.Drawing.SystemColors.Control
        Me.txtIdPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdPrincipal.Location = New System.Drawing.Point(488, 24)
        Me.txtIdPrincipal.Name = "txtIdPrincipal"
        Me.txtIdPrincipal.ReadOnly = True
        Me.txtIdPrincipal.Size = New System.Drawing.Size(55, 20)
        Me.txtIdPrincipal.TabIndex = 61
        Me.txtIdPrincipal.TabStop = False
        Me.txtIdPrincipal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(421, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Id Principal:"
        '
        'txtSequencia
        '
        Me.txtSequencia.BackColor = System.Drawing.SystemColors.Control
        Me.txtSequencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSequencia.Location = New System.Drawing.Point(616, 24)
        Me.txtSequencia.Name = "txtSequencia"
        Me.txtSequencia.ReadOnly = True
        Me.txtSequencia.Size = New System.Drawing.Size(55, 20)
        Me.txtSequencia.TabIndex = 59
        Me.txtSequencia.TabStop = False
        Me.txtSequencia.Text = "1"
        Me.txtSequencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbxCredito
        '
        Me.cbxCredito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxCredito.FormattingEnabled = True
        Me.cbxCredito.Location = New System.Drawing.Point(283, 415)
        Me.cbxCredito.Name = "cbxCredito"
        Me.cbxCredito.Size = New System.Drawing.Size(147, 21)
        Me.cbxCredito.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(436, 419)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Nº Patrimonial:"
        '
        'txtNum_patrimonial
        '
        Me.txtNum_patrimonial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum_patrimonial.Location = New System.Drawing.Point(518, 415)
        Me.txtNum_patrimonial.MaxLength = 50
        Me.txtNum_patrimonial.Name = "txtNum_patrimonial"
        Me.txtNum_patrimonial.Size = New System.Drawing.Size(153, 20)
        Me.txtNum_patrimonial.TabIndex = 19
        Me.txtNum_patrimonial.Tag = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(549, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Sequência:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(234, 419)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Crédito:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 132)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Tag = ""
        Me.Label13.Text = "Nome UC:"
        '
        'cbxDebito
        '
        Me.cbxDebito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDebito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDebito.FormattingEnabled = True
        Me.cbxDebito.Location = New System.Drawing.Point(70, 415)
        Me.cbxDebito.Name = "cbxDebito"
        Me.cbxDebito.Size = New System.Drawing.Size(158, 21)
        Me.cbxDebito.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 419)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Débito:"
        '
        'txtNomeUC
        '
        Me.txtNomeUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeUC.Location = New System.Drawing.Point(70, 129)
        Me.txtNomeUC.MaxLength = 500
        Me.txtNomeUC.Name = "txtNomeUC"
        Me.txtNomeUC.Size = New System.Drawing.Size(601, 20)
        Me.txtNomeUC.TabIndex = 21
        '
        'txtId_tipo_ordem
        '
        Me.txtId_tipo_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_ordem.Location = New System.Drawing.Point(321, 19)
        Me.txtId_tipo_ordem.Name = "txtId_tipo_ordem"
        Me.txtId_tipo_ordem.ReadOnly = True
        Me.txtId_tipo_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtId_tipo_ordem.TabIndex = 3
        Me.txtId_tipo_ordem.TabStop = False
        Me.txtId_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_tipo_ordem.Visible = False
        '
        'txtDocto
        '
        Me.txtDocto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocto.Location = New System.Drawing.Point(510, 76)
        Me.txtDocto.MaxLength = 20
        Me.txtDocto.Name = "txtDocto"
        Me.txtDocto.Size = New System.Drawing.Size(161, 20)
        Me.txtDocto.TabIndex = 15
        Me.txtDocto.Tag = ""
        Me.txtDocto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(465, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Docto:"
        '
        'txtId_ordem
        '
        Me.txtId_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_ordem.Location = New System.Drawing.Point(260, 19)
        Me.txtId_ordem.Name = "txtId_ordem"
        Me.txtId_ordem.ReadOnly = True
        Me.txtId_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtId_ordem.TabIndex = 2
        Me.txtId_ordem.TabStop = False
        Me.txtId_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_ordem.Visible = False
        '
        'cbxConta
        '
        Me.cbxConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxConta.FormattingEnabled = True
        Me.cbxConta.Location = New System.Drawing.Point(70, 76)
        Me.cbxConta.Name = "cbxConta"
        Me.cbxConta.Size = New System.Drawing.Size(146, 21)
        Me.cbxConta.TabIndex = 11
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(376, 51)
        Me.txtDescr_ordem.MaxLength = 255
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(295, 20)
        Me.txtDescr_ordem.TabIndex = 9
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = ""
        '
        'lblCod_Conta
        '
        Me.lblCod_Conta.AutoSize = True
        Me.lblCod_Conta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_Conta.Location = New System.Drawing.Point(6, 80)
        Me.lblCod_Conta.Name = "lblCod_Conta"
        Me.lblCod_Conta.Size = New System.Drawing.Size(38, 13)
        Me.lblCod_Conta.TabIndex = 10
        Me.lblCod_Conta.Tag = ""
        Me.lblCod_Conta.Text = "Conta:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 392)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 55
        Me.Label12.Tag = ""
        Me.Label12.Text = "Centro 3:"
        '
        'txtA6
        '
        Me.txtA6.BackColor = System.Drawing.SystemColors.Window
        Me.txtA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA6.Location = New System.Drawing.Point(70, 285)
        Me.txtA6.MaxLength = 5
        Me.txtA6.Name = "txtA6"
        Me.txtA6.Size = New System.Drawing.Size(55, 20)
        Me.txtA6.TabIndex = 43
        Me.txtA6.Tag = ""
        Me.txtA6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCM3
        '
        Me.txtCM3.BackColor = System.Drawing.SystemColors.Control
        Me.txtCM3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM3.Location = New System.Drawing.Point(70, 389)
        Me.txtCM3.MaxLength = 6
        Me.txtCM3.Name = "txtCM3"
        Me.txtCM3.ReadOnly = True
        Me.txtCM3.Size = New System.Drawing.Size(55, 20)
        Me.txtCM3.TabIndex = 56
        Me.txtCM3.TabStop = False
        Me.txtCM3.Tag = ""
        Me.txtCM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 313)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 46
        Me.Label16.Tag = ""
        Me.Label16.Text = "Tipo Inst.:"
        '
        'btPesOrdem
        '
        Me.btPesOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesOrdem.Image = CType(resources.GetObject("btPesOrdem.Image"), System.Drawing.Image)
        Me.btPesOrdem.Location = New System.Drawing.Point(346, 48)
        Me.btPesOrdem.Name = "btPesOrdem"
        Me.btPesOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesOrdem.TabIndex = 8
        Me.btPesOrdem.TabStop = False
        Me.btPesOrdem.Tag = ""
        Me.btPesOrdem.UseVisualStyleBackColor = True
        '
        'txtDescriCM3
        '
        Me.txtDescriCM3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM3.Location = New System.Drawing.Point(131, 389)
        Me.txtDescriCM3.MaxLength = 150
        Me.txtDescriCM3.Name = "txtDescriCM3"
        Me.txtDescriCM3.ReadOnly = True
        Me.txtDescriCM3.Size = New System.Drawing.Size(540, 20)
        Me.txtDescriCM3.TabIndex = 57
        Me.txtDescriCM3.TabStop = False
        Me.txtDescriCM3.Tag = ""
        '
        'lblA6
        '
        Me.lblA6.AutoSize = True
        Me.lblA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA6.Location = New System.Drawing.Point(6, 288)
        Me.lblA6.Name = "lblA6"
        Me.lblA6.Size = New System.Drawing.Size(55, 13)
        Me.lblA6.TabIndex = 42
        Me.lblA6.Tag = ""
        Me.lblA6.Text = "Atributo 6:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 366)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Tag = ""
        Me.Label11.Text = "Centro 2:"
        '
        'lblSub_ordem
        '
        Me.lblSub_ordem.AutoSize = True
        Me.lblSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub_ordem.Location = New System.Drawing.Point(131, 53)
        Me.lblSub_ordem.Name = "lblSub_ordem"
        Me.lblSub_ordem.Size = New System.Drawing.Size(63, 13)
        Me.lblSub_ordem.TabIndex = 6
        Me.lblSub_ordem.Tag = ""
        Me.lblSub_ordem.Text = "Sub Ordem:"
        '
        'txtCM2
        '
        Me.txtCM2.BackColor = System.Drawing.SystemColors.Control
        Me.txtCM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM2.Location = New System.Drawing.Point(70, 363)
        Me.txtCM2.MaxLength = 6
        Me.txtCM2.Name = "txtCM2"
        Me.txtCM2.ReadOnly = True
        Me.txtCM2.Size = New System.Drawing.Size(55, 20)
        Me.txtCM2.TabIndex = 53
        Me.txtCM2.TabStop = False
        Me.txtCM2.Tag = ""
        Me.txtCM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesA6
        '
        Me.btPesA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA6.Image = CType(resources.GetObject("btPesA6.Image"), System.Drawing.Image)
        Me.btPesA6.Location = New System.Drawing.Point(131, 285)
        Me.btPesA6.Name = "btPesA6"
        Me.btPesA6.Size = New System.Drawing.Size(24, 24)
        Me.btPesA6.TabIndex = 44
        Me.btPesA6.TabStop = False
        Me.btPesA6.Tag = ""
        Me.btPesA6.UseVisualStyleBackColor = True
        '
        'txtId_tipo_instalacao
        '
        Me.txtId_tipo_instalacao.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_instalacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_instalacao.Location = New System.Drawing.Point(70, 311)
        Me.txtId_tipo_instalacao.MaxLength = 6
        Me.txtId_tipo_instalacao.Name = "txtId_tipo_instalacao"
        Me.txtId_tipo_instalacao.ReadOnly = True
        Me.txtId_tipo_instalacao.Size = New System.Drawing.Size(55, 20)
        Me.txtId_tipo_instalacao.TabIndex = 47
        Me.txtId_tipo_instalacao.TabStop = False
        Me.txtId_tipo_instalacao.Tag = ""
        Me.txtId_tipo_instalacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescriCM2
        '
        Me.txtDescriCM2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM2.Location = New System.Drawing.Point(131, 363)
        Me.txtDescriCM2.MaxLength = 150
        Me.txtDescriCM2.Name = "txtDescriCM2"
        Me.txtDescriCM2.ReadOnly = True
        Me.txtDescriCM2.Size = New System.Drawing.Size(540, 20)
        Me.txtDescriCM2.TabIndex = 54
        Me.txtDescriCM2.TabStop = False
        Me.txtDescriCM2.Tag = ""
        '
        'txtSub_ordem
        '
        Me.txtSub_ordem.BackColor = System.Drawing.SystemColors.Window
        Me.txtSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub_ordem.Location = New System.Drawing.Point(200, 50)
        Me.txtSub_ordem.MaxLength = 20
        Me.txtSub_ordem.Name = "txtSub_ordem"
        Me.txtSub_ordem.Size = New System.Drawing.Size(140, 20)
        Me.txtSub_ordem.TabIndex = 7
        Me.txtSub_ordem.Tag = ""
        Me.txtSub_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescrInstalacao
        '
        Me.txtDescrInstalacao.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescrInstalacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrInstalacao.Location = New System.Drawing.Point(131, 311)
        Me.txtDescrInstalacao.MaxLength = 150
        Me.txtDescrInstalacao.Name = "txtDescrInstalacao"
        Me.txtDescrInstalacao.ReadOnly = True
        Me.txtDescrInstalacao.Size = New System.Drawing.Size(540, 20)
        Me.txtDescrInstalacao.TabIndex = 48
        Me.txtDescrInstalacao.TabStop = False
        Me.txtDescrInstalacao.Tag = "ODI ODD ODS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 340)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 49
        Me.Label10.Tag = ""
        Me.Label10.Text = "Centro 1:"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 54)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(41, 13)
        Me.lblOrdem.TabIndex = 4
        Me.lblOrdem.Tag = ""
        Me.lblOrdem.Text = "Ordem:"
        '
        'txtDescri_a6
        '
        Me.txtDescri_a6.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a6.Location = New System.Drawing.Point(161, 285)
        Me.txtDescri_a6.MaxLength = 150
        Me.txtDescri_a6.Name = "txtDescri_a6"
        Me.txtDescri_a6.ReadOnly = True
        Me.txtDescri_a6.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a6.TabIndex = 45
        Me.txtDescri_a6.TabStop = False
        Me.txtDescri_a6.Tag = ""
        '
        'txtCM1
        '
        Me.txtCM1.BackColor = System.Drawing.SystemColors.Control
        Me.txtCM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM1.Location = New System.Drawing.Point(70, 337)
        Me.txtCM1.MaxLength = 6
        Me.txtCM1.Name = "txtCM1"
        Me.txtCM1.ReadOnly = True
        Me.txtCM1.Size = New System.Drawing.Size(55, 20)
        Me.txtCM1.TabIndex = 50
        Me.txtCM1.TabStop = False
        Me.txtCM1.Tag = ""
        Me.txtCM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescriCM1
        '
        Me.txtDescriCM1.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM1.Location = New System.Drawing.Point(131, 337)
        Me.txtDescriCM1.MaxLength = 150
        Me.txtDescriCM1.Name = "txtDescriCM1"
        Me.txtDescriCM1.ReadOnly = True
        Me.txtDescriCM1.Size = New System.Drawing.Size(540, 20)
        Me.txtDescriCM1.TabIndex = 51
        Me.txtDescriCM1.TabStop = False
        Me.txtDescriCM1.Tag = ""
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_ordem.Location = New System.Drawing.Point(70, 50)
        Me.txtCod_ordem.MaxLength = 10
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_ordem.TabIndex = 5
        Me.txtCod_ordem.Tag = ""
        Me.txtCod_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtA5
        '
        Me.txtA5.BackColor = System.Drawing.SystemColors.Window
        Me.txtA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA5.Location = New System.Drawing.Point(70, 259)
        Me.txtA5.MaxLength = 5
        Me.txtA5.Name = "txtA5"
        Me.txtA5.Size = New System.Drawing.Size(55, 20)
        Me.txtA5.TabIndex = 39
        Me.txtA5.Tag = ""
        Me.txtA5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA5
        '
        Me.lblA5.AutoSize = True
        Me.lblA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA5.Location = New System.Drawing.Point(6, 262)
        Me.lblA5.Name = "lblA5"
        Me.lblA5.Size = New System.Drawing.Size(55, 13)
        Me.lblA5.TabIndex = 38
        Me.lblA5.Tag = ""
        Me.lblA5.Text = "Atributo 5:"
        '
        'btPesA5
        '
        Me.btPesA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA5.Image = CType(resources.GetObject("btPesA5.Image"), System.Drawing.Image)
        Me.btPesA5.Location = New System.Drawing.Point(131, 259)
        Me.btPesA5.Name = "btPesA5"
        Me.btPesA5.Size = New System.Drawing.Size(24, 24)
        Me.btPesA5.TabIndex = 40
        Me.btPesA5.TabStop = False
        Me.btPesA5.Tag = ""
        Me.btPesA5.UseVisualStyleBackColor = True
        '
        'txtDescri_a5
        '
        Me.txtDescri_a5.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a5.Location = New System.Drawing.Point(161, 259)
        Me.txtDescri_a5.MaxLength = 150
        Me.txtDescri_a5.Name = "txtDescri_a5"
        Me.txtDescri_a5.ReadOnly = True
        Me.txtDescri_a5.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a5.TabIndex = 41
        Me.txtDescri_a5.TabStop = False
        Me.txtDescri_a5.Tag = ""
        '
        'txtA4
        '
        Me.txtA4.BackColor = System.Drawing.SystemColors.Window
        Me.txtA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA4.Location = New System.Drawing.Point(70, 233)
        Me.txtA4.MaxLength = 5
        Me.txtA4.Name = "txtA4"
        Me.txtA4.Size = New System.Drawing.Size(55, 20)
        Me.txtA4.TabIndex = 35
        Me.txtA4.Tag = ""
        Me.txtA4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA4
        '
        Me.lblA4.AutoSize = True
        Me.lblA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA4.Location = New System.Drawing.Point(6, 236)
        Me.lblA4.Name = "lblA4"
        Me.lblA4.Size = New System.Drawing.Size(55, 13)
        Me.lblA4.TabIndex = 34
        Me.lblA4.Tag = ""
        Me.lblA4.Text = "Atributo 4:"
        '
        'btPesA4
        '
        Me.btPesA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA4.Image = CType(resources.GetObject("btPesA4.Image"), System.Drawing.Image)
        Me.btPesA4.Location = New System.Drawing.Point(131, 233)
        Me.btPesA4.Name = "btPesA4"
        Me.btPesA4.Size = New System.Drawing.Size(24, 24)
        Me.btPesA4.TabIndex = 36
        Me.btPesA4.TabStop = False
        Me.btPesA4.Tag = ""
        Me.btPesA4.UseVisualStyleBackColor = True
        '
        'txtDescri_a4
        '
        Me.txtDescri_a4.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a4.Location = New System.Drawing.Point(161, 233)
        Me.txtDescri_a4.MaxLength = 150
        Me.txtDescri_a4.Name = "txtDescri_a4"
        Me.txtDescri_a4.ReadOnly = True
        Me.txtDescri_a4.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a4.TabIndex = 37
        Me.txtDescri_a4.TabStop = False
        Me.txtDescri_a4.Tag = ""
        '
        'txtA3
        '
        Me.txtA3.BackColor = System.Drawing.SystemColors.Window
        Me.txtA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA3.Location = New System.Drawing.Point(70, 207)
        Me.txtA3.MaxLength = 5
        Me.txtA3.Name = "txtA3"
        Me.txtA3.Size = New System.Drawing.Size(55, 20)
        Me.txtA3.TabIndex = 31
        Me.txtA3.Tag = ""
        Me.txtA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA3.Location = New System.Drawing.Point(6, 210)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(55, 13)
        Me.lblA3.TabIndex = 30
        Me.lblA3.Tag = ""
        Me.lblA3.Text = "Atributo 3:"
        '
        'btPesA3
        '
        Me.btPesA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA3.Image = CType(resources.GetObject("btPesA3.Image"), System.Drawing.Image)
        Me.btPesA3.Location = New System.Drawing.Point(131, 207)
        Me.btPesA3.Name = "btPesA3"
        Me.btPesA3.Size = New System.Drawing.Size(24, 24)
        Me.btPesA3.TabIndex = 32
        Me.btPesA3.TabStop = False
        Me.btPesA3.Tag = ""
        Me.btPesA3.UseVisualStyleBackColor = True
        '
        'txtDescri_a3
        '
        Me.txtDescri_a3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a3.Location = New System.Drawing.Point(161, 207)
        Me.txtDescri_a3.MaxLength = 150
        Me.txtDescri_a3.Name = "txtDescri_a3"
        Me.txtDescri_a3.ReadOnly = True
        Me.txtDescri_a3.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a3.TabIndex = 33
        Me.txtDescri_a3.TabStop = False
        Me.txtDescri_a3.Tag = ""
        '
        'txtA2
        '
        Me.txtA2.BackColor = System.Drawing.SystemColors.Window
        Me.txtA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2.Location = New System.Drawing.Point(70, 181)
        Me.txtA2.MaxLength = 5
        Me.txtA2.Name = "txtA2"
        Me.txtA2.Size = New System.Drawing.Size(55, 20)
        Me.txtA2.TabIndex = 27
        Me.txtA2.Tag = ""
        Me.txtA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA2.Location = New System.Drawing.Point(6, 184)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(55, 13)
        Me.lblA2.TabIndex = 26
        Me.lblA2.Tag = ""
        Me.lblA2.Text = "Atributo 2:"
        '
        'btPesA2
        '
        Me.btPesA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA2.Image = CType(resources.GetObject("btPesA2.Image"), System.Drawing.Image)
        Me.btPesA2.Location = New System.Drawing.Point(131, 181)
        Me.btPesA2.Name = "btPesA2"
        Me.btPesA2.Size = New System.Drawing.Size(24, 24)
        Me.btPesA2.TabIndex = 28
        Me.btPesA2.TabStop = False
        Me.btPesA2.Tag = ""
        Me.btPesA2.UseVisualStyleBackColor = True
        '
        'txtDescri_a2
        '
        Me.txtDescri_a2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a2.Location = New System.Drawing.Point(161, 181)
        Me.txtDescri_a2.MaxLength = 150
        Me.txtDescri_a2.Name = "txtDescri_a2"
        Me.txtDescri_a2.ReadOnly = True
        Me.txtDescri_a2.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a2.TabIndex = 29
        Me.txtDescri_a2.TabStop = False
        Me.txtDescri_a2.Tag = ""
        '
        'txtCod_tipo_bem
        '
        Me.txtCod_tipo_bem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_bem.Location = New System.Drawing.Point(70, 155)
        Me.txtCod_tipo_bem.MaxLength = 2
        Me.txtCod_tipo_bem.Name = "txtCod_tipo_bem"
        Me.txtCod_tipo_bem.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_bem.TabIndex = 23
        Me.txtCod_tipo_bem.Tag = ""
        Me.txtCod_tipo_bem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_tipo_bem
        '
        Me.lblCod_tipo_bem.AutoSize = True
        Me.lblCod_tipo_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_bem.Location = New System.Drawing.Point(6, 158)
        Me.lblCod_tipo_bem.Name = "lblCod_tipo_bem"
        Me.lblCod_tipo_bem.Size = New System.Drawing.Size(55, 13)
        Me.lblCod_tipo_bem.TabIndex = 22
        Me.lblCod_tipo_bem.Tag = ""
        Me.lblCod_tipo_bem.Text = "Tipo Bem:"
        '
        'btPesTipoBem
        '
        Me.btPesTipoBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoBem.Image = CType(resources.GetObject("btPesTipoBem.Image"), System.Drawing.Image)
        Me.btPesTipoBem.Location = New System.Drawing.Point(131, 155)
        Me.btPesTipoBem.Name = "btPesTipoBem"
        Me.btPesTipoBem.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoBem.TabIndex = 24
        Me.btPesTipoBem.TabStop = False
        Me.btPesTipoBem.Tag = ""
        Me.btPesTipoBem.UseVisualStyleBackColor = True
        '
        'txtDescri_bem
        '
        Me.txtDescri_bem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_bem.Location = New System.Drawing.Point(161, 155)
        Me.txtDescri_bem.MaxLength = 150
        Me.txtDescri_bem.Name = "txtDescri_bem"
        Me.txtDescri_bem.ReadOnly = True
        Me.txtDescri_bem.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_bem.TabIndex = 25
        Me.txtDescri_bem.TabStop = False
        Me.txtDescri_bem.Tag = ""
        '
        'txtCod_tipo_uc
        '
        Me.txtCod_tipo_uc.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_uc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_uc.Location = New System.Drawing.Point(70, 103)
        Me.txtCod_tipo_uc.MaxLength = 150
        Me.txtCod_tipo_uc.Name = "txtCod_tipo_uc"
        Me.txtCod_tipo_uc.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_uc.TabIndex = 17
        Me.txtCod_tipo_uc.Tag = ""
        Me.txtCod_tipo_uc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_tipo_uc
        '
        Me.lblCod_tipo_uc.AutoSize = True
        Me.lblCod_tipo_uc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_uc.Location = New System.Drawing.Point(6, 106)
        Me.lblCod_tipo_uc.Name = "lblCod_tipo_uc"
        Me.lblCod_tipo_uc.Size = New System.Drawing.Size(49, 13)
        Me.lblCod_tipo_uc.TabIndex = 16
        Me.lblCod_tipo_uc.Tag = ""
        Me.lblCod_tipo_uc.Text = "Tipo UC:"
        '
        'btPesTipoUC
        '
        Me.btPesTipoUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoUC.Image = CType(resources.GetObject("btPesTipoUC.Image"), System.Drawing.Image)
        Me.btPesTipoUC.Location = New System.Drawing.Point(131, 103)
        Me.btPesTipoUC.Name = "btPesTipoUC"
        Me.btPesTipoUC.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoUC.TabIndex = 18
        Me.btPesTipoUC.TabStop = False
        Me.btPesTipoUC.Tag = ""
        Me.btPesTipoUC.UseVisualStyleBackColor = True
        '
        'txtDescri_uc
        '
        Me.txtDescri_uc.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_uc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_uc.Location = New System.Drawing.Point(161, 103)
        Me.txtDescri_uc.MaxLength = 150
        Me.txtDescri_uc.Name = "txtDescri_uc"
        Me.txtDescri_uc.ReadOnly = True
        Me.txtDescri_uc.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_uc.TabIndex = 19
        Me.txtDescri_uc.TabStop = False
        Me.txtDescri_uc.Tag = ""
        '
        'lblForma_cadast
        '
        Me.lblForma_cadast.AutoSize = True
        Me.lblForma_cadast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForma_cadast.Location = New System.Drawing.Point(222, 79)
        Me.lblForma_cadast.Name = "lblForma_cadast"
        Me.lblForma_cadast.Size = New System.Drawing.Size(84, 13)
        Me.lblForma_cadast.TabIndex = 12
        Me.lblForma_cadast.Tag = ""
        Me.lblForma_cadast.Text = "Forma Cadastro:"
        '
        'cbxForma_cadast
        '
        Me.cbxForma_cadast.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxForma_cadast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxForma_cadast.FormattingEnabled = True
        Me.cbxForma_cadast.Location = New System.Drawing.Point(312, 75)
        Me.cbxForma_cadast.Name = "cbxForma_cadast"
        Me.cbxForma_cadast.Size = New System.Drawing.Size(147, 21)
        Me.cbxForma_cadast.TabIndex = 13
        Me.cbxForma_cadast.Tag = ""
        '
        'txtId_material_unitizado
        '
        Me.txtId_material_unitizado.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_material_unitizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_material_unitizado.Location = New System.Drawing.Point(70, 24)
        Me.txtId_material_unitizado.Name = "txtId_material_unitizado"
        Me.txtId_material_unitizado.ReadOnly = True
        Me.txtId_material_unitizado.Size = New System.Drawing.Size(55, 20)
        Me.txtId_material_unitizado.TabIndex = 1
        Me.txtId_material_unitizado.TabStop = False
        Me.txtId_material_unitizado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId.Location = New System.Drawing.Point(6, 27)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(19, 13)
        Me.lblId.TabIndex = 0
        Me.lblId.Text = "Id:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Tag = ""
        Me.Label14.Text = "Nome UAR:"
        '
        'txtNomeUAR
        '
        Me.txtNomeUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomeUAR.Location = New System.Drawing.Point(76, 45)
        Me.txtNomeUAR.MaxLength = 500
        Me.txtNomeUAR.Name = "txtNomeUAR"
        Me.txtNomeUAR.Size = New System.Drawing.Size(598, 20)
        Me.txtNomeUAR.TabIndex = 5
        '
        'txtId_uar
        '
        Me.txtId_uar.BackColor = System.Drawing.SystemColors.Window
        Me.txtId_uar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_uar.Location = New System.Drawing.Point(76, 19)
        Me.txtId_uar.MaxLength = 150
        Me.txtId_uar.Name = "txtId_uar"
        Me.txtId_uar.Size = New System.Drawing.Size(55, 20)
        Me.txtId_uar.TabIndex = 1
        Me.txtId_uar.Tag = ""
        Me.txtId_uar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesUAR
        '
        Me.btPesUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesUAR.Image = CType(resources.GetObject("btPesUAR.Image"), System.Drawing.Image)
        Me.btPesUAR.Location = New System.Drawing.Point(137, 16)
        Me.btPesUAR.Name = "btPesUAR"
        Me.btPesUAR.Size = New System.Drawing.Size(24, 24)
        Me.btPesUAR.TabIndex = 2
        Me.btPesUAR.TabStop = False
        Me.btPesUAR.Tag = ""
        Me.btPesUAR.UseVisualStyleBackColor = True
        '
        'txtDescri_uar
        '
        Me.txtDescri_uar.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_uar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_uar.Location = New System.Drawing.Point(167, 19)
        Me.txtDescri_uar.MaxLength = 150
        Me.txtDescri_uar.Name = "txtDescri_uar"
        Me.txtDescri_uar.ReadOnly = True
        Me.txtDescri_uar.Size = New System.Drawing.Size(507, 20)
        Me.txtDescri_uar.TabIndex = 3
        Me.txtDescri_uar.TabStop = False
        Me.txtDescri_uar.Tag = ""
        '
        'txtValor
        '
        Me.txtValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValor.Location = New System.Drawing.Point(244, 149)
        Me.txtValor.MaxLength = 50
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(76, 20)
        Me.txtValor.TabIndex = 23
        Me.txtValor.Tag = ""
        Me.txtValor.Text = "0,00"
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUAR
        '
        Me.lblUAR.AutoSize = True
        Me.lblUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAR.Location = New System.Drawing.Point(6, 22)
        Me.lblUAR.Name = "lblUAR"
        Me.lblUAR.Size = New System.Drawing.Size(33, 13)
        Me.lblUAR.TabIndex = 0
        Me.lblUAR.Text = "UAR:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(204, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Tag = ""
        Me.Label1.Text = "Valor:"
        '
        'txtQtdade
        '
        Me.txtQtdade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdade.Location = New System.Drawing.Point(76, 149)
        Me.txtQtdade.MaxLength = 50
        Me.txtQtdade.Name = "txtQtdade"
        Me.txtQtdade.Size = New System.Drawing.Size(76, 20)
        Me.txtQtdade.TabIndex = 21
        Me.txtQtdade.Tag = ""
        Me.txtQtdade.Text = "0,00"
        Me.txtQtdade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.Location = New System.Drawing.Point(6, 152)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(45, 13)
        Me.lblValor.TabIndex = 20
        Me.lblValor.Tag = ""
        Me.lblValor.Text = "Qtdade:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(588, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Tag = ""
        Me.Label2.Text = "Unidade:"
        '
        'txtData_imob
        '
        Me.txtData_imob.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData_imob.HidePromptOnLeave = True
        Me.txtData_imob.Location = New System.Drawing.Point(479, 149)
        Me.txtData_imob.Mask = "00/00/0000"
        Me.txtData_imob.Name = "txtData_imob"
        Me.txtData_imob.Size = New System.Drawing.Size(75, 20)
        Me.txtData_imob.TabIndex = 25
        Me.txtData_imob.Tag = ""
        Me.txtData_imob.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUnidade
        '
        Me.txtUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidade.Location = New System.Drawing.Point(644, 149)
        Me.txtUnidade.MaxLength = 2
        Me.txtUnidade.Name = "txtUnidade"
        Me.txtUnidade.Size = New System.Drawing.Size(30, 20)
        Me.txtUnidade.TabIndex = 27
        Me.txtUnidade.Tag = ""
        Me.txtUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(379, 152)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(94, 13)
        Me.lblData.TabIndex = 24
        Me.lblData.Tag = ""
        Me.lblData.Text = "Data Imobilização:"
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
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
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.menuSeparador2, Me.btPesquisar, Me.btAtualizarUAR, Me.ToolStripSeparator1, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(715, 54)
        Me.tstPrincipalForm.TabIndex = 0
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btAtualizarUAR
        '
        Me.btAtualizarUAR.Image = CType(resources.GetObject("btAtualizarUAR.Image"), System.Drawing.Image)
        Me.btAtualizarUAR.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAtualizarUAR.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btAtualizarUAR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btAtualizarUAR.Name = "btAtualizarUAR"
        Me.btAtualizarUAR.Size = New System.Drawing.Size(83, 51)
        Me.btAtualizarUAR.Text = "&Atualizar UAR"
        Me.btAtualizarUAR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAtualizarUAR.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(697, 475)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.gbxDados)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(689, 449)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Principal"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(689, 449)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Outras Informações"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxOrigem)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtNomeUAR)
        Me.GroupBox1.Controls.Add(Me.gbxPartDoacoes)
        Me.GroupBox1.Controls.Add(Me.txtDescricao_completa)
        Me.GroupBox1.Controls.Add(Me.txtId_uar)
        Me.GroupBox1.Controls.Add(Me.btPesUAR)
        Me.GroupBox1.Controls.Add(Me.txtQtdade)
        Me.GroupBox1.Controls.Add(Me.txtDescri_uar)
        Me.GroupBox1.Controls.Add(Me.lblData)
        Me.GroupBox1.Controls.Add(Me.lblUAR)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtUnidade)
        Me.GroupBox1.Controls.Add(Me.txtAno)
        Me.GroupBox1.Controls.Add(Me.txtModelo)
        Me.GroupBox1.Controls.Add(Me.txtData_imob)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblValor)
        Me.GroupBox1.Controls.Add(Me.txtNum_serie)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtFabricante)
        Me.GroupBox1.Controls.Add(Me.txtValor)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtLocalizacao)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 437)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Outras Informações"
        '
        'cbxOrigem
        '
        Me.cbxOrigem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrigem.FormattingEnabled = True
        Me.cbxOrigem.Items.AddRange(New Object() {"NACIONAL", "INTERNACIONAL"})
        Me.cbxOrigem.Location = New System.Drawing.Point(560, 123)
        Me.cbxOrigem.Name = "cbxOrigem"
        Me.cbxOrigem.Size = New System.Drawing.Size(114, 21)
        Me.cbxOrigem.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(511, 126)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Origem:"
        '
        'gbxPartDoacoes
        '
        Me.gbxPartDoacoes.Controls.Add(Me.txtUniversalizacao)
        Me.gbxPartDoacoes.Controls.Add(Me.lblUniversalizacao)
        Me.gbxPartDoacoes.Controls.Add(Me.txtOutros)
        Me.gbxPartDoacoes.Controls.Add(Me.lblOutros)
        Me.gbxPartDoacoes.Controls.Add(Me.txtPesq_desenv)
        Me.gbxPartDoacoes.Controls.Add(Me.lblPesq_desenv)
        Me.gbxPartDoacoes.Controls.Add(Me.txtPee)
        Me.gbxPartDoacoes.Controls.Add(Me.lblPee)
        Me.gbxPartDoacoes.Controls.Add(Me.txtDoacoes_subvencoes)
        Me.gbxPartDoacoes.Controls.Add(Me.lblDoacoesSubvencoes)
        Me.gbxPartDoacoes.Controls.Add(Me.txtPart_fin_cons)
        Me.gbxPartDoacoes.Controls.Add(Me.lblPart_fin_cons)
        Me.gbxPartDoacoes.Controls.Add(Me.txtUniao_est_mun)
        Me.gbxPartDoacoes.Controls.Add(Me.lblUniao_est_mun)
        Me.gbxPartDoacoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxPartDoacoes.Location = New System.Drawing.Point(76, 401)
        Me.gbxPartDoacoes.Name = "gbxPartDoacoes"
        Me.gbxPartDoacoes.Size = New System.Drawing.Size(438, 36)
        Me.gbxPartDoacoes.TabIndex = 34
        Me.gbxPartDoacoes.TabStop = False
        Me.gbxPartDoacoes.Tag = "ODI"
        Me.gbxPartDoacoes.Text = "Participações e Doações"
        Me.gbxPartDoacoes.Visible = False
        '
        'txtUniversalizacao
        '
        Me.txtUniversalizacao.Location = New System.Drawing.Point(345, 48)
        Me.txtUniversalizacao.MaxLength = 50
        Me.txtUniversalizacao.Name = "txtUniversalizacao"
        Me.txtUniversalizacao.ReadOnly = True
        Me.txtUniversalizacao.Size = New System.Drawing.Size(87, 20)
        Me.txtUniversalizacao.TabIndex = 7
        Me.txtUniversalizacao.TabStop = False
        Me.txtUniversalizacao.Tag = ""
        Me.txtUniversalizacao.Text = "0,00"
        Me.txtUniversalizacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUniversalizacao
        '
        Me.lblUniversalizacao.AutoSize = True
        Me.lblUniversalizacao.Location = New System.Drawing.Point(242, 51)
        Me.lblUniversalizacao.Name = "lblUniversalizacao"
        Me.lblUniversalizacao.Size = New System.Drawing.Size(97, 13)
        Me.lblUniversalizacao.TabIndex = 6
        Me.lblUniversalizacao.Tag = "ODI "
        Me.lblUniversalizacao.Text = "Univer. Serv. Pub.:"
        '
        'txtOutros
        '
        Me.txtOutros.Location = New System.Drawing.Point(345, 74)
        Me.txtOutros.MaxLength = 50
        Me.txtOutros.Name = "txtOutros"
        Me.txtOutros.ReadOnly = True
        Me.txtOutros.Size = New System.Drawing.Size(87, 20)
        Me.txtOutros.TabIndex = 11
        Me.txtOutros.TabStop = False
        Me.txtOutros.Tag = ""
        Me.txtOutros.Text = "0,00"
        Me.txtOutros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOutros
        '
        Me.lblOutros.AutoSize = True
        Me.lblOutros.Location = New System.Drawing.Point(242, 77)
        Me.lblOutros.Name = "lblOutros"
        Me.lblOutros.Size = New System.Drawing.Size(41, 13)
        Me.lblOutros.TabIndex = 10
        Me.lblOutros.Tag = "ODI "
        Me.lblOutros.Text = "Outros:"
        '
        'txtPesq_desenv
        '
        Me.txtPesq_desenv.Location = New System.Drawing.Point(345, 22)
        Me.txtPesq_desenv.MaxLength = 50
        Me.txtPesq_desenv.Name = "txtPesq_desenv"
        Me.txtPesq_desenv.ReadOnly = True
        Me.txtPesq_desenv.Size = New System.Drawing.Size(87, 20)
        Me.txtPesq_desenv.TabIndex = 3
        Me.txtPesq_desenv.TabStop = False
        Me.txtPesq_desenv.Tag = ""
        Me.txtPesq_desenv.Text = "0,00"
        Me.txtPesq_desenv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPesq_desenv
        '
        Me.lblPesq_desenv.AutoSize = True
        Me.lblPesq_desenv.Location = New System.Drawing.Point(242, 25)
        Me.lblPesq_desenv.Name = "lblPesq_desenv"
        Me.lblPesq_desenv.Size = New System.Drawing.Size(89, 13)
        Me.lblPesq_desenv.TabIndex = 2
        Me.lblPesq_desenv.Tag = "ODI "
        Me.lblPesq_desenv.Text = "Pesq. e Desenv.:"
        '
        'txtPee
        '
        Me.txtPee.Location = New System.Drawing.Point(149, 100)
        Me.txtPee.MaxLength = 50
        Me.txtPee.Name = "txtPee"
        Me.txtPee.ReadOnly = True
        Me.txtPee.Size = New System.Drawing.Size(87, 20)
        Me.txtPee.TabIndex = 13
        Me.txtPee.TabStop = False
        Me.txtPee.Tag = ""
        Me.txtPee.Text = "0,00"
        Me.txtPee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPee
        '
        Me.lblPee.AutoSize = True
        Me.lblPee.Location = New System.Drawing.Point(7, 103)
        Me.lblPee.Name = "lblPee"
        Me.lblPee.Size = New System.Drawing.Size(135, 13)
        Me.lblPee.TabIndex = 12
        Me.lblPee.Tag = "ODI "
        Me.lblPee.Text = "Prog. Ef. Energética - PEE:"
        '
        'txtDoacoes_subvencoes
        '
        Me.txtDoacoes_subvencoes.Location = New System.Drawing.Point(149, 74)
        Me.txtDoacoes_subvencoes.MaxLength = 50
        Me.txtDoacoes_subvencoes.Name = "txtDoacoes_subvencoes"
        Me.txtDoacoes_subvencoes.ReadOnly = True
        Me.txtDoacoes_subvencoes.Size = New System.Drawing.Size(87, 20)
        Me.txtDoacoes_subvencoes.TabIndex = 9
        Me.txtDoacoes_subvencoes.TabStop = False
        Me.txtDoacoes_subvencoes.Tag = ""
        Me.txtDoacoes_subvencoes.Text = "0,00"
        Me.txtDoacoes_subvencoes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDoacoesSubvencoes
        '
        Me.lblDoacoesSubvencoes.AutoSize = True
        Me.lblDoacoesSubvencoes.Location = New System.Drawing.Point(7, 77)
        Me.lblDoacoesSubvencoes.Name = "lblDoacoesSubvencoes"
        Me.lblDoacoesSubvencoes.Size = New System.Drawing.Size(125, 13)
        Me.lblDoacoesSubvencoes.TabIndex = 8
        Me.lblDoacoesSubvencoes.Tag = "ODI "
        Me.lblDoacoesSubvencoes.Text = "Doações e Subvenções:"
        '
        'txtPart_fin_cons
        '
        Me.txtPart_fin_cons.Location = New System.Drawing.Point(149, 48)
        Me.txtPart_fin_cons.MaxLength = 50
        Me.txtPart_fin_cons.Name = "txtPart_fin_cons"
        Me.txtPart_fin_cons.ReadOnly = True
        Me.txtPart_fin_cons.Size = New System.Drawing.Size(87, 20)
        Me.txtPart_fin_cons.TabIndex = 5
        Me.txtPart_fin_cons.TabStop = False
        Me.txtPart_fin_cons.Tag = ""
        Me.txtPart_fin_cons.Text = "0,00"
        Me.txtPart_fin_cons.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPart_fin_cons
        '
        Me.lblPart_fin_cons.AutoSize = True
        Me.lblPart_fin_cons.Location = New System.Drawing.Point(7, 51)
        Me.lblPart_fin_cons.Name = "lblPart_fin_cons"
        Me.lblPart_fin_cons.Size = New System.Drawing.Size(110, 13)
        Me.lblPart_fin_cons.TabIndex = 4
        Me.lblPart_fin_cons.Tag = "ODI "
        Me.lblPart_fin_cons.Text = "Part. Fin. Consumidor:"
        '
        'txtUniao_est_mun
        '
        Me.txtUniao_est_mun.Location = New System.Drawing.Point(149, 22)
        Me.txtUniao_est_mun.MaxLength = 50
        Me.txtUniao_est_mun.Name = "txtUniao_est_mun"
        Me.txtUniao_est_mun.ReadOnly = True
        Me.txtUniao_est_mun.Size = New System.Drawing.Size(87, 20)
        Me.txtUniao_est_mun.TabIndex = 1
        Me.txtUniao_est_mun.TabStop = False
        Me.txtUniao_est_mun.Tag = ""
        Me.txtUniao_est_mun.Text = "0,00"
        Me.txtUniao_est_mun.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUniao_est_mun
        '
        Me.lblUniao_est_mun.AutoSize = True
        Me.lblUniao_est_mun.Location = New System.Drawing.Point(7, 25)
        Me.lblUniao_est_mun.Name = "lblUniao_est_mun"
        Me.lblUniao_est_mun.Size = New System.Drawing.Size(136, 13)
        Me.lblUniao_est_mun.TabIndex = 0
        Me.lblUniao_est_mun.Tag = "ODI "
        Me.lblUniao_est_mun.Text = "União, Estado e Município:"
        '
        'txtDescricao_completa
        '
        Me.txtDescricao_completa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao_completa.Location = New System.Drawing.Point(76, 175)
        Me.txtDescricao_completa.MaxLength = 500
        Me.txtDescricao_completa.Multiline = True
        Me.txtDescricao_completa.Name = "txtDescricao_completa"
        Me.txtDescricao_completa.Size = New System.Drawing.Size(598, 262)
        Me.txtDescricao_completa.TabIndex = 29
        Me.txtDescricao_completa.Tag = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 178)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Descr. Compl:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(604, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Tag = ""
        Me.Label18.Text = "Ano:"
        '
        'txtAno
        '
        Me.txtAno.BackColor = System.Drawing.SystemColors.Window
        Me.txtAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAno.Location = New System.Drawing.Point(639, 97)
        Me.txtAno.MaxLength = 4
        Me.txtAno.Name = "txtAno"
        Me.txtAno.Size = New System.Drawing.Size(35, 20)
        Me.txtAno.TabIndex = 13
        Me.txtAno.Tag = ""
        Me.txtAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtModelo
        '
        Me.txtModelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelo.Location = New System.Drawing.Point(377, 97)
        Me.txtModelo.MaxLength = 100
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.Size = New System.Drawing.Size(221, 20)
        Me.txtModelo.TabIndex = 11
        Me.txtModelo.Tag = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(326, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Modelo:"
        '
        'txtNum_serie
        '
        Me.txtNum_serie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum_serie.Location = New System.Drawing.Point(76, 123)
        Me.txtNum_serie.MaxLength = 100
        Me.txtNum_serie.Name = "txtNum_serie"
        Me.txtNum_serie.Size = New System.Drawing.Size(429, 20)
        Me.txtNum_serie.TabIndex = 15
        Me.txtNum_serie.Tag = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Nº Série:"
        '
        'txtFabricante
        '
        Me.txtFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFabricante.Location = New System.Drawing.Point(76, 97)
        Me.txtFabricante.MaxLength = 150
        Me.txtFabricante.Name = "txtFabricante"
        Me.txtFabricante.Size = New System.Drawing.Size(244, 20)
        Me.txtFabricante.TabIndex = 9
        Me.txtFabricante.Tag = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Fabricante:"
        '
        'txtLocalizacao
        '
        Me.txtLocalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalizacao.Location = New System.Drawing.Point(76, 71)
        Me.txtLocalizacao.MaxLength = 255
        Me.txtLocalizacao.Name = "txtLocalizacao"
        Me.txtLocalizacao.Size = New System.Drawing.Size(598, 20)
        Me.txtLocalizacao.TabIndex = 7
        Me.txtLocalizacao.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Localização:"
        '
        'frmUnitizacaoIndividual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(715, 538)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmUnitizacaoIndividual"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unitização Individual"
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbxPartDoacoes.ResumeLayout(False)
        Me.gbxPartDoacoes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
