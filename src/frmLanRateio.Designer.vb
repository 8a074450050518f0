<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanRateio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLanRateio))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.gbxValores = New System.Windows.Forms.GroupBox
        Me.txtUnidades = New System.Windows.Forms.TextBox
        Me.lblUnidades = New System.Windows.Forms.Label
        Me.txtDespesas = New System.Windows.Forms.TextBox
        Me.lblDespesas = New System.Windows.Forms.Label
        Me.txtMesAno = New System.Windows.Forms.MaskedTextBox
        Me.lblMesAno = New System.Windows.Forms.Label
        Me.gbxOrdens = New System.Windows.Forms.GroupBox
        Me.txtTotOrdem = New System.Windows.Forms.TextBox
        Me.btnProcessar = New System.Windows.Forms.Button
        Me.lblTotOrdem = New System.Windows.Forms.Label
        Me.lvOrdens = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.btnVisualizar = New System.Windows.Forms.Button
        Me.tabControle = New System.Windows.Forms.TabControl
        Me.TabProcess = New System.Windows.Forms.TabPage
        Me.gbxTotalizacao = New System.Windows.Forms.GroupBox
        Me.txtMax10 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMaxDespesa = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbxRateado = New System.Windows.Forms.GroupBox
        Me.txtValorRateio = New System.Windows.Forms.TextBox
        Me.lblRateado = New System.Windows.Forms.Label
        Me.lblPerc3 = New System.Windows.Forms.Label
        Me.txtPercTotal = New System.Windows.Forms.TextBox
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblPerc2 = New System.Windows.Forms.Label
        Me.txtPercUnidOperativa = New System.Windows.Forms.TextBox
        Me.lblPerc1 = New System.Windows.Forms.Label
        Me.txtPercPessoalTerceiros = New System.Windows.Forms.TextBox
        Me.txtUnidOperativa = New System.Windows.Forms.TextBox
        Me.lblUnidOperativa = New System.Windows.Forms.Label
        Me.txtPessoalTerceiros = New System.Windows.Forms.TextBox
        Me.lblPessoalTerceiros = New System.Windows.Forms.Label
        Me.tabDespesas = New System.Windows.Forms.TabPage
        Me.per25 = New System.Windows.Forms.Label
        Me.per24 = New System.Windows.Forms.Label
        Me.per23 = New System.Windows.Forms.Label
        Me.per22 = New System.Windows.Forms.Label
        Me.per21 = New System.Windows.Forms.Label
        Me.per20 = New System.Windows.Forms.Label
        Me.per19 = New System.Windows.Forms.Label
        Me.per18 = New System.Windows.Forms.Label
        Me.per17 = New System.Windows.Forms.Label
        Me.per16 = New System.Windows.Forms.Label
        Me.per15 = New System.Windows.Forms.Label
        Me.per14 = New System.Windows.Forms.Label
        Me.per13 = New System.Windows.Forms.Label
        Me.per12 = New System.Windows.Forms.Label
        Me.per11 = New System.Windows.Forms.Label
        Me.per10 = New System.Windows.Forms.Label
        Me.per09 = New System.Windows.Forms.Label
        Me.per08 = New System.Windows.Forms.Label
        Me.per07 = New System.Windows.Forms.Label
        Me.per06 = New System.Windows.Forms.Label
        Me.per05 = New System.Windows.Forms.Label
        Me.per04 = New System.Windows.Forms.Label
        Me.per03 = New System.Windows.Forms.Label
        Me.per02 = New System.Windows.Forms.Label
        Me.per01 = New System.Windows.Forms.Label
        Me.per00 = New System.Windows.Forms.Label
        Me.txtTotalDespesas = New System.Windows.Forms.TextBox
        Me.lblTotalDespesas = New System.Windows.Forms.Label
        Me.txtValor25 = New System.Windows.Forms.TextBox
        Me.lblConta25 = New System.Windows.Forms.Label
        Me.txtValor24 = New System.Windows.Forms.TextBox
        Me.lblConta24 = New System.Windows.Forms.Label
        Me.txtValor23 = New System.Windows.Forms.TextBox
        Me.lblConta23 = New System.Windows.Forms.Label
        Me.txtValor22 = New System.Windows.Forms.TextBox
        Me.lblConta22 = New System.Windows.Forms.Label
        Me.txtValor21 = New System.Windows.Forms.TextBox
        Me.lblConta21 = New System.Windows.Forms.Label
        Me.txtValor20 = New System.Windows.Forms.TextBox
        Me.lblConta20 = New System.Windows.Forms.Label
        Me.txtValor19 = New System.Windows.Forms.TextBox
        Me.lblConta19 = New System.Windows.Forms.Label
        Me.txtValor18 = New System.Windows.Forms.TextBox
        Me.lblConta18 = New System.Windows.Forms.Label
        Me.txtValor17 = New System.Windows.Forms.TextBox
        Me.lblConta17 = New System.Windows.Forms.Label
        Me.txtValor16 = New System.Windows.Forms.TextBox
        Me.lblConta16 = New System.Windows.Forms.Label
        Me.txtValor15 = New System.Windows.Forms.TextBox
        Me.lblConta15 = New System.Windows.Forms.Label
        Me.txtValor14 = New System.Windows.Forms.TextBox
        Me.lblConta14 = New System.Windows.Forms.Label
        Me.txtValor13 = New System.Windows.Forms.TextBox
        Me.lblConta13 = New System.Windows.Forms.Label
        Me.txtValor12 = New System.Windows.Forms.TextBox
        Me.lblConta12 = New System.Windows.Forms.Label
        Me.txtValor11 = New System.Windows.Forms.TextBox
        Me.lblConta11 = New System.Windows.Forms.Label
        Me.txtValor10 = New System.Windows.Forms.TextBox
        Me.lblConta10 = New System.Windows.Forms.Label
        Me.txtValor09 = New System.Windows.Forms.TextBox
        Me.lblConta09 = New System.Windows.Forms.Label
        Me.txtValor08 = New System.Windows.Forms.TextBox
        Me.lblConta08 = New System.Windows.Forms.Label
        Me.txtValor07 = New System.Windows.Forms.TextBox
        Me.lblConta07 = New System.Windows.Forms.Label
        Me.txtValor06 = New System.Windows.Forms.TextBox
        Me.lblConta06 = New System.Windows.Forms.Label
        Me.txtValor05 = New System.Windows.Forms.TextBox
        Me.lblConta05 = New System.Windows.Forms.Label
        Me.txtValor04 = New System.Windows.Forms.TextBox
        Me.lblConta04 = New System.Windows.Forms.Label
        Me.txtValor03 = New System.Windows.Forms.TextBox
        Me.lblConta03 = New System.Windows.Forms.Label
        Me.txtValor02 = New System.Windows.Forms.TextBox
        Me.lblConta02 = New System.Windows.Forms.Label
        Me.txtValor01 = New System.Windows.Forms.TextBox
        Me.lblConta01 = New System.Windows.Forms.Label
        Me.txtValor00 = New System.Windows.Forms.TextBox
        Me.lblConta00 = New System.Windows.Forms.Label
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxValores.SuspendLayout()
        Me.gbxOrdens.SuspendLayout()
        Me.tabControle.SuspendLayout()
        Me.TabProcess.SuspendLayout()
        Me.gbxTotalizacao.SuspendLayout()
        Me.gbxRateado.SuspendLayout()
        Me.tabDespesas.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(635, 54)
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
        'gbxValores
        '
        Me.gbxValores.Controls.Add(Me.txtUnidades)
        Me.gbxValores.Controls.Add(Me.lblUnidades)
        Me.gbxValores.Controls.Add(Me.txtDespesas)
        Me.gbxValores.Controls.Add(Me.lblDespesas)
        Me.gbxValores.Controls.Add(Me.txtMesAno)
        Me.gbxValores.Controls.Add(Me.lblMesAno)
        Me.gbxValores.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxValores.Location = New System.Drawing.Point(6, 6)
        Me.gbxValores.Name = "gbxValores"
        Me.gbxValores.Size = New System.Drawing.Size(593, 72)
        Me.gbxValores.TabIndex = 0
        Me.gbxValores.TabStop = False
        Me.gbxValores.Text = "Valores"
        '
        'txtUnidades
        '
        Me.txtUnidades.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidades.Location = New System.Drawing.Point(492, 45)
        Me.txtUnidades.MaxLength = 50
        Me.txtUnidades.Name = "txtUnidades"
        Me.txtUnidades.Size = New System.Drawing.Size(95, 20)
        Me.txtUnidades.TabIndex = 5
        Me.txtUnidades.Tag = "ODI ODD ODS ODR ODP"
        Me.txtUnidades.Text = "0,00"
        Me.txtUnidades.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnidades
        '
        Me.lblUnidades.AutoSize = True
        Me.lblUnidades.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnidades.Location = New System.Drawing.Point(172, 48)
        Me.lblUnidades.Name = "lblUnidades"
        Me.lblUnidades.Size = New System.Drawing.Size(314, 13)
        Me.lblUnidades.TabIndex = 4
        Me.lblUnidades.Tag = ""
        Me.lblUnidades.Text = "Valor das Unidades Operativas (615.0X.1.1.01 e 615.0X.1.1.21) :"
        '
        'txtDespesas
        '
        Me.txtDespesas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDespesas.Location = New System.Drawing.Point(492, 19)
        Me.txtDespesas.MaxLength = 50
        Me.txtDespesas.Name = "txtDespesas"
        Me.txtDespesas.Size = New System.Drawing.Size(95, 20)
        Me.txtDespesas.TabIndex = 3
        Me.txtDespesas.Tag = "ODI ODD ODS ODR ODP"
        Me.txtDespesas.Text = "0,00"
        Me.txtDespesas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDespesas
        '
        Me.lblDespesas.AutoSize = True
        Me.lblDespesas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDespesas.Location = New System.Drawing.Point(241, 22)
        Me.lblDespesas.Name = "lblDespesas"
        Me.lblDespesas.Size = New System.Drawing.Size(245, 13)
        Me.lblDespesas.TabIndex = 2
        Me.lblDespesas.Tag = ""
        Me.lblDespesas.Text = "Valor das Despesas de Adm. Central (615.04.1.1) :"
        '
        'txtMesAno
        '
        Me.txtMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMesAno.HidePromptOnLeave = True
        Me.txtMesAno.Location = New System.Drawing.Point(66, 19)
        Me.txtMesAno.Mask = "00/0000"
        Me.txtMesAno.Name = "txtMesAno"
        Me.txtMesAno.Size = New System.Drawing.Size(56, 20)
        Me.txtMesAno.TabIndex = 1
        Me.txtMesAno.Tag = ""
        Me.txtMesAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMesAno
        '
        Me.lblMesAno.AutoSize = True
        Me.lblMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMesAno.Location = New System.Drawing.Point(6, 22)
        Me.lblMesAno.Name = "lblMesAno"
        Me.lblMesAno.Size = New System.Drawing.Size(54, 13)
        Me.lblMesAno.TabIndex = 0
        Me.lblMesAno.Tag = ""
        Me.lblMesAno.Text = "Mês/Ano:"
        '
        'gbxOrdens
        '
        Me.gbxOrdens.Controls.Add(Me.txtTotOrdem)
        Me.gbxOrdens.Controls.Add(Me.btnProcessar)
        Me.gbxOrdens.Controls.Add(Me.lblTotOrdem)
        Me.gbxOrdens.Controls.Add(Me.lvOrdens)
        Me.gbxOrdens.Controls.Add(Me.btnVisualizar)
        Me.gbxOrdens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxOrdens.Location = New System.Drawing.Point(7, 84)
        Me.gbxOrdens.Name = "gbxOrdens"
        Me.gbxOrdens.Size = New System.Drawing.Size(593, 203)
        Me.gbxOrdens.TabIndex = 1
        Me.gbxOrdens.TabStop = False
        Me.gbxOrdens.Text = "Ordens"
        '
        'txtTotOrdem
        '
        Me.txtTotOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotOrdem.Location = New System.Drawing.Point(492, 176)
        Me.txtTotOrdem.MaxLength = 50
        Me.txtTotOrdem.Name = "txtTotOrdem"
        Me.txtTotOrdem.ReadOnly = True
        Me.txtTotOrdem.Size = New System.Drawing.Size(95, 20)
        Me.txtTotOrdem.TabIndex = 4
        Me.txtTotOrdem.TabStop = False
        Me.txtTotOrdem.Tag = "ODI ODD ODS ODR ODP"
        Me.txtTotOrdem.Text = "0,00"
        Me.txtTotOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnProcessar
        '
        Me.btnProcessar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcessar.Location = New System.Drawing.Point(113, 173)
        Me.btnProcessar.Name = "btnProcessar"
        Me.btnProcessar.Size = New System.Drawing.Size(98, 24)
        Me.btnProcessar.TabIndex = 2
        Me.btnProcessar.Text = "&Processar"
        Me.btnProcessar.UseVisualStyleBackColor = True
        '
        'lblTotOrdem
        '
        Me.lblTotOrdem.AutoSize = True
        Me.lblTotOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotOrdem.Location = New System.Drawing.Point(286, 179)
        Me.lblTotOrdem.Name = "lblTotOrdem"
        Me.lblTotOrdem.Size = New System.Drawing.Size(200, 13)
        Me.lblTotOrdem.TabIndex = 3
        Me.lblTotOrdem.Tag = ""
        Me.lblTotOrdem.Text = "Valor Total de Pessoal e Serv. Terceiros:"
        '
        'lvOrdens
        '
        Me.lvOrdens.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvOrdens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOrdens.FullRowSelect = True
        Me.lvOrdens.Location = New System.Drawing.Point(9, 19)
        Me.lvOrdens.MultiSelect = False
        Me.lvOrdens.Name = "lvOrdens"
        Me.lvOrdens.Size = New System.Drawing.Size(578, 151)
        Me.lvOrdens.TabIndex = 0
        Me.lvOrdens.UseCompatibleStateImageBehavior = False
        Me.lvOrdens.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Modelo"
        Me.ColumnHeader3.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Ordem"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Sub Ordem"
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Conta"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 110
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Valor"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader1.Width = 85
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "%"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 85
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Valor Rateio"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 85
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "id_ordem"
        Me.ColumnHeader8.Width = 0
        '
        'btnVisualizar
        '
        Me.btnVisualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizar.Location = New System.Drawing.Point(9, 173)
        Me.btnVisualizar.Name = "btnVisualizar"
        Me.btnVisualizar.Size = New System.Drawing.Size(98, 24)
        Me.btnVisualizar.TabIndex = 1
        Me.btnVisualizar.Text = "&Visualizar Ordens"
        Me.btnVisualizar.UseVisualStyleBackColor = True
        '
        'tabControle
        '
        Me.tabControle.Controls.Add(Me.TabProcess)
        Me.tabControle.Controls.Add(Me.tabDespesas)
        Me.tabControle.Location = New System.Drawing.Point(12, 57)
        Me.tabControle.Name = "tabControle"
        Me.tabControle.SelectedIndex = 0
        Me.tabControle.Size = New System.Drawing.Size(614, 475)
        Me.tabControle.TabIndex = 1
        '
        'TabProcess
        '
        Me.TabProcess.BackColor = System.Drawing.SystemColors.Control
        Me.TabProcess.Controls.Add(Me.gbxTotalizacao)
        Me.TabProcess.Controls.Add(Me.gbxValores)
        Me.TabProcess.Controls.Add(Me.gbxOrdens)
        Me.TabProcess.Location = New System.Drawing.Point(4, 22)
        Me.TabProcess.Name = "TabProcess"
        Me.TabProcess.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProcess.Size = New System.Drawing.Size(606, 449)
        Me.TabProcess.TabIndex = 0
        Me.TabProcess.Text = "Processamento"
        '
        'gbxTotalizacao
        '
        Me.gbxTotalizacao.Controls.Add(Me.txtMax10)
        Me.gbxTotalizacao.Controls.Add(Me.Label2)
        Me.gbxTotalizacao.Controls.Add(Me.txtMaxDespesa)
        Me.gbxTotalizacao.Controls.Add(Me.Label1)
        Me.gbxTotalizacao.Controls.Add(Me.gbxRateado)
        Me.gbxTotalizacao.Controls.Add(Me.lblPerc3)
        Me.gbxTotalizacao.Controls.Add(Me.txtPercTotal)
        Me.gbxTotalizacao.Controls.Add(Me.txtTotal)
        Me.gbxTotalizacao.Controls.Add(Me.lblTotal)
        Me.gbxTotalizacao.Controls.Add(Me.lblPerc2)
        Me.gbxTotalizacao.Controls.Add(Me.txtPercUnidOperativa)
        Me.gbxTotalizacao.Controls.Add(Me.lblPerc1)
        Me.gbxTotalizacao.Controls.Add(Me.txtPercPessoalTerceiros)
        Me.gbxTotalizacao.Controls.Add(Me.txtUnidOperativa)
        Me.gbxTotalizacao.Controls.Add(Me.lblUnidOperativa)
        Me.gbxTotalizacao.Controls.Add(Me.txtPessoalTerceiros)
        Me.gbxTotalizacao.Controls.Add(Me.lblPessoalTerceiros)
        Me.gbxTotalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTotalizacao.Location = New System.Drawing.Point(6, 293)
        Me.gbxTotalizacao.Name = "gbxTotalizacao"
        Me.gbxTotalizacao.Size = New System.Drawing.Size(593, 151)
        Me.gbxTotalizacao.TabIndex = 0
        Me.gbxTotalizacao.TabStop = False
        Me.gbxTotalizacao.Text = "Totalização"
        '
        'txtMax10
        '
        Me.txtMax10.BackColor = System.Drawing.SystemColors.Control
        Me.txtMax10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMax10.Location = New System.Drawing.Point(492, 123)
        Me.txtMax10.MaxLength = 50
        Me.txtMax10.Name = "txtMax10"
        Me.txtMax10.ReadOnly = True
        Me.txtMax10.Size = New System.Drawing.Size(95, 20)
        Me.txtMax10.TabIndex = 16
        Me.txtMax10.TabStop = False
        Me.txtMax10.Tag = "ODI ODD ODS ODR ODP"
        Me.txtMax10.Text = "0,00"
        Me.txtMax10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(97, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(389, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Tag = ""
        Me.Label2.Text = "Valor Maximo de 10% das Ordens em Curso sobre (Pessoal e Serv. de Terceiros):"
        '
        'txtMaxDespesa
        '
        Me.txtMaxDespesa.BackColor = System.Drawing.SystemColors.Control
        Me.txtMaxDespesa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxDespesa.Location = New System.Drawing.Point(492, 97)
        Me.txtMaxDespesa.MaxLength = 50
        Me.txtMaxDespesa.Name = "txtMaxDespesa"
        Me.txtMaxDespesa.ReadOnly = True
        Me.txtMaxDespesa.Size = New System.Drawing.Size(95, 20)
        Me.txtMaxDespesa.TabIndex = 14
        Me.txtMaxDespesa.TabStop = False
        Me.txtMaxDespesa.Tag = "ODI ODD ODS ODR ODP"
        Me.txtMaxDespesa.Text = "0,00"
        Me.txtMaxDespesa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(106, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(380, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Tag = ""
        Me.Label1.Text = "Valor Máximo da Despesa da ADM Central a ser rateado nas Ordens em Curso:"
        '
        'gbxRateado
        '
        Me.gbxRateado.Controls.Add(Me.txtValorRateio)
        Me.gbxRateado.Controls.Add(Me.lblRateado)
        Me.gbxRateado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxRateado.Location = New System.Drawing.Point(315, 0)
        Me.gbxRateado.Name = "gbxRateado"
        Me.gbxRateado.Size = New System.Drawing.Size(278, 91)
        Me.gbxRateado.TabIndex = 9
        Me.gbxRateado.TabStop = False
        '
        'txtValorRateio
        '
        Me.txtValorRateio.BackColor = System.Drawing.SystemColors.Control
        Me.txtValorRateio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorRateio.Location = New System.Drawing.Point(177, 64)
        Me.txtValorRateio.MaxLength = 50
        Me.txtValorRateio.Name = "txtValorRateio"
        Me.txtValorRateio.ReadOnly = True
        Me.txtValorRateio.Size = New System.Drawing.Size(95, 20)
        Me.txtValorRateio.TabIndex = 1
        Me.txtValorRateio.TabStop = False
        Me.txtValorRateio.Tag = "ODI ODD ODS ODR ODP"
        Me.txtValorRateio.Text = "0,00"
        Me.txtValorRateio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRateado
        '
        Me.lblRateado.Location = New System.Drawing.Point(6, 22)
        Me.lblRateado.Name = "lblRateado"
        Me.lblRateado.Size = New System.Drawing.Size(260, 39)
        Me.lblRateado.TabIndex = 0
        Me.lblRateado.Tag = ""
        Me.lblRateado.Text = "Valor a ser rateado nas Ordens em Curso da Despesa de Administração Central :"
        '
        'lblPerc3
        '
        Me.lblPerc3.AutoSize = True
        Me.lblPerc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerc3.Location = New System.Drawing.Point(294, 74)
        Me.lblPerc3.Name = "lblPerc3"
        Me.lblPerc3.Size = New System.Drawing.Size(15, 13)
        Me.lblPerc3.TabIndex = 12
        Me.lblPerc3.Tag = ""
        Me.lblPerc3.Text = "%"
        '
        'txtPercTotal
        '
        Me.txtPercTotal.BackColor = System.Drawing.SystemColors.Control
        Me.txtPercTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercTotal.Location = New System.Drawing.Point(244, 71)
        Me.txtPercTotal.MaxLength = 50
        Me.txtPercTotal.Name = "txtPercTotal"
        Me.txtPercTotal.ReadOnly = True
        Me.txtPercTotal.Size = New System.Drawing.Size(44, 20)
        Me.txtPercTotal.TabIndex = 8
        Me.txtPercTotal.TabStop = False
        Me.txtPercTotal.Tag = "ODI ODD ODS ODR ODP"
        Me.txtPercTotal.Text = "0,00"
        Me.txtPercTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(143, 71)
        Me.txtTotal.MaxLength = 50
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(95, 20)
        Me.txtTotal.TabIndex = 7
        Me.txtTotal.TabStop = False
        Me.txtTotal.Tag = "ODI ODD ODS ODR ODP"
        Me.txtTotal.Text = "0,00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(6, 74)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(34, 13)
        Me.lblTotal.TabIndex = 6
        Me.lblTotal.Tag = ""
        Me.lblTotal.Text = "Total:"
        '
        'lblPerc2
        '
        Me.lblPerc2.AutoSize = True
        Me.lblPerc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerc2.Location = New System.Drawing.Point(294, 48)
        Me.lblPerc2.Name = "lblPerc2"
        Me.lblPerc2.Size = New System.Drawing.Size(15, 13)
        Me.lblPerc2.TabIndex = 11
        Me.lblPerc2.Tag = ""
        Me.lblPerc2.Text = "%"
        '
        'txtPercUnidOperativa
        '
        Me.txtPercUnidOperativa.BackColor = System.Drawing.SystemColors.Control
        Me.txtPercUnidOperativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercUnidOperativa.Location = New System.Drawing.Point(244, 45)
        Me.txtPercUnidOperativa.MaxLength = 50
        Me.txtPercUnidOperativa.Name = "txtPercUnidOperativa"
        Me.txtPercUnidOperativa.ReadOnly = True
        Me.txtPercUnidOperativa.Size = New System.Drawing.Size(44, 20)
        Me.txtPercUnidOperativa.TabIndex = 5
        Me.txtPercUnidOperativa.TabStop = False
        Me.txtPercUnidOperativa.Tag = "ODI ODD ODS ODR ODP"
        Me.txtPercUnidOperativa.Text = "0,00"
        Me.txtPercUnidOperativa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPerc1
        '
        Me.lblPerc1.AutoSize = True
        Me.lblPerc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerc1.Location = New System.Drawing.Point(294, 22)
        Me.lblPerc1.Name = "lblPerc1"
        Me.lblPerc1.Size = New System.Drawing.Size(15, 13)
        Me.lblPerc1.TabIndex = 10
        Me.lblPerc1.Tag = ""
        Me.lblPerc1.Text = "%"
        '
        'txtPercPessoalTerceiros
        '
        Me.txtPercPessoalTerceiros.BackColor = System.Drawing.SystemColors.Control
        Me.txtPercPessoalTerceiros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercPessoalTerceiros.Location = New System.Drawing.Point(244, 19)
        Me.txtPercPessoalTerceiros.MaxLength = 50
        Me.txtPercPessoalTerceiros.Name = "txtPercPessoalTerceiros"
        Me.txtPercPessoalTerceiros.ReadOnly = True
        Me.txtPercPessoalTerceiros.Size = New System.Drawing.Size(44, 20)
        Me.txtPercPessoalTerceiros.TabIndex = 2
        Me.txtPercPessoalTerceiros.TabStop = False
        Me.txtPercPessoalTerceiros.Tag = "ODI ODD ODS ODR ODP"
        Me.txtPercPessoalTerceiros.Text = "0,00"
        Me.txtPercPessoalTerceiros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnidOperativa
        '
        Me.txtUnidOperativa.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidOperativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidOperativa.Location = New System.Drawing.Point(143, 45)
        Me.txtUnidOperativa.MaxLength = 50
        Me.txtUnidOperativa.Name = "txtUnidOperativa"
        Me.txtUnidOperativa.ReadOnly = True
        Me.txtUnidOperativa.Size = New System.Drawing.Size(95, 20)
        Me.txtUnidOperativa.TabIndex = 4
        Me.txtUnidOperativa.TabStop = False
        Me.txtUnidOperativa.Tag = "ODI ODD ODS ODR ODP"
        Me.txtUnidOperativa.Text = "0,00"
        Me.txtUnidOperativa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnidOperativa
        '
        Me.lblUnidOperativa.AutoSize = True
        Me.lblUnidOperativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnidOperativa.Location = New System.Drawing.Point(6, 48)
        Me.lblUnidOperativa.Name = "lblUnidOperativa"
        Me.lblUnidOperativa.Size = New System.Drawing.Size(109, 13)
        Me.lblUnidOperativa.TabIndex = 3
        Me.lblUnidOperativa.Tag = ""
        Me.lblUnidOperativa.Text = "Unidades Operativas:"
        '
        'txtPessoalTerceiros
        '
        Me.txtPessoalTerceiros.BackColor = System.Drawing.SystemColors.Control
        Me.txtPessoalTerceiros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPessoalTerceiros.Location = New System.Drawing.Point(143, 19)
        Me.txtPessoalTerceiros.MaxLength = 50
        Me.txtPessoalTerceiros.Name = "txtPessoalTerceiros"
        Me.txtPessoalTerceiros.ReadOnly = True
        Me.txtPessoalTerceiros.Size = New System.Drawing.Size(95, 20)
        Me.txtPessoalTerceiros.TabIndex = 1
        Me.txtPessoalTerceiros.TabStop = False
        Me.txtPessoalTerceiros.Tag = "ODI ODD ODS ODR ODP"
        Me.txtPessoalTerceiros.Text = "0,00"
        Me.txtPessoalTerceiros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPessoalTerceiros
        '
        Me.lblPessoalTerceiros.AutoSize = True
        Me.lblPessoalTerceiros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPessoalTerceiros.Location = New System.Drawing.Point(6, 22)
        Me.lblPessoalTerceiros.Name = "lblPessoalTerceiros"
        Me.lblPessoalTerceiros.Size = New System.Drawing.Size(131, 13)
        Me.lblPessoalTerceiros.TabIndex = 0
        Me.lblPessoalTerceiros.Tag = ""
        Me.lblPessoalTerceiros.Text = "Pessoal + Serv. Terceiros:"
        '
        'tabDespesas
        '
        Me.tabDespesas.BackColor = System.Drawing.SystemColors.Control
        Me.tabDespesas.Controls.Add(Me.per25)
        Me.tabDespesas.Controls.Add(Me.per24)
        Me.tabDespesas.Controls.Add(Me.per23)
        Me.tabDespesas.Controls.Add(Me.per22)
        Me.tabDespesas.Controls.Add(Me.per21)
        Me.tabDespesas.Controls.Add(Me.per20)
        Me.tabDespesas.Controls.Add(Me.per19)
        Me.tabDespesas.Controls.Add(Me.per18)
        Me.tabDespesas.Controls.Add(Me.per17)
        Me.tabDespesas.Controls.Add(Me.per16)
        Me.tabDespesas.Controls.Add(Me.per15)
        Me.tabDespesas.Controls.Add(Me.per14)
        Me.tabDespesas.Controls.Add(Me.per13)
        Me.tabDespesas.Controls.Add(Me.per12)
        Me.tabDespesas.Controls.Add(Me.per11)
        Me.tabDespesas.Controls.Add(Me.per10)
        Me.tabDespesas.Controls.Add(Me.per09)
        Me.tabDespesas.Controls.Add(Me.per08)
        Me.tabDespesas.Controls.Add(Me.per07)
        Me.tabDespesas.Controls.Add(Me.per06)
        Me.tabDespesas.Controls.Add(Me.per05)
        Me.tabDespesas.Controls.Add(Me.per04)
        Me.tabDespesas.Controls.Add(Me.per03)
        Me.tabDespesas.Controls.Add(Me.per02)
        Me.tabDespesas.Controls.Add(Me.per01)
        Me.tabDespesas.Controls.Add(Me.per00)
        Me.tabDespesas.Controls.Add(Me.txtTotalDespesas)
        Me.tabDespesas.Controls.Add(Me.lblTotalDespesas)
        Me.tabDespesas.Controls.Add(Me.txtValor25)
        Me.tabDespesas.Controls.Add(Me.lblConta25)
        Me.tabDespesas.Controls.Add(Me.txtValor24)
        Me.tabDespesas.Controls.Add(Me.lblConta24)
        Me.tabDespesas.Controls.Add(Me.txtValor23)
        Me.tabDespesas.Controls.Add(Me.lblConta23)
        Me.tabDespesas.Controls.Add(Me.txtValor22)
        Me.tabDespesas.Controls.Add(Me.lblConta22)
        Me.tabDespesas.Controls.Add(Me.txtValor21)
        Me.tabDespesas.Controls.Add(Me.lblConta21)
        Me.tabDespesas.Controls.Add(Me.txtValor20)
        Me.tabDespesas.Controls.Add(Me.lblConta20)
        Me.tabDespesas.Controls.Add(Me.txtValor19)
        Me.tabDespesas.Controls.Add(Me.lblConta19)
        Me.tabDespesas.Controls.Add(Me.txtValor18)
        Me.tabDespesas.Controls.Add(Me.lblConta18)
        Me.tabDespesas.Controls.Add(Me.txtValor17)
        Me.tabDespesas.Controls.Add(Me.lblConta17)
        Me.tabDespesas.Controls.Add(Me.txtValor16)
        Me.tabDespesas.Controls.Add(Me.lblConta16)
        Me.tabDespesas.Controls.Add(Me.txtValor15)
        Me.tabDespesas.Controls.Add(Me.lblConta15)
        Me.tabDespesas.Controls.Add(Me.txtValor14)
        Me.tabDespesas.Controls.Add(Me.lblConta14)
        Me.tabDespesas.Controls.Add(Me.txtValor13)
        Me.tabDespesas.Controls.Add(Me.lblConta13)
        Me.tabDespesas.Controls.Add(Me.txtValor12)
        Me.tabDespesas.Controls.Add(Me.lblConta12)
        Me.tabDespesas.Controls.Add(Me.txtValor11)
        Me.tabDespesas.Controls.Add(Me.lblConta11)
        Me.tabDespesas.Controls.Add(Me.txtValor10)
        Me.tabDespesas.Controls.Add(Me.lblConta10)
        Me.tabDespesas.Controls.Add(Me.txtValor09)
        Me.tabDespesas.Controls.Add(Me.lblConta09)
        Me.tabDespesas.Controls.Add(Me.txtValor08)
        Me.tabDespesas.Controls.Add(Me.lblConta08)
        Me.tabDespesas.Controls.Add(Me.txtValor07)
        Me.tabDespesas.Controls.Add(Me.lblConta07)
        Me.tabDespesas.Controls.Add(Me.txtValor06)
        Me.tabDespesas.Controls.Add(Me.lblConta06)
        Me.tabDespesas.Controls.Add(Me.txtValor05)
        Me.tabDespesas.Controls.Add(Me.lblConta05)
        Me.tabDespesas.Controls.Add(Me.txtValor04)
        Me.tabDespesas.Controls.Add(Me.lblConta04)
        Me.tabDespesas.Controls.Add(Me.txtValor03)
        Me.tabDespesas.Controls.Add(Me.lblConta03)
        Me.tabDespesas.Controls.Add(Me.txtValor02)
        Me.tabDespesas.Controls.Add(Me.lblConta02)
        Me.tabDespesas.Controls.Add(Me.txtValor01)
        Me.tabDespesas.Controls.Add(Me.lblConta01)
        Me.tabDespesas.Controls.Add(Me.txtValor00)
        Me.tabDespesas.Controls.Add(Me.lblConta00)
        Me.tabDespesas.Location = New System.Drawing.Point(4, 22)
        Me.tabDespesas.Name = "tabDespesas"
        Me.tabDespesas.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDespesas.Size = New System.Drawing.Size(606, 449)
        Me.tabDespesas.TabIndex = 1
        Me.tabDespesas.Text = "Despesas de Administração Central"
        '
        'per25
        '
        Me.per25.AutoSize = True
        Me.per25.Location = New System.Drawing.Point(443, 336)
        Me.per25.Name = "per25"
        Me.per25.Size = New System.Drawing.Size(36, 13)
        Me.per25.TabIndex = 79
        Me.per25.Tag = ""
        Me.per25.Text = "0,00%"
        '
        'per24
        '
        Me.per24.AutoSize = True
        Me.per24.Location = New System.Drawing.Point(443, 310)
        Me.per24.Name = "per24"
        Me.per24.Size = New System.Drawing.Size(36, 13)
        Me.per24.TabIndex = 78
        Me.per24.Tag = ""
        Me.per24.Text = "0,00%"
        '
        'per23
        '
        Me.per23.AutoSize = True
        Me.per23.Location = New System.Drawing.Point(443, 284)
        Me.per23.Name = "per23"
        Me.per23.Size = New System.Drawing.Size(36, 13)
        Me.per23.TabIndex = 77
        Me.per23.Tag = ""
        Me.per23.Text = "0,00%"
        '
        'per22
        '
        Me.per22.AutoSize = True
        Me.per22.Location = New System.Drawing.Point(443, 258)
        Me.per22.Name = "per22"
        Me.per22.Size = New System.Drawing.Size(36, 13)
        Me.per22.TabIndex = 76
        Me.per22.Tag = ""
        Me.per22.Text = "0,00%"
        '
        'per21
        '
        Me.per21.AutoSize = True
        Me.per21.Location = New System.Drawing.Point(443, 232)
        Me.per21.Name = "per21"
        Me.per21.Size = New System.Drawing.Size(36, 13)
        Me.per21.TabIndex = 75
        Me.per21.Tag = ""
        Me.per21.Text = "0,00%"
        '
        'per20
        '
        Me.per20.AutoSize = True
        Me.per20.Location = New System.Drawing.Point(443, 206)
        Me.per20.Name = "per20"
        Me.per20.Size = New System.Drawing.Size(36, 13)
        Me.per20.TabIndex = 74
        Me.per20.Tag = ""
        Me.per20.Text = "0,00%"
        '
        'per19
        '
        Me.per19.AutoSize = True
        Me.per19.Location = New System.Drawing.Point(443, 180)
        Me.per19.Name = "per19"
        Me.per19.Size = New System.Drawing.Size(36, 13)
        Me.per19.TabIndex = 73
        Me.per19.Tag = ""
        Me.per19.Text = "0,00%"
        '
        'per18
        '
        Me.per18.AutoSize = True
        Me.per18.Location = New System.Drawing.Point(443, 154)
        Me.per18.Name = "per18"
        Me.per18.Size = New System.Drawing.Size(36, 13)
        Me.per18.TabIndex = 72
        Me.per18.Tag = ""
        Me.per18.Text = "0,00%"
        '
        'per17
        '
        Me.per17.AutoSize = True
        Me.per17.Location = New System.Drawing.Point(443, 128)
        Me.per17.Name = "per17"
        Me.per17.Size = New System.Drawing.Size(36, 13)
        Me.per17.TabIndex = 71
        Me.per17.Tag = ""
        Me.per17.Text = "0,00%"
        '
        'per16
        '
        Me.per16.AutoSize = True
        Me.per16.Location = New System.Drawing.Point(443, 102)
        Me.per16.Name = "per16"
        Me.per16.Size = New System.Drawing.Size(36, 13)
        Me.per16.TabIndex = 70
        Me.per16.Tag = ""
        Me.per16.Text = "0,00%"
        '
        'per15
        '
        Me.per15.AutoSize = True
        Me.per15.Location = New System.Drawing.Point(443, 76)
        Me.per15.Name = "per15"
        Me.per15.Size = New System.Drawing.Size(36, 13)
        Me.per15.TabIndex = 69
        Me.per15.Tag = ""
        Me.per15.Text = "0,00%"
        '
        'per14
        '
        Me.per14.AutoSize = True
        Me.per14.Location = New System.Drawing.Point(443, 50)
        Me.per14.Name = "per14"
        Me.per14.Size = New System.Drawing.Size(36, 13)
        Me.per14.TabIndex = 68
        Me.per14.Tag = ""
        Me.per14.Text = "0,00%"
        '
        'per13
        '
        Me.per13.AutoSize = True
        Me.per13.Location = New System.Drawing.Point(443, 24)
        Me.per13.Name = "per13"
        Me.per13.Size = New System.Drawing.Size(36, 13)
        Me.per13.TabIndex = 67
        Me.per13.Tag = ""
        Me.per13.Text = "0,00%"
        '
        'per12
        '
        Me.per12.AutoSize = True
        Me.per12.Location = New System.Drawing.Point(194, 336)
        Me.per12.Name = "per12"
        Me.per12.Size = New System.Drawing.Size(36, 13)
        Me.per12.TabIndex = 66
        Me.per12.Tag = ""
        Me.per12.Text = "0,00%"
        '
        'per11
        '
        Me.per11.AutoSize = True
        Me.per11.Location = New System.Drawing.Point(194, 310)
        Me.per11.Name = "per11"
        Me.per11.Size = New System.Drawing.Size(36, 13)
        Me.per11.TabIndex = 65
        Me.per11.Tag = ""
        Me.per11.Text = "0,00%"
        '
        'per10
        '
        Me.per10.AutoSize = True
        Me.per10.Location = New System.Drawing.Point(194, 284)
        Me.per10.Name = "per10"
        Me.per10.Size = New System.Drawing.Size(36, 13)
        Me.per10.TabIndex = 64
        Me.per10.Tag = ""
        Me.per10.Text = "0,00%"
        '
        'per09
        '
        Me.per09.AutoSize = True
        Me.per09.Location = New System.Drawing.Point(194, 258)
        Me.per09.Name = "per09"
        Me.per09.Size = New System.Drawing.Size(36, 13)
        Me.per09.TabIndex = 63
        Me.per09.Tag = ""
        Me.per09.Text = "0,00%"
        '
        'per08
        '
        Me.per08.AutoSize = True
        Me.per08.Location = New System.Drawing.Point(194, 232)
        Me.per08.Name = "per08"
        Me.per08.Size = New System.Drawing.Size(36, 13)
        Me.per08.TabIndex = 62
        Me.per08.Tag = ""
        Me.per08.Text = "0,00%"
        '
        'per07
        '
        Me.per07.AutoSize = True
        Me.per07.Location = New System.Drawing.Point(194, 206)
        Me.per07.Name = "per07"
        Me.per07.Size = New System.Drawing.Size(36, 13)
        Me.per07.TabIndex = 61
        Me.per07.Tag = ""
        Me.per07.Text = "0,00%"
        '
        'per06
        '
        Me.per06.AutoSize = True
        Me.per06.Location = New System.Drawing.Point(194, 180)
        Me.per06.Name = "per06"
        Me.per06.Size = New System.Drawing.Size(36, 13)
        Me.per06.TabIndex = 60
        Me.per06.Tag = ""
        Me.per06.Text = "0,00%"
        '
        'per05
        '
        Me.per05.AutoSize = True
        Me.per05.Location = New System.Drawing.Point(194, 154)
        Me.per05.Name = "per05"
        Me.per05.Size = New System.Drawing.Size(36, 13)
        Me.per05.TabIndex = 59
        Me.per05.Tag = ""
        Me.per05.Text = "0,00%"
        '
        'per04
        '
        Me.per04.AutoSize = True
        Me.per04.Location = New System.Drawing.Point(194, 128)
        Me.per04.Name = "per04"
        Me.per04.Size = New System.Drawing.Size(36, 13)
        Me.per04.TabIndex = 58
        Me.per04.Tag = ""
        Me.per04.Text = "0,00%"
        '
        'per03
        '
        Me.per03.AutoSize = True
        Me.per03.Location = New System.Drawing.Point(194, 102)
        Me.per03.Name = "per03"
        Me.per03.Size = New System.Drawing.Size(36, 13)
        Me.per03.TabIndex = 57
        Me.per03.Tag = ""
        Me.per03.Text = "0,00%"
        '
        'per02
        '
        Me.per02.AutoSize = True
        Me.per02.Location = New System.Drawing.Point(194, 76)
        Me.per02.Name = "per02"
        Me.per02.Size = New System.Drawing.Size(36, 13)
        Me.per02.TabIndex = 56
        Me.per02.Tag = ""
        Me.per02.Text = "0,00%"
        '
        'per01
        '
        Me.per01.AutoSize = True
        Me.per01.Location = New System.Drawing.Point(194, 50)
        Me.per01.Name = "per01"
        Me.per01.Size = New System.Drawing.Size(36, 13)
        Me.per01.TabIndex = 55
        Me.per01.Tag = ""
        Me.per01.Text = "0,00%"
        '
        'per00
        '
        Me.per00.AutoSize = True
        Me.per00.Location = New System.Drawing.Point(194, 24)
        Me.per00.Name = "per00"
        Me.per00.Size = New System.Drawing.Size(36, 13)
        Me.per00.TabIndex = 54
        Me.per00.Tag = ""
        Me.per00.Text = "0,00%"
        '
        'txtTotalDespesas
        '
        Me.txtTotalDespesas.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalDespesas.Location = New System.Drawing.Point(342, 359)
        Me.txtTotalDespesas.MaxLength = 50
        Me.txtTotalDespesas.Name = "txtTotalDespesas"
        Me.txtTotalDespesas.ReadOnly = True
        Me.txtTotalDespesas.Size = New System.Drawing.Size(95, 20)
        Me.txtTotalDespesas.TabIndex = 53
        Me.txtTotalDespesas.TabStop = False
        Me.txtTotalDespesas.Tag = ""
        Me.txtTotalDespesas.Text = "0,00"
        Me.txtTotalDespesas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalDespesas
        '
        Me.lblTotalDespesas.AutoSize = True
        Me.lblTotalDespesas.Location = New System.Drawing.Point(260, 362)
        Me.lblTotalDespesas.Name = "lblTotalDespesas"
        Me.lblTotalDespesas.Size = New System.Drawing.Size(45, 13)
        Me.lblTotalDespesas.TabIndex = 52
        Me.lblTotalDespesas.Tag = ""
        Me.lblTotalDespesas.Text = "TOTAL:"
        '
        'txtValor25
        '
        Me.txtValor25.Location = New System.Drawing.Point(342, 333)
        Me.txtValor25.MaxLength = 50
        Me.txtValor25.Name = "txtValor25"
        Me.txtValor25.Size = New System.Drawing.Size(95, 20)
        Me.txtValor25.TabIndex = 51
        Me.txtValor25.Tag = ""
        Me.txtValor25.Text = "0,00"
        Me.txtValor25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta25
        '
        Me.lblConta25.AutoSize = True
        Me.lblConta25.Location = New System.Drawing.Point(260, 336)
        Me.lblConta25.Name = "lblConta25"
        Me.lblConta25.Size = New System.Drawing.Size(76, 13)
        Me.lblConta25.TabIndex = 50
        Me.lblConta25.Tag = ""
        Me.lblConta25.Text = "615.04.9.1.99:"
        '
        'txtValor24
        '
        Me.txtValor24.Location = New System.Drawing.Point(342, 307)
        Me.txtValor24.MaxLength = 50
        Me.txtValor24.Name = "txtValor24"
        Me.txtValor24.Size = New System.Drawing.Size(95, 20)
        Me.txtValor24.TabIndex = 49
        Me.txtValor24.Tag = ""
        Me.txtValor24.Text = "0,00"
        Me.txtValor24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta24
        '
        Me.lblConta24.AutoSize = True
        Me.lblConta24.Location = New System.Drawing.Point(260, 310)
        Me.lblConta24.Name = "lblConta24"
        Me.lblConta24.Size = New System.Drawing.Size(76, 13)
        Me.lblConta24.TabIndex = 48
        Me.lblConta24.Tag = ""
        Me.lblConta24.Text = "615.04.9.1.98:"
        '
        'txtValor23
        '
        Me.txtValor23.Location = New System.Drawing.Point(342, 281)
        Me.txtValor23.MaxLength = 50
        Me.txtValor23.Name = "txtValor23"
        Me.txtValor23.Size = New System.Drawing.Size(95, 20)
        Me.txtValor23.TabIndex = 47
        Me.txtValor23.Tag = ""
        Me.txtValor23.Text = "0,00"
        Me.txtValor23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta23
        '
        Me.lblConta23.AutoSize = True
        Me.lblConta23.Location = New System.Drawing.Point(260, 284)
        Me.lblConta23.Name = "lblConta23"
        Me.lblConta23.Size = New System.Drawing.Size(76, 13)
        Me.lblConta23.TabIndex = 46
        Me.lblConta23.Tag = ""
        Me.lblConta23.Text = "615.04.9.1.97:"
        '
        'txtValor22
        '
        Me.txtValor22.Location = New System.Drawing.Point(342, 255)
        Me.txtValor22.MaxLength = 50
        Me.txtValor22.Name = "txtValor22"
        Me.txtValor22.Size = New System.Drawing.Size(95, 20)
        Me.txtValor22.TabIndex = 45
        Me.txtValor22.Tag = ""
        Me.txtValor22.Text = "0,00"
        Me.txtValor22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta22
        '
        Me.lblConta22.AutoSize = True
        Me.lblConta22.Location = New System.Drawing.Point(260, 258)
        Me.lblConta22.Name = "lblConta22"
        Me.lblConta22.Size = New System.Drawing.Size(76, 13)
        Me.lblConta22.TabIndex = 44
        Me.lblConta22.Tag = ""
        Me.lblConta22.Text = "615.04.9.1.96:"
        '
        'txtValor21
        '
        Me.txtValor21.Location = New System.Drawing.Point(342, 229)
        Me.txtValor21.MaxLength = 50
        Me.txtValor21.Name = "txtValor21"
        Me.txtValor21.Size = New System.Drawing.Size(95, 20)
        Me.txtValor21.TabIndex = 43
        Me.txtValor21.Tag = ""
        Me.txtValor21.Text = "0,00"
        Me.txtValor21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta21
        '
        Me.lblConta21.AutoSize = True
        Me.lblConta21.Location = New System.Drawing.Point(260, 232)
        Me.lblConta21.Name = "lblConta21"
        Me.lblConta21.Size = New System.Drawing.Size(76, 13)
        Me.lblConta21.TabIndex = 42
        Me.lblConta21.Tag = ""
        Me.lblConta21.Text = "615.04.9.1.95:"
        '
        'txtValor20
        '
        Me.txtValor20.Location = New System.Drawing.Point(342, 203)
        Me.txtValor20.MaxLength = 50
        Me.txtValor20.Name = "txtValor20"
        Me.txtValor20.Size = New System.Drawing.Size(95, 20)
        Me.txtValor20.TabIndex = 41
        Me.txtValor20.Tag = ""
        Me.txtValor20.Text = "0,00"
        Me.txtValor20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta20
        '
        Me.lblConta20.AutoSize = True
        Me.lblConta20.Location = New System.Drawing.Point(260, 206)
        Me.lblConta20.Name = "lblConta20"
        Me.lblConta20.Size = New System.Drawing.Size(76, 13)
        Me.lblConta20.TabIndex = 40
        Me.lblConta20.Tag = ""
        Me.lblConta20.Text = "615.04.9.1.94:"
        '
        'txtValor19
        '
        Me.txtValor19.Location = New System.Drawing.Point(342, 177)
        Me.txtValor19.MaxLength = 50
        Me.txtValor19.Name = "txtValor19"
        Me.txtValor19.Size = New System.Drawing.Size(95, 20)
        Me.txtValor19.TabIndex = 39
        Me.txtValor19.Tag = ""
        Me.txtValor19.Text = "0,00"
        Me.txtValor19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta19
        '
        Me.lblConta19.AutoSize = True
        Me.lblConta19.Location = New System.Drawing.Point(260, 180)
        Me.lblConta19.Name = "lblConta19"
        Me.lblConta19.Size = New System.Drawing.Size(76, 13)
        Me.lblConta19.TabIndex = 38
        Me.lblConta19.Tag = ""
        Me.lblConta19.Text = "615.04.9.1.93:"
        '
        'txtValor18
        '
        Me.txtValor18.Location = New System.Drawing.Point(342, 151)
        Me.txtValor18.MaxLength = 50
        Me.txtValor18.Name = "txtValor18"
        Me.txtValor18.Size = New System.Drawing.Size(95, 20)
        Me.txtValor18.TabIndex = 37
        Me.txtValor18.Tag = ""
        Me.txtValor18.Text = "0,00"
        Me.txtValor18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta18
        '
        Me.lblConta18.AutoSize = True
        Me.lblConta18.Location = New System.Drawing.Point(260, 154)
        Me.lblConta18.Name = "lblConta18"
        Me.lblConta18.Size = New System.Drawing.Size(76, 13)
        Me.lblConta18.TabIndex = 36
        Me.lblConta18.Tag = ""
        Me.lblConta18.Text = "615.04.9.1.92:"
        '
        'txtValor17
        '
        Me.txtValor17.Location = New System.Drawing.Point(342, 125)
        Me.txtValor17.MaxLength = 50
        Me.txtValor17.Name = "txtValor17"
        Me.txtValor17.Size = New System.Drawing.Size(95, 20)
        Me.txtValor17.TabIndex = 35
        Me.txtValor17.Tag = ""
        Me.txtValor17.Text = "0,00"
        Me.txtValor17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta17
        '
        Me.lblConta17.AutoSize = True
        Me.lblConta17.Location = New System.Drawing.Point(260, 128)
        Me.lblConta17.Name = "lblConta17"
        Me.lblConta17.Size = New System.Drawing.Size(76, 13)
        Me.lblConta17.TabIndex = 34
        Me.lblConta17.Tag = ""
        Me.lblConta17.Text = "615.04.9.1.91:"
        '
        'txtValor16
        '
        Me.txtValor16.Location = New System.Drawing.Point(342, 99)
        Me.txtValor16.MaxLength = 50
        Me.txtValor16.Name = "txtValor16"
        Me.txtValor16.Size = New System.Drawing.Size(95, 20)
        Me.txtValor16.TabIndex = 33
        Me.txtValor16.Tag = ""
        Me.txtValor16.Text = "0,00"
        Me.txtValor16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta16
        '
        Me.lblConta16.AutoSize = True
        Me.lblConta16.Location = New System.Drawing.Point(260, 102)
        Me.lblConta16.Name = "lblConta16"
        Me.lblConta16.Size = New System.Drawing.Size(76, 13)
        Me.lblConta16.TabIndex = 32
        Me.lblConta16.Tag = ""
        Me.lblConta16.Text = "615.04.9.1.83:"
        '
        'txtValor15
        '
        Me.txtValor15.Location = New System.Drawing.Point(342, 73)
        Me.txtValor15.MaxLength = 50
        Me.txtValor15.Name = "txtValor15"
        Me.txtValor15.Size = New System.Drawing.Size(95, 20)
        Me.txtValor15.TabIndex = 31
        Me.txtValor15.Tag = ""
        Me.txtValor15.Text = "0,00"
        Me.txtValor15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta15
        '
        Me.lblConta15.AutoSize = True
        Me.lblConta15.Location = New System.Drawing.Point(260, 76)
        Me.lblConta15.Name = "lblConta15"
        Me.lblConta15.Size = New System.Drawing.Size(76, 13)
        Me.lblConta15.TabIndex = 30
        Me.lblConta15.Tag = ""
        Me.lblConta15.Text = "615.04.9.1.82:"
        '
        'txtValor14
        '
        Me.txtValor14.Location = New System.Drawing.Point(342, 47)
        Me.txtValor14.MaxLength = 50
        Me.txtValor14.Name = "txtValor14"
        Me.txtValor14.Size = New System.Drawing.Size(95, 20)
        Me.txtValor14.TabIndex = 29
        Me.txtValor14.Tag = ""
        Me.txtValor14.Text = "0,00"
        Me.txtValor14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta14
        '
        Me.lblConta14.AutoSize = True
        Me.lblConta14.Location = New System.Drawing.Point(260, 50)
        Me.lblConta14.Name = "lblConta14"
        Me.lblConta14.Size = New System.Drawing.Size(76, 13)
        Me.lblConta14.TabIndex = 28
        Me.lblConta14.Tag = ""
        Me.lblConta14.Text = "615.04.9.1.81:"
        '
        'txtValor13
        '
        Me.txtValor13.Location = New System.Drawing.Point(342, 21)
        Me.txtValor13.MaxLength = 50
        Me.txtValor13.Name = "txtValor13"
        Me.txtValor13.Size = New System.Drawing.Size(95, 20)
        Me.txtValor13.TabIndex = 27
        Me.txtValor13.Tag = ""
        Me.txtValor13.Text = "0,00"
        Me.txtValor13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta13
        '
        Me.lblConta13.AutoSize = True
        Me.lblConta13.Location = New System.Drawing.Point(260, 24)
        Me.lblConta13.Name = "lblConta13"
        Me.lblConta13.Size = New System.Drawing.Size(76, 13)
        Me.lblConta13.TabIndex = 26
        Me.lblConta13.Tag = ""
        Me.lblConta13.Text = "615.04.9.1.56:"
        '
        'txtValor12
        '
        Me.txtValor12.Location = New System.Drawing.Point(93, 333)
        Me.txtValor12.MaxLength = 50
        Me.txtValor12.Name = "txtValor12"
        Me.txtValor12.Size = New System.Drawing.Size(95, 20)
        Me.txtValor12.TabIndex = 25
        Me.txtValor12.Tag = ""
        Me.txtValor12.Text = "0,00"
        Me.txtValor12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta12
        '
        Me.lblConta12.AutoSize = True
        Me.lblConta12.Location = New System.Drawing.Point(11, 336)
        Me.lblConta12.Name = "lblConta12"
        Me.lblConta12.Size = New System.Drawing.Size(76, 13)
        Me.lblConta12.TabIndex = 24
        Me.lblConta12.Tag = ""
        Me.lblConta12.Text = "615.04.9.1.55:"
        '
        'txtValor11
        '
        Me.txtValor11.Location = New System.Drawing.Point(93, 307)
        Me.txtValor11.MaxLength = 50
        Me.txtValor11.Name = "txtValor11"
        Me.txtValor11.Size = New System.Drawing.Size(95, 20)
        Me.txtValor11.TabIndex = 23
        Me.txtValor11.Tag = ""
        Me.txtValor11.Text = "0,00"
        Me.txtValor11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta11
        '
        Me.lblConta11.AutoSize = True
        Me.lblConta11.Location = New System.Drawing.Point(11, 310)
        Me.lblConta11.Name = "lblConta11"
        Me.lblConta11.Size = New System.Drawing.Size(76, 13)
        Me.lblConta11.TabIndex = 22
        Me.lblConta11.Tag = ""
        Me.lblConta11.Text = "615.04.9.1.53:"
        '
        'txtValor10
        '
        Me.txtValor10.Location = New System.Drawing.Point(93, 281)
        Me.txtValor10.MaxLength = 50
        Me.txtValor10.Name = "txtValor10"
        Me.txtValor10.Size = New System.Drawing.Size(95, 20)
        Me.txtValor10.TabIndex = 21
        Me.txtValor10.Tag = ""
        Me.txtValor10.Text = "0,00"
        Me.txtValor10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta10
        '
        Me.lblConta10.AutoSize = True
        Me.lblConta10.Location = New System.Drawing.Point(11, 284)
        Me.lblConta10.Name = "lblConta10"
        Me.lblConta10.Size = New System.Drawing.Size(76, 13)
        Me.lblConta10.TabIndex = 20
        Me.lblConta10.Tag = ""
        Me.lblConta10.Text = "615.04.9.1.43:"
        '
        'txtValor09
        '
        Me.txtValor09.Location = New System.Drawing.Point(93, 255)
        Me.txtValor09.MaxLength = 50
        Me.txtValor09.Name = "txtValor09"
        Me.txtValor09.Size = New System.Drawing.Size(95, 20)
        Me.txtValor09.TabIndex = 19
        Me.txtValor09.Tag = ""
        Me.txtValor09.Text = "0,00"
        Me.txtValor09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta09
        '
        Me.lblConta09.AutoSize = True
        Me.lblConta09.Location = New System.Drawing.Point(11, 258)
        Me.lblConta09.Name = "lblConta09"
        Me.lblConta09.Size = New System.Drawing.Size(76, 13)
        Me.lblConta09.TabIndex = 18
        Me.lblConta09.Tag = ""
        Me.lblConta09.Text = "615.04.9.1.42:"
        '
        'txtValor08
        '
        Me.txtValor08.Location = New System.Drawing.Point(93, 229)
        Me.txtValor08.MaxLength = 50
        Me.txtValor08.Name = "txtValor08"
        Me.txtValor08.Size = New System.Drawing.Size(95, 20)
        Me.txtValor08.TabIndex = 17
        Me.txtValor08.Tag = ""
        Me.txtValor08.Text = "0,00"
        Me.txtValor08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta08
        '
        Me.lblConta08.AutoSize = True
        Me.lblConta08.Location = New System.Drawing.Point(11, 232)
        Me.lblConta08.Name = "lblConta08"
        Me.lblConta08.Size = New System.Drawing.Size(76, 13)
        Me.lblConta08.TabIndex = 16
        Me.lblConta08.Tag = ""
        Me.lblConta08.Text = "615.04.9.1.41:"
        '
        'txtValor07
        '
        Me.txtValor07.Location = New System.Drawing.Point(93, 203)
        Me.txtValor07.MaxLength = 50
        Me.txtValor07.Name = "txtValor07"
        Me.txtValor07.Size = New System.Drawing.Size(95, 20)
        Me.txtValor07.TabIndex = 15
        Me.txtValor07.Tag = ""
        Me.txtValor07.Text = "0,00"
        Me.txtValor07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta07
        '
        Me.lblConta07.AutoSize = True
        Me.lblConta07.Location = New System.Drawing.Point(11, 206)
        Me.lblConta07.Name = "lblConta07"
        Me.lblConta07.Size = New System.Drawing.Size(76, 13)
        Me.lblConta07.TabIndex = 14
        Me.lblConta07.Tag = ""
        Me.lblConta07.Text = "615.04.9.1.40:"
        '
        'txtValor06
        '
        Me.txtValor06.Location = New System.Drawing.Point(93, 177)
        Me.txtValor06.MaxLength = 50
        Me.txtValor06.Name = "txtValor06"
        Me.txtValor06.Size = New System.Drawing.Size(95, 20)
        Me.txtValor06.TabIndex = 13
        Me.txtValor06.Tag = ""
        Me.txtValor06.Text = "0,00"
        Me.txtValor06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta06
        '
        Me.lblConta06.AutoSize = True
        Me.lblConta06.Location = New System.Drawing.Point(11, 180)
        Me.lblConta06.Name = "lblConta06"
        Me.lblConta06.Size = New System.Drawing.Size(76, 13)
        Me.lblConta06.TabIndex = 12
        Me.lblConta06.Tag = ""
        Me.lblConta06.Text = "615.04.9.1.38:"
        '
        'txtValor05
        '
        Me.txtValor05.Location = New System.Drawing.Point(93, 151)
        Me.txtValor05.MaxLength = 50
        Me.txtValor05.Name = "txtValor05"
        Me.txtValor05.Size = New System.Drawing.Size(95, 20)
        Me.txtValor05.TabIndex = 11
        Me.txtValor05.Tag = ""
        Me.txtValor05.Text = "0,00"
        Me.txtValor05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta05
        '
        Me.lblConta05.AutoSize = True
        Me.lblConta05.Location = New System.Drawing.Point(11, 154)
        Me.lblConta05.Name = "lblConta05"
        Me.lblConta05.Size = New System.Drawing.Size(76, 13)
        Me.lblConta05.TabIndex = 10
        Me.lblConta05.Tag = ""
        Me.lblConta05.Text = "615.04.9.1.37:"
        '
        'txtValor04
        '
        Me.txtValor04.Location = New System.Drawing.Point(93, 125)
        Me.txtValor04.MaxLength = 50
        Me.txtValor04.Name = "txtValor04"
        Me.txtValor04.Size = New System.Drawing.Size(95, 20)
        Me.txtValor04.TabIndex = 9
        Me.txtValor04.Tag = ""
        Me.txtValor04.Text = "0,00"
        Me.txtValor04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta04
        '
        Me.lblConta04.AutoSize = True
        Me.lblConta04.Location = New System.Drawing.Point(11, 128)
        Me.lblConta04.Name = "lblConta04"
        Me.lblConta04.Size = New System.Drawing.Size(76, 13)
        Me.lblConta04.TabIndex = 8
        Me.lblConta04.Tag = ""
        Me.lblConta04.Text = "615.04.9.1.21:"
        '
        'txtValor03
        '
        Me.txtValor03.Location = New System.Drawing.Point(93, 99)
        Me.txtValor03.MaxLength = 50
        Me.txtValor03.Name = "txtValor03"
        Me.txtValor03.Size = New System.Drawing.Size(95, 20)
        Me.txtValor03.TabIndex = 7
        Me.txtValor03.Tag = ""
        Me.txtValor03.Text = "0,00"
        Me.txtValor03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta03
        '
        Me.lblConta03.AutoSize = True
        Me.lblConta03.Location = New System.Drawing.Point(11, 102)
        Me.lblConta03.Name = "lblConta03"
        Me.lblConta03.Size = New System.Drawing.Size(76, 13)
        Me.lblConta03.TabIndex = 6
        Me.lblConta03.Tag = ""
        Me.lblConta03.Text = "615.04.9.1.12:"
        '
        'txtValor02
        '
        Me.txtValor02.Location = New System.Drawing.Point(93, 73)
        Me.txtValor02.MaxLength = 50
        Me.txtValor02.Name = "txtValor02"
        Me.txtValor02.Size = New System.Drawing.Size(95, 20)
        Me.txtValor02.TabIndex = 5
        Me.txtValor02.Tag = ""
        Me.txtValor02.Text = "0,00"
        Me.txtValor02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta02
        '
        Me.lblConta02.AutoSize = True
        Me.lblConta02.Location = New System.Drawing.Point(11, 76)
        Me.lblConta02.Name = "lblConta02"
        Me.lblConta02.Size = New System.Drawing.Size(76, 13)
        Me.lblConta02.TabIndex = 4
        Me.lblConta02.Tag = ""
        Me.lblConta02.Text = "615.04.9.1.11:"
        '
        'txtValor01
        '
        Me.txtValor01.Location = New System.Drawing.Point(93, 47)
        Me.txtValor01.MaxLength = 50
        Me.txtValor01.Name = "txtValor01"
        Me.txtValor01.Size = New System.Drawing.Size(95, 20)
        Me.txtValor01.TabIndex = 3
        Me.txtValor01.Tag = ""
        Me.txtValor01.Text = "0,00"
        Me.txtValor01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta01
        '
        Me.lblConta01.AutoSize = True
        Me.lblConta01.Location = New System.Drawing.Point(11, 50)
        Me.lblConta01.Name = "lblConta01"
        Me.lblConta01.Size = New System.Drawing.Size(76, 13)
        Me.lblConta01.TabIndex = 2
        Me.lblConta01.Tag = ""
        Me.lblConta01.Text = "615.04.9.1.02:"
        '
        'txtValor00
        '
        Me.txtValor00.Location = New System.Drawing.Point(93, 21)
        Me.txtValor00.MaxLength = 50
        Me.txtValor00.Name = "txtValor00"
        Me.txtValor00.Size = New System.Drawing.Size(95, 20)
        Me.txtValor00.TabIndex = 1
        Me.txtValor00.Tag = ""
        Me.txtValor00.Text = "0,00"
        Me.txtValor00.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConta00
        '
        Me.lblConta00.AutoSize = True
        Me.lblConta00.Location = New System.Drawing.Point(11, 24)
        Me.lblConta00.Name = "lblConta00"
        Me.lblConta00.Size = New System.Drawing.Size(76, 13)
        Me.lblConta00.TabIndex = 0
        Me.lblConta00.Tag = ""
        Me.lblConta00.Text = "615.04.9.1.01:"
        '
        'frmLanRateio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 541)
        Me.Controls.Add(Me.tabControle)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmLanRateio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rateio de Administração Central"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxValores.ResumeLayout(False)
        Me.gbxValores.PerformLayout()
        Me.gbxOrdens.ResumeLayout(False)
        Me.gbxOrdens.PerformLayout()
        Me.tabControle.ResumeLayout(False)
        Me.TabProcess.ResumeLayout(False)
        Me.gbxTotalizacao.ResumeLayout(False)
        Me.gbxTotalizacao.PerformLayout()
        Me.gbxRateado.ResumeLayout(False)
        Me.gbxRateado.PerformLayout()
        Me.tabDespesas.ResumeLayout(False)
        Me.tabDespesas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxValores As System.Windows.Forms.GroupBox
    Friend WithEvents txtMesAno As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMesAno As System.Windows.Forms.Label
    Friend WithEvents lblDespesas As System.Windows.Forms.Label
    Friend WithEvents txtDespesas As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidades As System.Windows.Forms.TextBox
    Friend WithEvents lblUnidades As System.Windows.Forms.Label
    Friend WithEvents gbxOrdens As System.Windows.Forms.GroupBox
    Friend WithEvents btnVisualizar As System.Windows.Forms.Button
    Friend WithEvents lvOrdens As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnProcessar As System.Windows.Forms.Button
    Friend WithEvents tabControle As System.Windows.Forms.TabControl
    Friend WithEvents TabProcess As System.Windows.Forms.TabPage
    Friend WithEvents tabDespesas As System.Windows.Forms.TabPage
    Friend WithEvents txtTotOrdem As System.Windows.Forms.TextBox
    Friend WithEvents lblTotOrdem As System.Windows.Forms.Label
    Friend WithEvents gbxTotalizacao As System.Windows.Forms.GroupBox
    Friend WithEvents txtUnidOperativa As System.Windows.Forms.TextBox
    Friend WithEvents lblUnidOperativa As System.Windows.Forms.Label
    Friend WithEvents txtPessoalTerceiros As System.Windows.Forms.TextBox
    Friend WithEvents lblPessoalTerceiros As System.Windows.Forms.Label
    Friend WithEvents txtPercPessoalTerceiros As System.Windows.Forms.TextBox
    Friend WithEvents lblPerc2 As System.Windows.Forms.Label
    Friend WithEvents txtPercUnidOperativa As System.Windows.Forms.TextBox
    Friend WithEvents lblPerc1 As System.Windows.Forms.Label
    Friend WithEvents lblPerc3 As System.Windows.Forms.Label
    Friend WithEvents txtPercTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents gbxRateado As System.Windows.Forms.GroupBox
    Friend WithEvents lblRateado As System.Windows.Forms.Label
    Friend WithEvents txtValorRateio As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxDespesa As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMax10 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtValor00 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta00 As System.Windows.Forms.Label
    Friend WithEvents txtValor01 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta01 As System.Windows.Forms.Label
    Friend WithEvents txtValor12 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta12 As System.Windows.Forms.Label
    Friend WithEvents txtValor11 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta11 As System.Windows.Forms.Label
    Friend WithEvents txtValor10 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta10 As System.Windows.Forms.Label
    Friend WithEvents txtValor09 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta09 As System.Windows.Forms.Label
    Friend WithEvents txtValor08 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta08 As System.Windows.Forms.Label
    Friend WithEvents txtValor07 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta07 As System.Windows.Forms.Label
    Friend WithEvents txtValor06 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta06 As System.Windows.Forms.Label
    Friend WithEvents txtValor05 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta05 As System.Windows.Forms.Label
    Friend WithEvents txtValor04 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta04 As System.Windows.Forms.Label
    Friend WithEvents txtValor03 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta03 As System.Windows.Forms.Label
    Friend WithEvents txtValor02 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta02 As System.Windows.Forms.Label
    Friend WithEvents txtValor25 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta25 As System.Windows.Forms.Label
    Friend WithEvents txtValor24 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta24 As System.Windows.Forms.Label
    Friend WithEvents txtValor23 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta23 As System.Windows.Forms.Label
    Friend WithEvents txtValor22 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta22 As System.Windows.Forms.Label
    Friend WithEvents txtValor21 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta21 As System.Windows.Forms.Label
    Friend WithEvents txtValor20 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta20 As System.Windows.Forms.Label
    Friend WithEvents txtValor19 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta19 As System.Windows.Forms.Label
    Friend WithEvents txtValor18 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta18 As System.Windows.Forms.Label
    Friend WithEvents txtValor17 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta17 As System.Windows.Forms.Label
    Friend WithEvents txtValor16 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta16 As System.Windows.Forms.Label
    Friend WithEvents txtValor15 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta15 As System.Windows.Forms.Label
    Friend WithEvents txtValor14 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta14 As System.Windows.Forms.Label
    Friend WithEvents txtValor13 As System.Windows.Forms.TextBox
    Friend WithEvents lblConta13 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtTotalDespesas As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalDespesas As System.Windows.Forms.Label
    Friend WithEvents per00 As System.Windows.Forms.Label
    Friend WithEvents per25 As System.Windows.Forms.Label
    Friend WithEvents per24 As System.Windows.Forms.Label
    Friend WithEvents per23 As System.Windows.Forms.Label
    Friend WithEvents per22 As System.Windows.Forms.Label
    Friend WithEvents per21 As System.Windows.Forms.Label
    Friend WithEvents per20 As System.Windows.Forms.Label
    Friend WithEvents per19 As System.Windows.Forms.Label
    Friend WithEvents per18 As System.Windows.Forms.Label
    Friend WithEvents per17 As System.Windows.Forms.Label
    Friend WithEvents per16 As System.Windows.Forms.Label
    Friend WithEvents per15 As System.Windows.Forms.Label
    Friend WithEvents per14 As System.Windows.Forms.Label
    Friend WithEvents per13 As System.Windows.Forms.Label
    Friend WithEvents per12 As System.Windows.Forms.Label
    Friend WithEvents per11 As System.Windows.Forms.Label
    Friend WithEvents per10 As System.Windows.Forms.Label
    Friend WithEvents per09 As System.Windows.Forms.Label
    Friend WithEvents per08 As System.Windows.Forms.Label
    Friend WithEvents per07 As System.Windows.Forms.Label
    Friend WithEvents per06 As System.Windows.Forms.Label
    Friend WithEvents per05 As System.Windows.Forms.Label
    Friend WithEvents per04 As System.Windows.Forms.Label
    Friend WithEvents per03 As System.Windows.Forms.Label
    Friend WithEvents per02 As System.Windows.Forms.Label
    Friend WithEvents per01 As System.Windows.Forms.Label

End Class
