<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelMateriais
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelMateriais))
        Me.gbxFiltros = New System.Windows.Forms.GroupBox()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.cbxOrdCampo = New System.Windows.Forms.ComboBox()
        Me.txtId_uar = New System.Windows.Forms.TextBox()
        Me.btPesUAR = New System.Windows.Forms.Button()
        Me.txtCod_tipo_uc3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDescri_uar = New System.Windows.Forms.TextBox()
        Me.btPesTipoUC3 = New System.Windows.Forms.Button()
        Me.txtDescri_uc3 = New System.Windows.Forms.TextBox()
        Me.lblUAR = New System.Windows.Forms.Label()
        Me.txtCod_tipo_uc2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btPesTipoUC2 = New System.Windows.Forms.Button()
        Me.txtDescri_uc2 = New System.Windows.Forms.TextBox()
        Me.txtA6 = New System.Windows.Forms.TextBox()
        Me.lblA6 = New System.Windows.Forms.Label()
        Me.btPesA6 = New System.Windows.Forms.Button()
        Me.txtDescri_a6 = New System.Windows.Forms.TextBox()
        Me.txtA5 = New System.Windows.Forms.TextBox()
        Me.lblA5 = New System.Windows.Forms.Label()
        Me.btPesA5 = New System.Windows.Forms.Button()
        Me.txtDescri_a5 = New System.Windows.Forms.TextBox()
        Me.txtA4 = New System.Windows.Forms.TextBox()
        Me.lblA4 = New System.Windows.Forms.Label()
        Me.btPesA4 = New System.Windows.Forms.Button()
        Me.txtDescri_a4 = New System.Windows.Forms.TextBox()
        Me.txtA3 = New System.Windows.Forms.TextBox()
        Me.lblA3 = New System.Windows.Forms.Label()
        Me.btPesA3 = New System.Windows.Forms.Button()
        Me.txtDescri_a3 = New System.Windows.Forms.TextBox()
        Me.txtA2 = New System.Windows.Forms.TextBox()
        Me.lblA2 = New System.Windows.Forms.Label()
        Me.btPesA2 = New System.Windows.Forms.Button()
        Me.txtDescri_a2 = New System.Windows.Forms.TextBox()
        Me.txtCod_tipo_bem = New System.Windows.Forms.TextBox()
        Me.lblCod_tipo_bem = New System.Windows.Forms.Label()
        Me.btPesTipoBem = New System.Windows.Forms.Button()
        Me.txtDescri_bem = New System.Windows.Forms.TextBox()
        Me.txtCod_tipo_uc = New System.Windows.Forms.TextBox()
        Me.lblCod_tipo_uc = New System.Windows.Forms.Label()
        Me.btPesTipoUC = New System.Windows.Forms.Button()
        Me.txtDescri_uc = New System.Windows.Forms.TextBox()
        Me.lblForma_cadast = New System.Windows.Forms.Label()
        Me.cbxForma_cadast = New System.Windows.Forms.ComboBox()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.cbxTipo = New System.Windows.Forms.ComboBox()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxFiltros.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxFiltros
        '
        Me.gbxFiltros.Controls.Add(Me.lblOrdem)
        Me.gbxFiltros.Controls.Add(Me.cbxOrdCampo)
        Me.gbxFiltros.Controls.Add(Me.txtId_uar)
        Me.gbxFiltros.Controls.Add(Me.btPesUAR)
        Me.gbxFiltros.Controls.Add(Me.txtCod_tipo_uc3)
        Me.gbxFiltros.Controls.Add(Me.Label5)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_uar)
        Me.gbxFiltros.Controls.Add(Me.btPesTipoUC3)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_uc3)
        Me.gbxFiltros.Controls.Add(Me.lblUAR)
        Me.gbxFiltros.Controls.Add(Me.txtCod_tipo_uc2)
        Me.gbxFiltros.Controls.Add(Me.Label4)
        Me.gbxFiltros.Controls.Add(Me.btPesTipoUC2)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_uc2)
        Me.gbxFiltros.Controls.Add(Me.txtA6)
        Me.gbxFiltros.Controls.Add(Me.lblA6)
        Me.gbxFiltros.Controls.Add(Me.btPesA6)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_a6)
        Me.gbxFiltros.Controls.Add(Me.txtA5)
        Me.gbxFiltros.Controls.Add(Me.lblA5)
        Me.gbxFiltros.Controls.Add(Me.btPesA5)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_a5)
        Me.gbxFiltros.Controls.Add(Me.txtA4)
        Me.gbxFiltros.Controls.Add(Me.lblA4)
        Me.gbxFiltros.Controls.Add(Me.btPesA4)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_a4)
        Me.gbxFiltros.Controls.Add(Me.txtA3)
        Me.gbxFiltros.Controls.Add(Me.lblA3)
        Me.gbxFiltros.Controls.Add(Me.btPesA3)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_a3)
        Me.gbxFiltros.Controls.Add(Me.txtA2)
        Me.gbxFiltros.Controls.Add(Me.lblA2)
        Me.gbxFiltros.Controls.Add(Me.btPesA2)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_a2)
        Me.gbxFiltros.Controls.Add(Me.txtCod_tipo_bem)
        Me.gbxFiltros.Controls.Add(Me.lblCod_tipo_bem)
        Me.gbxFiltros.Controls.Add(Me.btPesTipoBem)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_bem)
        Me.gbxFiltros.Controls.Add(Me.txtCod_tipo_uc)
        Me.gbxFiltros.Controls.Add(Me.lblCod_tipo_uc)
        Me.gbxFiltros.Controls.Add(Me.btPesTipoUC)
        Me.gbxFiltros.Controls.Add(Me.txtDescri_uc)
        Me.gbxFiltros.Controls.Add(Me.lblForma_cadast)
        Me.gbxFiltros.Controls.Add(Me.cbxForma_cadast)
        Me.gbxFiltros.Controls.Add(Me.lblTipo)
        Me.gbxFiltros.Controls.Add(Me.cbxTipo)
        Me.gbxFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxFiltros.Location = New System.Drawing.Point(12, 62)
        Me.gbxFiltros.Name = "gbxFiltros"
        Me.gbxFiltros.Size = New System.Drawing.Size(454, 342)
        Me.gbxFiltros.TabIndex = 1
        Me.gbxFiltros.TabStop = False
        Me.gbxFiltros.Text = "Opções de Impressão"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 314)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(66, 13)
        Me.lblOrdem.TabIndex = 44
        Me.lblOrdem.Text = "Ordenar por:"
        '
        'cbxOrdCampo
        '
        Me.cbxOrdCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrdCampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrdCampo.FormattingEnabled = True
        Me.cbxOrdCampo.Items.AddRange(New Object() {"Id", "Descrição"})
        Me.cbxOrdCampo.Location = New System.Drawing.Point(78, 311)
        Me.cbxOrdCampo.Name = "cbxOrdCampo"
        Me.cbxOrdCampo.Size = New System.Drawing.Size(150, 21)
        Me.cbxOrdCampo.TabIndex = 45
        '
        'txtId_uar
        '
        Me.txtId_uar.BackColor = System.Drawing.SystemColors.Window
        Me.txtId_uar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_uar.Location = New System.Drawing.Point(78, 103)
        Me.txtId_uar.MaxLength = 150
        Me.txtId_uar.Name = "txtId_uar"
        Me.txtId_uar.Size = New System.Drawing.Size(55, 20)
        Me.txtId_uar.TabIndex = 13
        Me.txtId_uar.Tag = ""
        Me.txtId_uar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesUAR
        '
        Me.btPesUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesUAR.Image = CType(resources.GetObject("btPesUAR.Image"), System.Drawing.Image)
        Me.btPesUAR.Location = New System.Drawing.Point(139, 103)
        Me.btPesUAR.Name = "btPesUAR"
        Me.btPesUAR.Size = New System.Drawing.Size(24, 24)
        Me.btPesUAR.TabIndex = 14
        Me.btPesUAR.TabStop = False
        Me.btPesUAR.Tag = ""
        Me.btPesUAR.UseVisualStyleBackColor = True
        '
        'txtCod_tipo_uc3
        '
        Me.txtCod_tipo_uc3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_uc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_uc3.Location = New System.Drawing.Point(78, 285)
        Me.txtCod_tipo_uc3.MaxLength = 150
        Me.txtCod_tipo_uc3.Name = "txtCod_tipo_uc3"
        Me.txtCod_tipo_uc3.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_uc3.TabIndex = 41
        Me.txtCod_tipo_uc3.Tag = ""
        Me.txtCod_tipo_uc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 288)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Tag = ""
        Me.Label5.Text = "Tipo UC 3:"
        '
        'txtDescri_uar
        '
        Me.txtDescri_uar.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_uar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_uar.Location = New System.Drawing.Point(169, 103)
        Me.txtDescri_uar.MaxLength = 150
        Me.txtDescri_uar.Name = "txtDescri_uar"
        Me.txtDescri_uar.ReadOnly = True
        Me.txtDescri_uar.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_uar.TabIndex = 15
        Me.txtDescri_uar.TabStop = False
        Me.txtDescri_uar.Tag = ""
        '
        'btPesTipoUC3
        '
        Me.btPesTipoUC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoUC3.Image = CType(resources.GetObject("btPesTipoUC3.Image"), System.Drawing.Image)
        Me.btPesTipoUC3.Location = New System.Drawing.Point(139, 285)
        Me.btPesTipoUC3.Name = "btPesTipoUC3"
        Me.btPesTipoUC3.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoUC3.TabIndex = 42
        Me.btPesTipoUC3.TabStop = False
        Me.btPesTipoUC3.Tag = ""
        Me.btPesTipoUC3.UseVisualStyleBackColor = True
        '
        'txtDescri_uc3
        '
        Me.txtDescri_uc3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_uc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_uc3.Location = New System.Drawing.Point(169, 285)
        Me.txtDescri_uc3.MaxLength = 150
        Me.txtDescri_uc3.Name = "txtDescri_uc3"
        Me.txtDescri_uc3.ReadOnly = True
        Me.txtDescri_uc3.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_uc3.TabIndex = 43
        Me.txtDescri_uc3.TabStop = False
        Me.txtDescri_uc3.Tag = ""
        '
        'lblUAR
        '
        Me.lblUAR.AutoSize = True
        Me.lblUAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAR.Location = New System.Drawing.Point(6, 106)
        Me.lblUAR.Name = "lblUAR"
        Me.lblUAR.Size = New System.Drawing.Size(33, 13)
        Me.lblUAR.TabIndex = 12
        Me.lblUAR.Text = "UAR:"
        '
        'txtCod_tipo_uc2
        '
        Me.txtCod_tipo_uc2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_uc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_uc2.Location = New System.Drawing.Point(78, 259)
        Me.txtCod_tipo_uc2.MaxLength = 150
        Me.txtCod_tipo_uc2.Name = "txtCod_tipo_uc2"
        Me.txtCod_tipo_uc2.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_uc2.TabIndex = 37
        Me.txtCod_tipo_uc2.Tag = ""
        Me.txtCod_tipo_uc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Tag = ""
        Me.Label4.Text = "Tipo UC 2:"
        '
        'btPesTipoUC2
        '
        Me.btPesTipoUC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoUC2.Image = CType(resources.GetObject("btPesTipoUC2.Image"), System.Drawing.Image)
        Me.btPesTipoUC2.Location = New System.Drawing.Point(139, 259)
        Me.btPesTipoUC2.Name = "btPesTipoUC2"
        Me.btPesTipoUC2.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoUC2.TabIndex = 38
        Me.btPesTipoUC2.TabStop = False
        Me.btPesTipoUC2.Tag = ""
        Me.btPesTipoUC2.UseVisualStyleBackColor = True
        '
        'txtDescri_uc2
        '
        Me.txtDescri_uc2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_uc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_uc2.Location = New System.Drawing.Point(169, 259)
        Me.txtDescri_uc2.MaxLength = 150
        Me.txtDescri_uc2.Name = "txtDescri_uc2"
        Me.txtDescri_uc2.ReadOnly = True
        Me.txtDescri_uc2.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_uc2.TabIndex = 39
        Me.txtDescri_uc2.TabStop = False
        Me.txtDescri_uc2.Tag = ""
        '
        'txtA6
        '
        Me.txtA6.BackColor = System.Drawing.SystemColors.Window
        Me.txtA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA6.Location = New System.Drawing.Point(78, 233)
        Me.txtA6.MaxLength = 150
        Me.txtA6.Name = "txtA6"
        Me.txtA6.Size = New System.Drawing.Size(55, 20)
        Me.txtA6.TabIndex = 33
        Me.txtA6.Tag = ""
        Me.txtA6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA6
        '
        Me.lblA6.AutoSize = True
        Me.lblA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA6.Location = New System.Drawing.Point(6, 236)
        Me.lblA6.Name = "lblA6"
        Me.lblA6.Size = New System.Drawing.Size(55, 13)
        Me.lblA6.TabIndex = 32
        Me.lblA6.Tag = ""
        Me.lblA6.Text = "Atributo 6:"
        '
        'btPesA6
        '
        Me.btPesA6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA6.Image = CType(resources.GetObject("btPesA6.Image"), System.Drawing.Image)
        Me.btPesA6.Location = New System.Drawing.Point(139, 233)
        Me.btPesA6.Name = "btPesA6"
        Me.btPesA6.Size = New System.Drawing.Size(24, 24)
        Me.btPesA6.TabIndex = 34
        Me.btPesA6.TabStop = False
        Me.btPesA6.Tag = ""
        Me.btPesA6.UseVisualStyleBackColor = True
        '
        'txtDescri_a6
        '
        Me.txtDescri_a6.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a6.Location = New System.Drawing.Point(169, 233)
        Me.txtDescri_a6.MaxLength = 150
        Me.txtDescri_a6.Name = "txtDescri_a6"
        Me.txtDescri_a6.ReadOnly = True
        Me.txtDescri_a6.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_a6.TabIndex = 35
        Me.txtDescri_a6.TabStop = False
        Me.txtDescri_a6.Tag = ""
        '
        'txtA5
        '
        Me.txtA5.BackColor = System.Drawing.SystemColors.Window
        Me.txtA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA5.Location = New System.Drawing.Point(78, 207)
        Me.txtA5.MaxLength = 150
        Me.txtA5.Name = "txtA5"
        Me.txtA5.Size = New System.Drawing.Size(55, 20)
        Me.txtA5.TabIndex = 29
        Me.txtA5.Tag = ""
        Me.txtA5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA5
        '
        Me.lblA5.AutoSize = True
        Me.lblA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA5.Location = New System.Drawing.Point(6, 210)
        Me.lblA5.Name = "lblA5"
        Me.lblA5.Size = New System.Drawing.Size(55, 13)
        Me.lblA5.TabIndex = 28
        Me.lblA5.Tag = ""
        Me.lblA5.Text = "Atributo 5:"
        '
        'btPesA5
        '
        Me.btPesA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA5.Image = CType(resources.GetObject("btPesA5.Image"), System.Drawing.Image)
        Me.btPesA5.Location = New System.Drawing.Point(139, 207)
        Me.btPesA5.Name = "btPesA5"
        Me.btPesA5.Size = New System.Drawing.Size(24, 24)
        Me.btPesA5.TabIndex = 30
        Me.btPesA5.TabStop = False
        Me.btPesA5.Tag = ""
        Me.btPesA5.UseVisualStyleBackColor = True
        '
        'txtDescri_a5
        '
        Me.txtDescri_a5.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a5.Location = New System.Drawing.Point(169, 207)
        Me.txtDescri_a5.MaxLength = 150
        Me.txtDescri_a5.Name = "txtDescri_a5"
        Me.txtDescri_a5.ReadOnly = True
        Me.txtDescri_a5.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_a5.TabIndex = 31
        Me.txtDescri_a5.TabStop = False
        Me.txtDescri_a5.Tag = ""
        '
        'txtA4
        '
        Me.txtA4.BackColor = System.Drawing.SystemColors.Window
        Me.txtA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA4.Location = New System.Drawing.Point(78, 181)
        Me.txtA4.MaxLength = 150
        Me.txtA4.Name = "txtA4"
        Me.txtA4.Size = New System.Drawing.Size(55, 20)
        Me.txtA4.TabIndex = 25
        Me.txtA4.Tag = ""
        Me.txtA4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA4
        '
        Me.lblA4.AutoSize = True
        Me.lblA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA4.Location = New System.Drawing.Point(6, 184)
        Me.lblA4.Name = "lblA4"
        Me.lblA4.Size = New System.Drawing.Size(55, 13)
        Me.lblA4.TabIndex = 24
        Me.lblA4.Tag = ""
        Me.lblA4.Text = "Atributo 4:"
        '
        'btPesA4
        '
        Me.btPesA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA4.Image = CType(resources.GetObject("btPesA4.Image"), System.Drawing.Image)
        Me.btPesA4.Location = New System.Drawing.Point(139, 181)
        Me.btPesA4.Name = "btPesA4"
        Me.btPesA4.Size = New System.Drawing.Size(24, 24)
        Me.btPesA4.TabIndex = 26
        Me.btPesA4.TabStop = False
        Me.btPesA4.Tag = ""
        Me.btPesA4.UseVisualStyleBackColor = True
        '
        'txtDescri_a4
        '
        Me.txtDescri_a4.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a4.Location = New System.Drawing.Point(169, 181)
        Me.txtDescri_a4.MaxLength = 150
        Me.txtDescri_a4.Name = "txtDescri_a4"
        Me.txtDescri_a4.ReadOnly = True
        Me.txtDescri_a4.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_a4.TabIndex = 27
        Me.txtDescri_a4.TabStop = False
        Me.txtDescri_a4.Tag = ""
        '
        'txtA3
        '
        Me.txtA3.BackColor = System.Drawing.SystemColors.Window
        Me.txtA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA3.Location = New System.Drawing.Point(78, 155)
        Me.txtA3.MaxLength = 150
        Me.txtA3.Name = "txtA3"
        Me.txtA3.Size = New System.Drawing.Size(55, 20)
        Me.txtA3.TabIndex = 21
        Me.txtA3.Tag = ""
        Me.txtA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA3.Location = New System.Drawing.Point(6, 158)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(55, 13)
        Me.lblA3.TabIndex = 20
        Me.lblA3.Tag = ""
        Me.lblA3.Text = "Atributo 3:"
        '
        'btPesA3
        '
        Me.btPesA3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA3.Image = CType(resources.GetObject("btPesA3.Image"), System.Drawing.Image)
        Me.btPesA3.Location = New System.Drawing.Point(139, 155)
        Me.btPesA3.Name = "btPesA3"
        Me.btPesA3.Size = New System.Drawing.Size(24, 24)
        Me.btPesA3.TabIndex = 22
        Me.btPesA3.TabStop = False
        Me.btPesA3.Tag = ""
        Me.btPesA3.UseVisualStyleBackColor = True
        '
        'txtDescri_a3
        '
        Me.txtDescri_a3.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a3.Location = New System.Drawing.Point(169, 155)
        Me.txtDescri_a3.MaxLength = 150
        Me.txtDescri_a3.Name = "txtDescri_a3"
        Me.txtDescri_a3.ReadOnly = True
        Me.txtDescri_a3.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_a3.TabIndex = 23
        Me.txtDescri_a3.TabStop = False
        Me.txtDescri_a3.Tag = ""
        '
        'txtA2
        '
        Me.txtA2.BackColor = System.Drawing.SystemColors.Window
        Me.txtA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA2.Location = New System.Drawing.Point(78, 129)
        Me.txtA2.MaxLength = 150
        Me.txtA2.Name = "txtA2"
        Me.txtA2.Size = New System.Drawing.Size(55, 20)
        Me.txtA2.TabIndex = 17
        Me.txtA2.Tag = ""
        Me.txtA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA2.Location = New System.Drawing.Point(6, 132)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(55, 13)
        Me.lblA2.TabIndex = 16
        Me.lblA2.Tag = ""
        Me.lblA2.Text = "Atributo 2:"
        '
        'btPesA2
        '
        Me.btPesA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesA2.Image = CType(resources.GetObject("btPesA2.Image"), System.Drawing.Image)
        Me.btPesA2.Location = New System.Drawing.Point(139, 129)
        Me.btPesA2.Name = "btPesA2"
        Me.btPesA2.Size = New System.Drawing.Size(24, 24)
        Me.btPesA2.TabIndex = 18
        Me.btPesA2.TabStop = False
        Me.btPesA2.Tag = ""
        Me.btPesA2.UseVisualStyleBackColor = True
        '
        'txtDescri_a2
        '
        Me.txtDescri_a2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_a2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_a2.Location = New System.Drawing.Point(169, 129)
        Me.txtDescri_a2.MaxLength = 150
        Me.txtDescri_a2.Name = "txtDescri_a2"
        Me.txtDescri_a2.ReadOnly = True
        Me.txtDescri_a2.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_a2.TabIndex = 19
        Me.txtDescri_a2.TabStop = False
        Me.txtDescri_a2.Tag = ""
        '
        'txtCod_tipo_bem
        '
        Me.txtCod_tipo_bem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_bem.Location = New System.Drawing.Point(78, 77)
        Me.txtCod_tipo_bem.MaxLength = 150
        Me.txtCod_tipo_bem.Name = "txtCod_tipo_bem"
        Me.txtCod_tipo_bem.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_bem.TabIndex = 9
        Me.txtCod_tipo_bem.Tag = ""
        Me.txtCod_tipo_bem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_tipo_bem
        '
        Me.lblCod_tipo_bem.AutoSize = True
        Me.lblCod_tipo_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_bem.Location = New System.Drawing.Point(6, 80)
        Me.lblCod_tipo_bem.Name = "lblCod_tipo_bem"
        Me.lblCod_tipo_bem.Size = New System.Drawing.Size(55, 13)
        Me.lblCod_tipo_bem.TabIndex = 8
        Me.lblCod_tipo_bem.Tag = ""
        Me.lblCod_tipo_bem.Text = "Tipo Bem:"
        '
        'btPesTipoBem
        '
        Me.btPesTipoBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoBem.Image = CType(resources.GetObject("btPesTipoBem.Image"), System.Drawing.Image)
        Me.btPesTipoBem.Location = New System.Drawing.Point(139, 77)
        Me.btPesTipoBem.Name = "btPesTipoBem"
        Me.btPesTipoBem.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoBem.TabIndex = 10
        Me.btPesTipoBem.TabStop = False
        Me.btPesTipoBem.Tag = ""
        Me.btPesTipoBem.UseVisualStyleBackColor = True
        '
        'txtDescri_bem
        '
        Me.txtDescri_bem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_bem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_bem.Location = New System.Drawing.Point(169, 77)
        Me.txtDescri_bem.MaxLength = 150
        Me.txtDescri_bem.Name = "txtDescri_bem"
        Me.txtDescri_bem.ReadOnly = True
        Me.txtDescri_bem.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_bem.TabIndex = 11
        Me.txtDescri_bem.TabStop = False
        Me.txtDescri_bem.Tag = ""
        '
        'txtCod_tipo_uc
        '
        Me.txtCod_tipo_uc.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_uc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_uc.Location = New System.Drawing.Point(78, 51)
        Me.txtCod_tipo_uc.MaxLength = 150
        Me.txtCod_tipo_uc.Name = "txtCod_tipo_uc"
        Me.txtCod_tipo_uc.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_uc.TabIndex = 5
        Me.txtCod_tipo_uc.Tag = ""
        Me.txtCod_tipo_uc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_tipo_uc
        '
        Me.lblCod_tipo_uc.AutoSize = True
        Me.lblCod_tipo_uc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_uc.Location = New System.Drawing.Point(6, 54)
        Me.lblCod_tipo_uc.Name = "lblCod_tipo_uc"
        Me.lblCod_tipo_uc.Size = New System.Drawing.Size(49, 13)
        Me.lblCod_tipo_uc.TabIndex = 4
        Me.lblCod_tipo_uc.Tag = ""
        Me.lblCod_tipo_uc.Text = "Tipo UC:"
        '
        'btPesTipoUC
        '
        Me.btPesTipoUC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesTipoUC.Image = CType(resources.GetObject("btPesTipoUC.Image"), System.Drawing.Image)
        Me.btPesTipoUC.Location = New System.Drawing.Point(139, 51)
        Me.btPesTipoUC.Name = "btPesTipoUC"
        Me.btPesTipoUC.Size = New System.Drawing.Size(24, 24)
        Me.btPesTipoUC.TabIndex = 6
        Me.btPesTipoUC.TabStop = False
        Me.btPesTipoUC.Tag = ""
        Me.btPesTipoUC.UseVisualStyleBackColor = True
        '
        'txtDescri_uc
        '
        Me.txtDescri_uc.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescri_uc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescri_uc.Location = New System.Drawing.Point(169, 51)
        Me.txtDescri_uc.MaxLength = 150
        Me.txtDescri_uc.Name = "txtDescri_uc"
        Me.txtDescri_uc.ReadOnly = True
        Me.txtDescri_uc.Size = New System.Drawing.Size(273, 20)
        Me.txtDescri_uc.TabIndex = 7
        Me.txtDescri_uc.TabStop = False
        Me.txtDescri_uc.Tag = ""
        '
        'lblForma_cadast
        '
        Me.lblForma_cadast.AutoSize = True
        Me.lblForma_cadast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForma_cadast.Location = New System.Drawing.Point(241, 27)
        Me.lblForma_cadast.Name = "lblForma_cadast"
        Me.lblForma_cadast.Size = New System.Drawing.Size(84, 13)
        Me.lblForma_cadast.TabIndex = 2
        Me.lblForma_cadast.Tag = ""
        Me.lblForma_cadast.Text = "Forma Cadastro:"
        '
        'cbxForma_cadast
        '
        Me.cbxForma_cadast.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxForma_cadast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxForma_cadast.FormattingEnabled = True
        Me.cbxForma_cadast.Items.AddRange(New Object() {"TODAS", "MASSA", "INDIVIDUAL"})
        Me.cbxForma_cadast.Location = New System.Drawing.Point(331, 24)
        Me.cbxForma_cadast.Name = "cbxForma_cadast"
        Me.cbxForma_cadast.Size = New System.Drawing.Size(111, 21)
        Me.cbxForma_cadast.TabIndex = 3
        Me.cbxForma_cadast.Tag = ""
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(6, 27)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 0
        Me.lblTipo.Tag = "ODI "
        Me.lblTipo.Text = "Tipo:"
        '
        'cbxTipo
        '
        Me.cbxTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTipo.FormattingEnabled = True
        Me.cbxTipo.Items.AddRange(New Object() {"TODOS", "UNIDADE DE CADASTRO", "COMPONENTE MENOR"})
        Me.cbxTipo.Location = New System.Drawing.Point(78, 24)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.Size = New System.Drawing.Size(157, 21)
        Me.cbxTipo.TabIndex = 1
        Me.cbxTipo.Tag = ""
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(479, 54)
        Me.tsMenuPrincipal.TabIndex = 0
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmRelMateriais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 414)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.gbxFiltros)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRelMateriais"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de materiais"
        Me.gbxFiltros.ResumeLayout(False)
        Me.gbxFiltros.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxFiltros As System.Windows.Forms.GroupBox
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtId_uar As System.Windows.Forms.TextBox
    Friend WithEvents btPesUAR As System.Windows.Forms.Button
    Friend WithEvents txtCod_tipo_uc3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDescri_uar As System.Windows.Forms.TextBox
    Friend WithEvents btPesTipoUC3 As System.Windows.Forms.Button
    Friend WithEvents txtDescri_uc3 As System.Windows.Forms.TextBox
    Friend WithEvents lblUAR As System.Windows.Forms.Label
    Friend WithEvents txtCod_tipo_uc2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btPesTipoUC2 As System.Windows.Forms.Button
    Friend WithEvents txtDescri_uc2 As System.Windows.Forms.TextBox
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
    Friend WithEvents lblForma_cadast As System.Windows.Forms.Label
    Friend WithEvents cbxForma_cadast As System.Windows.Forms.ComboBox
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents cbxTipo As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents cbxOrdCampo As System.Windows.Forms.ComboBox
End Class
