<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadClassificacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadClassificacao))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btNovo = New System.Windows.Forms.ToolStripButton()
        Me.btSalvar = New System.Windows.Forms.ToolStripButton()
        Me.btExcluir = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.gbxDados = New System.Windows.Forms.GroupBox()
        Me.txtId_tipo_ordem = New System.Windows.Forms.TextBox()
        Me.txtId_ordem = New System.Windows.Forms.TextBox()
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox()
        Me.btPesOrdem = New System.Windows.Forms.Button()
        Me.lblSub_ordem = New System.Windows.Forms.Label()
        Me.txtSub_ordem = New System.Windows.Forms.TextBox()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.txtCod_tipo_ordem = New System.Windows.Forms.TextBox()
        Me.txtTitulo = New System.Windows.Forms.TextBox()
        Me.txtId_classificacao = New System.Windows.Forms.TextBox()
        Me.lblId_classificacao = New System.Windows.Forms.Label()
        Me.gbxContas = New System.Windows.Forms.GroupBox()
        Me.lvContas = New System.Windows.Forms.ListView()
        Me.colCodigo = New System.Windows.Forms.ColumnHeader()
        Me.colDescricao = New System.Windows.Forms.ColumnHeader()
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxDados.SuspendLayout()
        Me.gbxContas.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(602, 54)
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
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtId_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.txtId_ordem)
        Me.gbxDados.Controls.Add(Me.txtDescr_ordem)
        Me.gbxDados.Controls.Add(Me.btPesOrdem)
        Me.gbxDados.Controls.Add(Me.lblSub_ordem)
        Me.gbxDados.Controls.Add(Me.txtSub_ordem)
        Me.gbxDados.Controls.Add(Me.lblOrdem)
        Me.gbxDados.Controls.Add(Me.txtCod_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.txtTitulo)
        Me.gbxDados.Controls.Add(Me.txtId_classificacao)
        Me.gbxDados.Controls.Add(Me.lblId_classificacao)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(12, 57)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(577, 107)
        Me.gbxDados.TabIndex = 1
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados da Ordem"
        '
        'txtId_tipo_ordem
        '
        Me.txtId_tipo_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_ordem.Location = New System.Drawing.Point(162, 26)
        Me.txtId_tipo_ordem.MaxLength = 11
        Me.txtId_tipo_ordem.Name = "txtId_tipo_ordem"
        Me.txtId_tipo_ordem.ReadOnly = True
        Me.txtId_tipo_ordem.Size = New System.Drawing.Size(75, 20)
        Me.txtId_tipo_ordem.TabIndex = 2
        Me.txtId_tipo_ordem.TabStop = False
        Me.txtId_tipo_ordem.Tag = ""
        Me.txtId_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_tipo_ordem.Visible = False
        '
        'txtId_ordem
        '
        Me.txtId_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_ordem.Location = New System.Drawing.Point(265, 26)
        Me.txtId_ordem.Name = "txtId_ordem"
        Me.txtId_ordem.ReadOnly = True
        Me.txtId_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtId_ordem.TabIndex = 3
        Me.txtId_ordem.TabStop = False
        Me.txtId_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_ordem.Visible = False
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(335, 52)
        Me.txtDescr_ordem.MaxLength = 150
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(236, 20)
        Me.txtDescr_ordem.TabIndex = 8
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = "TODAS"
        '
        'btPesOrdem
        '
        Me.btPesOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesOrdem.Image = CType(resources.GetObject("btPesOrdem.Image"), System.Drawing.Image)
        Me.btPesOrdem.Location = New System.Drawing.Point(63, 50)
        Me.btPesOrdem.Name = "btPesOrdem"
        Me.btPesOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btPesOrdem.TabIndex = 5
        Me.btPesOrdem.TabStop = False
        Me.btPesOrdem.Tag = "TODAS"
        Me.btPesOrdem.UseVisualStyleBackColor = True
        '
        'lblSub_ordem
        '
        Me.lblSub_ordem.AutoSize = True
        Me.lblSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub_ordem.Location = New System.Drawing.Point(6, 81)
        Me.lblSub_ordem.Name = "lblSub_ordem"
        Me.lblSub_ordem.Size = New System.Drawing.Size(51, 13)
        Me.lblSub_ordem.TabIndex = 9
        Me.lblSub_ordem.Tag = "TODAS"
        Me.lblSub_ordem.Text = "Sub ODI:"
        '
        'txtSub_ordem
        '
        Me.txtSub_ordem.BackColor = System.Drawing.SystemColors.Window
        Me.txtSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub_ordem.Location = New System.Drawing.Point(162, 52)
        Me.txtSub_ordem.MaxLength = 20
        Me.txtSub_ordem.Name = "txtSub_ordem"
        Me.txtSub_ordem.Size = New System.Drawing.Size(167, 20)
        Me.txtSub_ordem.TabIndex = 7
        Me.txtSub_ordem.Tag = "TODAS"
        Me.txtSub_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 56)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(29, 13)
        Me.lblOrdem.TabIndex = 4
        Me.lblOrdem.Tag = "TODAS"
        Me.lblOrdem.Text = "ODI:"
        '
        'txtCod_tipo_ordem
        '
        Me.txtCod_tipo_ordem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_ordem.Location = New System.Drawing.Point(93, 52)
        Me.txtCod_tipo_ordem.MaxLength = 11
        Me.txtCod_tipo_ordem.Name = "txtCod_tipo_ordem"
        Me.txtCod_tipo_ordem.Size = New System.Drawing.Size(63, 20)
        Me.txtCod_tipo_ordem.TabIndex = 6
        Me.txtCod_tipo_ordem.Tag = "TODAS"
        Me.txtCod_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.Location = New System.Drawing.Point(63, 78)
        Me.txtTitulo.MaxLength = 150
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.ReadOnly = True
        Me.txtTitulo.Size = New System.Drawing.Size(508, 20)
        Me.txtTitulo.TabIndex = 10
        Me.txtTitulo.TabStop = False
        Me.txtTitulo.Tag = "TODAS"
        '
        'txtId_classificacao
        '
        Me.txtId_classificacao.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_classificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_classificacao.Location = New System.Drawing.Point(63, 26)
        Me.txtId_classificacao.Name = "txtId_classificacao"
        Me.txtId_classificacao.ReadOnly = True
        Me.txtId_classificacao.Size = New System.Drawing.Size(55, 20)
        Me.txtId_classificacao.TabIndex = 1
        Me.txtId_classificacao.TabStop = False
        Me.txtId_classificacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblId_classificacao
        '
        Me.lblId_classificacao.AutoSize = True
        Me.lblId_classificacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_classificacao.Location = New System.Drawing.Point(6, 29)
        Me.lblId_classificacao.Name = "lblId_classificacao"
        Me.lblId_classificacao.Size = New System.Drawing.Size(19, 13)
        Me.lblId_classificacao.TabIndex = 0
        Me.lblId_classificacao.Text = "Id:"
        '
        'gbxContas
        '
        Me.gbxContas.Controls.Add(Me.lvContas)
        Me.gbxContas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxContas.Location = New System.Drawing.Point(12, 170)
        Me.gbxContas.Name = "gbxContas"
        Me.gbxContas.Size = New System.Drawing.Size(577, 254)
        Me.gbxContas.TabIndex = 2
        Me.gbxContas.TabStop = False
        Me.gbxContas.Text = "Contas Relacionadas"
        '
        'lvContas
        '
        Me.lvContas.CheckBoxes = True
        Me.lvContas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCodigo, Me.colDescricao})
        Me.lvContas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvContas.FullRowSelect = True
        Me.lvContas.Location = New System.Drawing.Point(6, 19)
        Me.lvContas.MultiSelect = False
        Me.lvContas.Name = "lvContas"
        Me.lvContas.Size = New System.Drawing.Size(565, 229)
        Me.lvContas.TabIndex = 0
        Me.lvContas.UseCompatibleStateImageBehavior = False
        Me.lvContas.View = System.Windows.Forms.View.Details
        '
        'colCodigo
        '
        Me.colCodigo.Text = "Código"
        Me.colCodigo.Width = 150
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 410
        '
        'frmCadClassificacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 436)
        Me.Controls.Add(Me.gbxContas)
        Me.Controls.Add(Me.gbxDados)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadClassificacao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Classificação de Ordens"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.gbxContas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    Friend WithEvents txtId_classificacao As System.Windows.Forms.TextBox
    Friend WithEvents lblId_classificacao As System.Windows.Forms.Label
    Friend WithEvents txtDescr_ordem As System.Windows.Forms.TextBox
    Friend WithEvents btPesOrdem As System.Windows.Forms.Button
    Friend WithEvents lblSub_ordem As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_tipo_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents gbxContas As System.Windows.Forms.GroupBox
    Friend WithEvents lvContas As System.Windows.Forms.ListView
    Friend WithEvents colCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtId_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtId_tipo_ordem As System.Windows.Forms.TextBox
End Class
