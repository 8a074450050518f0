<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaixaIndividual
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaixaIndividual))
        Me.gbxDados = New System.Windows.Forms.GroupBox
        Me.txtRegistroImob = New System.Windows.Forms.TextBox
        Me.btNumeroPatrimonial = New System.Windows.Forms.Button
        Me.lbNumeroPatrimonial = New System.Windows.Forms.Label
        Me.txtQtdade = New System.Windows.Forms.TextBox
        Me.lblValor = New System.Windows.Forms.Label
        Me.cbxConta = New System.Windows.Forms.ComboBox
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox
        Me.txtId_uar = New System.Windows.Forms.TextBox
        Me.txtDescri_uar = New System.Windows.Forms.TextBox
        Me.lblCod_Conta = New System.Windows.Forms.Label
        Me.btPesUAR = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblUAR = New System.Windows.Forms.Label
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
        Me.txtIdBaixa = New System.Windows.Forms.TextBox
        Me.lblId = New System.Windows.Forms.Label
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.btSalvar = New System.Windows.Forms.ToolStripButton
        Me.btExcluir = New System.Windows.Forms.ToolStripButton
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.txtNumeroPatrimonial = New System.Windows.Forms.TextBox
        Me.gbxDados.SuspendLayout()
        Me.tstPrincipalForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtNumeroPatrimonial)
        Me.gbxDados.Controls.Add(Me.txtRegistroImob)
        Me.gbxDados.Controls.Add(Me.btNumeroPatrimonial)
        Me.gbxDados.Controls.Add(Me.lbNumeroPatrimonial)
        Me.gbxDados.Controls.Add(Me.txtQtdade)
        Me.gbxDados.Controls.Add(Me.lblValor)
        Me.gbxDados.Controls.Add(Me.cbxConta)
        Me.gbxDados.Controls.Add(Me.txtDescr_ordem)
        Me.gbxDados.Controls.Add(Me.txtId_uar)
        Me.gbxDados.Controls.Add(Me.txtDescri_uar)
        Me.gbxDados.Controls.Add(Me.lblCod_Conta)
        Me.gbxDados.Controls.Add(Me.btPesUAR)
        Me.gbxDados.Controls.Add(Me.Label12)
        Me.gbxDados.Controls.Add(Me.lblUAR)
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
        Me.gbxDados.Controls.Add(Me.txtIdBaixa)
        Me.gbxDados.Controls.Add(Me.lblId)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(12, 57)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(677, 416)
        Me.gbxDados.TabIndex = 0
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados Principais"
        '
        'txtRegistroImob
        '
        Me.txtRegistroImob.BackColor = System.Drawing.SystemColors.Control
        Me.txtRegistroImob.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegistroImob.Location = New System.Drawing.Point(357, 24)
        Me.txtRegistroImob.Name = "txtRegistroImob"
        Me.txtRegistroImob.ReadOnly = True
        Me.txtRegistroImob.Size = New System.Drawing.Size(55, 20)
        Me.txtRegistroImob.TabIndex = 67
        Me.txtRegistroImob.TabStop = False
        Me.txtRegistroImob.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRegistroImob.Visible = False
        '
        'btNumeroPatrimonial
        '
        Me.btNumeroPatrimonial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNumeroPatrimonial.Image = CType(resources.GetObject("btNumeroPatrimonial.Image"), System.Drawing.Image)
        Me.btNumeroPatrimonial.Location = New System.Drawing.Point(646, 22)
        Me.btNumeroPatrimonial.Name = "btNumeroPatrimonial"
        Me.btNumeroPatrimonial.Size = New System.Drawing.Size(24, 24)
        Me.btNumeroPatrimonial.TabIndex = 66
        Me.btNumeroPatrimonial.TabStop = False
        Me.btNumeroPatrimonial.Tag = ""
        Me.btNumeroPatrimonial.UseVisualStyleBackColor = True
        '
        'lbNumeroPatrimonial
        '
        Me.lbNumeroPatrimonial.AutoSize = True
        Me.lbNumeroPatrimonial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNumeroPatrimonial.Location = New System.Drawing.Point(418, 28)
        Me.lbNumeroPatrimonial.Name = "lbNumeroPatrimonial"
        Me.lbNumeroPatrimonial.Size = New System.Drawing.Size(76, 13)
        Me.lbNumeroPatrimonial.TabIndex = 64
        Me.lbNumeroPatrimonial.Tag = ""
        Me.lbNumeroPatrimonial.Text = "Nº Patrimonial:"
        '
        'txtQtdade
        '
        Me.txtQtdade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdade.Location = New System.Drawing.Point(595, 77)
        Me.txtQtdade.MaxLength = 50
        Me.txtQtdade.Name = "txtQtdade"
        Me.txtQtdade.Size = New System.Drawing.Size(76, 20)
        Me.txtQtdade.TabIndex = 15
        Me.txtQtdade.Tag = ""
        Me.txtQtdade.Text = "0,00"
        Me.txtQtdade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.Location = New System.Drawing.Point(544, 80)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(45, 13)
        Me.lblValor.TabIndex = 14
        Me.lblValor.Tag = ""
        Me.lblValor.Text = "Qtdade:"
        '
        'cbxConta
        '
        Me.cbxConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxConta.FormattingEnabled = True
        Me.cbxConta.Location = New System.Drawing.Point(70, 76)
        Me.cbxConta.Name = "cbxConta"
        Me.cbxConta.Size = New System.Drawing.Size(136, 21)
        Me.cbxConta.TabIndex = 11
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(376, 51)
        Me.txtDescr_ordem.MaxLength = 150
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(295, 20)
        Me.txtDescr_ordem.TabIndex = 9
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = ""
        '
        'txtId_uar
        '
        Me.txtId_uar.BackColor = System.Drawing.SystemColors.Window
        Me.txtId_uar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_uar.Location = New System.Drawing.Point(70, 389)
        Me.txtId_uar.MaxLength = 150
        Me.txtId_uar.Name = "txtId_uar"
        Me.txtId_uar.Size = New System.Drawing.Size(55, 20)
        Me.txtId_uar.TabIndex = 61
        Me.txtId_uar.Tag = ""
        Me.txtId_uar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescri_uar
        '
        Me.txtDescri_uar.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_uar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_uar.Location = New System.Drawing.Point(161, 389)
        Me.txtDescri_uar.MaxLength = 150
        Me.txtDescri_uar.Name = "txtDescri_uar"
        Me.txtDescri_uar.ReadOnly = True
        Me.txtDescri_uar.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_uar.TabIndex = 63
        Me.txtDescri_uar.TabStop = False
        Me.txtDescri_uar.Tag = ""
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
        'btPesUAR
        '
        Me.btPesUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesUAR.Image = CType(resources.GetObject("btPesUAR.Image"), System.Drawing.Image)
        Me.btPesUAR.Location = New System.Drawing.Point(131, 386)
        Me.btPesUAR.Name = "btPesUAR"
        Me.btPesUAR.Size = New System.Drawing.Size(24, 24)
        Me.btPesUAR.TabIndex = 62
        Me.btPesUAR.TabStop = False
        Me.btPesUAR.Tag = ""
        Me.btPesUAR.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 366)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 57
        Me.Label12.Tag = ""
        Me.Label12.Text = "Centro 3:"
        '
        'lblUAR
        '
        Me.lblUAR.AutoSize = True
        Me.lblUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAR.Location = New System.Drawing.Point(6, 392)
        Me.lblUAR.Name = "lblUAR"
        Me.lblUAR.Size = New System.Drawing.Size(33, 13)
        Me.lblUAR.TabIndex = 60
        Me.lblUAR.Text = "UAR:"
        '
        'txtA6
        '
        Me.txtA6.BackColor = System.Drawing.SystemColors.Window
        Me.txtA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA6.Location = New System.Drawing.Point(70, 259)
        Me.txtA6.MaxLength = 150
        Me.txtA6.Name = "txtA6"
        Me.txtA6.Size = New System.Drawing.Size(55, 20)
        Me.txtA6.TabIndex = 45
        Me.txtA6.Tag = ""
        Me.txtA6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCM3
        '
        Me.txtCM3.BackColor = System.Drawing.SystemColors.Control
        Me.txtCM3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM3.Location = New System.Drawing.Point(70, 363)
        Me.txtCM3.MaxLength = 6
        Me.txtCM3.Name = "txtCM3"
        Me.txtCM3.ReadOnly = True
        Me.txtCM3.Size = New System.Drawing.Size(55, 20)
        Me.txtCM3.TabIndex = 58
        Me.txtCM3.TabStop = False
        Me.txtCM3.Tag = ""
        Me.txtCM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 287)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 48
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
        Me.txtDescriCM3.Location = New System.Drawing.Point(131, 363)
        Me.txtDescriCM3.MaxLength = 150
        Me.txtDescriCM3.Name = "txtDescriCM3"
        Me.txtDescriCM3.ReadOnly = True
        Me.txtDescriCM3.Size = New System.Drawing.Size(540, 20)
        Me.txtDescriCM3.TabIndex = 59
        Me.txtDescriCM3.TabStop = False
        Me.txtDescriCM3.Tag = ""
        '
        'lblA6
        '
        Me.lblA6.AutoSize = True
        Me.lblA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA6.Location = New System.Drawing.Point(6, 262)
        Me.lblA6.Name = "lblA6"
        Me.lblA6.Size = New System.Drawing.Size(55, 13)
        Me.lblA6.TabIndex = 44
        Me.lblA6.Tag = ""
        Me.lblA6.Text = "Atributo 6:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 54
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
        Me.txtCM2.Location = New System.Drawing.Point(70, 337)
        Me.txtCM2.MaxLength = 6
        Me.txtCM2.Name = "txtCM2"
        Me.txtCM2.ReadOnly = True
        Me.txtCM2.Size = New System.Drawing.Size(55, 20)
        Me.txtCM2.TabIndex = 55
        Me.txtCM2.TabStop = False
        Me.txtCM2.Tag = ""
        Me.txtCM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesA6
        '
        Me.btPesA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA6.Image = CType(resources.GetObject("btPesA6.Image"), System.Drawing.Image)
        Me.btPesA6.Location = New System.Drawing.Point(131, 259)
        Me.btPesA6.Name = "btPesA6"
        Me.btPesA6.Size = New System.Drawing.Size(24, 24)
        Me.btPesA6.TabIndex = 46
        Me.btPesA6.TabStop = False
        Me.btPesA6.Tag = ""
        Me.btPesA6.UseVisualStyleBackColor = True
        '
        'txtId_tipo_instalacao
        '
        Me.txtId_tipo_instalacao.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_instalacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_instalacao.Location = New System.Drawing.Point(70, 285)
        Me.txtId_tipo_instalacao.MaxLength = 6
        Me.txtId_tipo_instalacao.Name = "txtId_tipo_instalacao"
        Me.txtId_tipo_instalacao.ReadOnly = True
        Me.txtId_tipo_instalacao.Size = New System.Drawing.Size(55, 20)
        Me.txtId_tipo_instalacao.TabIndex = 49
        Me.txtId_tipo_instalacao.TabStop = False
        Me.txtId_tipo_instalacao.Tag = ""
        Me.txtId_tipo_instalacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescriCM2
        '
        Me.txtDescriCM2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM2.Location = New System.Drawing.Point(131, 337)
        Me.txtDescriCM2.MaxLength = 150
        Me.txtDescriCM2.Name = "txtDescriCM2"
        Me.txtDescriCM2.ReadOnly = True
        Me.txtDescriCM2.Size = New System.Drawing.Size(540, 20)
        Me.txtDescriCM2.TabIndex = 56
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
        Me.txtDescrInstalacao.Location = New System.Drawing.Point(131, 285)
        Me.txtDescrInstalacao.MaxLength = 150
        Me.txtDescrInstalacao.Name = "txtDescrInstalacao"
        Me.txtDescrInstalacao.ReadOnly = True
        Me.txtDescrInstalacao.Size = New System.Drawing.Size(540, 20)
        Me.txtDescrInstalacao.TabIndex = 50
        Me.txtDescrInstalacao.TabStop = False
        Me.txtDescrInstalacao.Tag = "ODI ODD ODS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 314)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 51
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
        Me.txtDescri_a6.Location = New System.Drawing.Point(161, 259)
        Me.txtDescri_a6.MaxLength = 150
        Me.txtDescri_a6.Name = "txtDescri_a6"
        Me.txtDescri_a6.ReadOnly = True
        Me.txtDescri_a6.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a6.TabIndex = 47
        Me.txtDescri_a6.TabStop = False
        Me.txtDescri_a6.Tag = ""
        '
        'txtCM1
        '
        Me.txtCM1.BackColor = System.Drawing.SystemColors.Control
        Me.txtCM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCM1.Location = New System.Drawing.Point(70, 311)
        Me.txtCM1.MaxLength = 6
        Me.txtCM1.Name = "txtCM1"
        Me.txtCM1.ReadOnly = True
        Me.txtCM1.Size = New System.Drawing.Size(55, 20)
        Me.txtCM1.TabIndex = 52
        Me.txtCM1.TabStop = False
        Me.txtCM1.Tag = ""
        Me.txtCM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescriCM1
        '
        Me.txtDescriCM1.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescriCM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescriCM1.Location = New System.Drawing.Point(131, 311)
        Me.txtDescriCM1.MaxLength = 150
        Me.txtDescriCM1.Name = "txtDescriCM1"
        Me.txtDescriCM1.ReadOnly = True
        Me.txtDescriCM1.Size = New System.Drawing.Size(540, 20)
        Me.txtDescriCM1.TabIndex = 53
        Me.txtDescriCM1.TabStop = False
        Me.txtDescriCM1.Tag = ""
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_ordem.Location = New System.Drawing.Point(70, 50)
        Me.txtCod_ordem.MaxLength = 11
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
        Me.txtA5.Location = New System.Drawing.Point(70, 233)
        Me.txtA5.MaxLength = 150
        Me.txtA5.Name = "txtA5"
        Me.txtA5.Size = New System.Drawing.Size(55, 20)
        Me.txtA5.TabIndex = 41
        Me.txtA5.Tag = ""
        Me.txtA5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA5
        '
        Me.lblA5.AutoSize = True
        Me.lblA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA5.Location = New System.Drawing.Point(6, 236)
        Me.lblA5.Name = "lblA5"
        Me.lblA5.Size = New System.Drawing.Size(55, 13)
        Me.lblA5.TabIndex = 40
        Me.lblA5.Tag = ""
        Me.lblA5.Text = "Atributo 5:"
        '
        'btPesA5
        '
        Me.btPesA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA5.Image = CType(resources.GetObject("btPesA5.Image"), System.Drawing.Image)
        Me.btPesA5.Location = New System.Drawing.Point(131, 233)
        Me.btPesA5.Name = "btPesA5"
        Me.btPesA5.Size = New System.Drawing.Size(24, 24)
        Me.btPesA5.TabIndex = 42
        Me.btPesA5.TabStop = False
        Me.btPesA5.Tag = ""
        Me.btPesA5.UseVisualStyleBackColor = True
        '
        'txtDescri_a5
        '
        Me.txtDescri_a5.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a5.Location = New System.Drawing.Point(161, 233)
        Me.txtDescri_a5.MaxLength = 150
        Me.txtDescri_a5.Name = "txtDescri_a5"
        Me.txtDescri_a5.ReadOnly = True
        Me.txtDescri_a5.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a5.TabIndex = 43
        Me.txtDescri_a5.TabStop = False
        Me.txtDescri_a5.Tag = ""
        '
        'txtA4
        '
        Me.txtA4.BackColor = System.Drawing.SystemColors.Window
        Me.txtA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA4.Location = New System.Drawing.Point(70, 207)
        Me.txtA4.MaxLength = 150
        Me.txtA4.Name = "txtA4"
        Me.txtA4.Size = New System.Drawing.Size(55, 20)
        Me.txtA4.TabIndex = 37
        Me.txtA4.Tag = ""
        Me.txtA4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA4
        '
        Me.lblA4.AutoSize = True
        Me.lblA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA4.Location = New System.Drawing.Point(6, 210)
        Me.lblA4.Name = "lblA4"
        Me.lblA4.Size = New System.Drawing.Size(55, 13)
        Me.lblA4.TabIndex = 36
        Me.lblA4.Tag = ""
        Me.lblA4.Text = "Atributo 4:"
        '
        'btPesA4
        '
        Me.btPesA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA4.Image = CType(resources.GetObject("btPesA4.Image"), System.Drawing.Image)
        Me.btPesA4.Location = New System.Drawing.Point(131, 207)
        Me.btPesA4.Name = "btPesA4"
        Me.btPesA4.Size = New System.Drawing.Size(24, 24)
        Me.btPesA4.TabIndex = 38
        Me.btPesA4.TabStop = False
        Me.btPesA4.Tag = ""
        Me.btPesA4.UseVisualStyleBackColor = True
        '
        'txtDescri_a4
        '
        Me.txtDescri_a4.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a4.Location = New System.Drawing.Point(161, 207)
        Me.txtDescri_a4.MaxLength = 150
        Me.txtDescri_a4.Name = "txtDescri_a4"
        Me.txtDescri_a4.ReadOnly = True
        Me.txtDescri_a4.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a4.TabIndex = 39
        Me.txtDescri_a4.TabStop = False
        Me.txtDescri_a4.Tag = ""
        '
        'txtA3
        '
        Me.txtA3.BackColor = System.Drawing.SystemColors.Window
        Me.txtA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA3.Location = New System.Drawing.Point(70, 181)
        Me.txtA3.MaxLength = 150
        Me.txtA3.Name = "txtA3"
        Me.txtA3.Size = New System.Drawing.Size(55, 20)
        Me.txtA3.TabIndex = 33
        Me.txtA3.Tag = ""
        Me.txtA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA3.Location = New System.Drawing.Point(6, 184)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(55, 13)
        Me.lblA3.TabIndex = 32
        Me.lblA3.Tag = ""
        Me.lblA3.Text = "Atributo 3:"
        '
        'btPesA3
        '
        Me.btPesA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA3.Image = CType(resources.GetObject("btPesA3.Image"), System.Drawing.Image)
        Me.btPesA3.Location = New System.Drawing.Point(131, 181)
        Me.btPesA3.Name = "btPesA3"
        Me.btPesA3.Size = New System.Drawing.Size(24, 24)
        Me.btPesA3.TabIndex = 34
        Me.btPesA3.TabStop = False
        Me.btPesA3.Tag = ""
        Me.btPesA3.UseVisualStyleBackColor = True
        '
        'txtDescri_a3
        '
        Me.txtDescri_a3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a3.Location = New System.Drawing.Point(161, 181)
        Me.txtDescri_a3.MaxLength = 150
        Me.txtDescri_a3.Name = "txtDescri_a3"
        Me.txtDescri_a3.ReadOnly = True
        Me.txtDescri_a3.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a3.TabIndex = 35
        Me.txtDescri_a3.TabStop = False
        Me.txtDescri_a3.Tag = ""
        '
        'txtA2
        '
        Me.txtA2.BackColor = System.Drawing.SystemColors.Window
        Me.txtA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2.Location = New System.Drawing.Point(70, 155)
        Me.txtA2.MaxLength = 150
        Me.txtA2.Name = "txtA2"
        Me.txtA2.Size = New System.Drawing.Size(55, 20)
        Me.txtA2.TabIndex = 29
        Me.txtA2.Tag = ""
        Me.txtA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA2.Location = New System.Drawing.Point(6, 158)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(55, 13)
        Me.lblA2.TabIndex = 28
        Me.lblA2.Tag = ""
        Me.lblA2.Text = "Atributo 2:"
        '
        'btPesA2
        '
        Me.btPesA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA2.Image = CType(resources.GetObject("btPesA2.Image"), System.Drawing.Image)
        Me.btPesA2.Location = New System.Drawing.Point(131, 155)
        Me.btPesA2.Name = "btPesA2"
        Me.btPesA2.Size = New System.Drawing.Size(24, 24)
        Me.btPesA2.TabIndex = 30
        Me.btPesA2.TabStop = False
        Me.btPesA2.Tag = ""
        Me.btPesA2.UseVisualStyleBackColor = True
        '
        'txtDescri_a2
        '
        Me.txtDescri_a2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a2.Location = New System.Drawing.Point(161, 155)
        Me.txtDescri_a2.MaxLength = 150
        Me.txtDescri_a2.Name = "txtDescri_a2"
        Me.txtDescri_a2.ReadOnly = True
        Me.txtDescri_a2.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_a2.TabIndex = 31
        Me.txtDescri_a2.TabStop = False
        Me.txtDescri_a2.Tag = ""
        '
        'txtCod_tipo_bem
        '
        Me.txtCod_tipo_bem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_bem.Location = New System.Drawing.Point(70, 129)
        Me.txtCod_tipo_bem.MaxLength = 150
        Me.txtCod_tipo_bem.Name = "txtCod_tipo_bem"
        Me.txtCod_tipo_bem.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_bem.TabIndex = 25
        Me.txtCod_tipo_bem.Tag = ""
        Me.txtCod_tipo_bem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_tipo_bem
        '
        Me.lblCod_tipo_bem.AutoSize = True
        Me.lblCod_tipo_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_bem.Location = New System.Drawing.Point(6, 132)
        Me.lblCod_tipo_bem.Name = "lblCod_tipo_bem"
        Me.lblCod_tipo_bem.Size = New System.Drawing.Size(55, 13)
        Me.lblCod_tipo_bem.TabIndex = 24
        Me.lblCod_tipo_bem.Tag = ""
        Me.lblCod_tipo_bem.Text = "Tipo Bem:"
        '
        'btPesTipoBem
        '
        Me.btPesTipoBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoBem.Image = CType(resources.GetObject("btPesTipoBem.Image"), System.Drawing.Image)
        Me.btPesTipoBem.Location = New System.Drawing.Point(131, 129)
        Me.btPesTipoBem.Name = "btPesTipoBem"
        Me.btPesTipoBem.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoBem.TabIndex = 26
        Me.btPesTipoBem.TabStop = False
        Me.btPesTipoBem.Tag = ""
        Me.btPesTipoBem.UseVisualStyleBackColor = True
        '
        'txtDescri_bem
        '
        Me.txtDescri_bem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_bem.Location = New System.Drawing.Point(161, 129)
        Me.txtDescri_bem.MaxLength = 150
        Me.txtDescri_bem.Name = "txtDescri_bem"
        Me.txtDescri_bem.ReadOnly = True
        Me.txtDescri_bem.Size = New System.Drawing.Size(510, 20)
        Me.txtDescri_bem.TabIndex = 27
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
        Me.txtCod_tipo_uc.TabIndex = 21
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
        Me.lblCod_tipo_uc.TabIndex = 20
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
        Me.btPesTipoUC.TabIndex = 22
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
        Me.txtDescri_uc.TabIndex = 23
        Me.txtDescri_uc.TabStop = False
        Me.txtDescri_uc.Tag = ""
        '
        'txtIdBaixa
        '
        Me.txtIdBaixa.BackColor = System.Drawing.SystemColors.Control
        Me.txtIdBaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdBaixa.Location = New System.Drawing.Point(70, 24)
        Me.txtIdBaixa.Name = "txtIdBaixa"
        Me.txtIdBaixa.ReadOnly = True
        Me.txtIdBaixa.Size = New System.Drawing.Size(55, 20)
        Me.txtIdBaixa.TabIndex = 1
        Me.txtIdBaixa.TabStop = False
        Me.txtIdBaixa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(700, 54)
        Me.tstPrincipalForm.TabIndex = 0
        Me.tstPrincipalForm.Text = "ToolStrip1"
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
        'txtNumeroPatrimonial
        '
        Me.txtNumeroPatrimonial.BackColor = System.Drawing.SystemColors.Control
        Me.txtNumeroPatrimonial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroPatrimonial.Location = New System.Drawing.Point(500, 24)
        Me.txtNumeroPatrimonial.Name = "txtNumeroPatrimonial"
        Me.txtNumeroPatrimonial.ReadOnly = True
        Me.txtNumeroPatrimonial.Size = New System.Drawing.Size(140, 20)
        Me.txtNumeroPatrimonial.TabIndex = 68
        Me.txtNumeroPatrimonial.TabStop = False
        Me.txtNumeroPatrimonial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmBaixaIndividual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 479)
        Me.Controls.Add(Me.gbxDados)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmBaixaIndividual"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Baixa de bem individual"
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    Friend WithEvents lblUAR As System.Windows.Forms.Label
    Friend WithEvents txtA6 As System.Windows.Forms.TextBox
    Friend WithEvents lblA6 As System.Windows.Forms.Label
    Friend WithEvents btPesA6 As System.Windows.Forms.Button
    Friend WithEvents txtDescri_a6 As System.Windows.Forms.TextBox
    Friend WithEvents txtA5 As System.Windows.Forms.TextBox
    Friend WithEvents lblA5 As System.Windows.Forms.Label
    Friend WithEvents btPesA5 As System.Windows.Forms.Button
    Friend WithEvents txtDescri_a5 As System.Windows.Forms.TextBox
    Friend WithEvents txtA4 As System.Windows.Forms.TextBox
    Friend WithEvents lblA4 As System.Windows.Forms.Label
    Friend WithEvents btPesA4 As System.Windows.Forms.Button
    Friend WithEvents txtDescri_a4 As System.Windows.Forms.TextBox
    Friend WithEvents txtA3 As System.Windows.Forms.TextBox
    Friend WithEvents lblA3 As System.Windows.Forms.Label
    Friend WithEvents btPesA3 As System.Windows.Forms.Button
    Friend WithEvents txtDescri_a3 As System.Windows.Forms.TextBox
    Friend WithEvents txtA2 As System.Windows.Forms.TextBox
    Friend WithEvents lblA2 As System.Windows.Forms.Label
    Friend WithEvents btPesA2 As System.Windows.Forms.Button
    Friend WithEvents txtDescri_a2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCod_tipo_bem As System.Windows.Forms.TextBox
    Friend WithEvents lblCod_tipo_bem As System.Windows.Forms.Label
    Friend WithEvents btPesTipoBem As System.Windows.Forms.Button
    Friend WithEvents txtDescri_bem As System.Windows.Forms.TextBox
    Friend WithEvents txtCod_tipo_uc As System.Windows.Forms.TextBox
    Friend WithEvents lblCod_tipo_uc As System.Windows.Forms.Label
    Friend WithEvents btPesTipoUC As System.Windows.Forms.Button
    Friend WithEvents txtDescri_uc As System.Windows.Forms.TextBox
    Friend WithEvents txtIdBaixa As System.Windows.Forms.TextBox
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cbxConta As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescr_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblCod_Conta As System.Windows.Forms.Label
    Friend WithEvents btPesOrdem As System.Windows.Forms.Button
    Friend WithEvents lblSub_ordem As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtQtdade As System.Windows.Forms.TextBox
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCM3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescriCM3 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCM2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescriCM2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCM1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDescriCM1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtId_tipo_instalacao As System.Windows.Forms.TextBox
    Friend WithEvents txtDescrInstalacao As System.Windows.Forms.TextBox
    Friend WithEvents txtId_uar As System.Windows.Forms.TextBox
    Friend WithEvents btPesUAR As System.Windows.Forms.Button
    Friend WithEvents txtDescri_uar As System.Windows.Forms.TextBox
    Friend WithEvents btNumeroPatrimonial As System.Windows.Forms.Button
    Friend WithEvents lbNumeroPatrimonial As System.Windows.Forms.Label
    Friend WithEvents txtRegistroImob As System.Windows.Forms.TextBox
    Friend WithEvents txtNumeroPatrimonial As System.Windows.Forms.TextBox
End Class
