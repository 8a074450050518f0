<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadNatCusto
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadNatCusto))
      Me.gbxDados = New System.Windows.Forms.GroupBox
      Me.txtId_nat_custo = New System.Windows.Forms.TextBox
      Me.txtDescricao = New System.Windows.Forms.TextBox
      Me.lblDescr = New System.Windows.Forms.Label
      Me.lblId = New System.Windows.Forms.Label
      Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
      Me.btNovo = New System.Windows.Forms.ToolStripButton
      Me.btSalvar = New System.Windows.Forms.ToolStripButton
      Me.btExcluir = New System.Windows.Forms.ToolStripButton
      Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator
      Me.btPesquisar = New System.Windows.Forms.ToolStripButton
      Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator
      Me.btFechar = New System.Windows.Forms.ToolStripButton
      Me.gbxDados.SuspendLayout()
      Me.tstPrincipalForm.SuspendLayout()
      Me.SuspendLayout()
      '
      'gbxDados
      '
      Me.gbxDados.Controls.Add(Me.txtId_nat_custo)
      Me.gbxDados.Controls.Add(Me.txtDescricao)
      Me.gbxDados.Controls.Add(Me.lblDescr)
      Me.gbxDados.Controls.Add(Me.lblId)
      Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.gbxDados.Location = New System.Drawing.Point(12, 57)
      Me.gbxDados.Name = "gbxDados"
      Me.gbxDados.Size = New System.Drawing.Size(490, 84)
      Me.gbxDados.TabIndex = 6
      Me.gbxDados.TabStop = False
      Me.gbxDados.Text = "Dados da Natureza de Custo"
      '
      'txtId_nat_custo
      '
      Me.txtId_nat_custo.BackColor = System.Drawing.SystemColors.Control
      Me.txtId_nat_custo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtId_nat_custo.Location = New System.Drawing.Point(70, 24)
      Me.txtId_nat_custo.Name = "txtId_nat_custo"
      Me.txtId_nat_custo.ReadOnly = True
      Me.txtId_nat_custo.Size = New System.Drawing.Size(55, 20)
      Me.txtId_nat_custo.TabIndex = 2
      Me.txtId_nat_custo.TabStop = False
      Me.txtId_nat_custo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'txtDescricao
      '
      Me.txtDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtDescricao.Location = New System.Drawing.Point(70, 50)
      Me.txtDescricao.MaxLength = 150
      Me.txtDescricao.Name = "txtDescricao"
      Me.txtDescricao.Size = New System.Drawing.Size(414, 20)
      Me.txtDescricao.TabIndex = 4
      Me.txtDescricao.Tag = ""
      '
      'lblDescr
      '
      Me.lblDescr.AutoSize = True
      Me.lblDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblDescr.Location = New System.Drawing.Point(6, 53)
      Me.lblDescr.Name = "lblDescr"
      Me.lblDescr.Size = New System.Drawing.Size(58, 13)
      Me.lblDescr.TabIndex = 3
      Me.lblDescr.Text = "Descrição:"
      '
      'lblId
      '
      Me.lblId.AutoSize = True
      Me.lblId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblId.Location = New System.Drawing.Point(6, 27)
      Me.lblId.Name = "lblId"
      Me.lblId.Size = New System.Drawing.Size(19, 13)
      Me.lblId.TabIndex = 1
      Me.lblId.Text = "Id:"
      '
      'tstPrincipalForm
      '
      Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btFechar})
      Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
      Me.tstPrincipalForm.Name = "tstPrincipalForm"
      Me.tstPrincipalForm.Size = New System.Drawing.Size(516, 54)
      Me.tstPrincipalForm.TabIndex = 5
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
      'frmCadNatCusto
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(516, 155)
      Me.Controls.Add(Me.gbxDados)
      Me.Controls.Add(Me.tstPrincipalForm)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.KeyPreview = True
      Me.MaximizeBox = False
      Me.Name = "frmCadNatCusto"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Cadastro de Natureza de Custo"
      Me.gbxDados.ResumeLayout(False)
      Me.gbxDados.PerformLayout()
      Me.tstPrincipalForm.ResumeLayout(False)
      Me.tstPrincipalForm.PerformLayout()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
   Friend WithEvents txtId_nat_custo As System.Windows.Forms.TextBox
   Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
   Friend WithEvents lblDescr As System.Windows.Forms.Label
   Friend WithEvents lblId As System.Windows.Forms.Label
   Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
   Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
   Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
   Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
   Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
   Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
End Class
