<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncerramentoMensalODA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncerramentoMensalODA))
        Me.gbxAcoes = New System.Windows.Forms.GroupBox
        Me.lvAcao = New System.Windows.Forms.ListBox
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btEncerrar = New System.Windows.Forms.ToolStripButton
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.gbxAcoes.SuspendLayout()
        Me.tstPrincipalForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxAcoes
        '
        Me.gbxAcoes.Controls.Add(Me.lvAcao)
        Me.gbxAcoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxAcoes.Location = New System.Drawing.Point(12, 55)
        Me.gbxAcoes.Name = "gbxAcoes"
        Me.gbxAcoes.Size = New System.Drawing.Size(411, 347)
        Me.gbxAcoes.TabIndex = 14
        Me.gbxAcoes.TabStop = False
        Me.gbxAcoes.Text = "Ações"
        '
        'lvAcao
        '
        Me.lvAcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAcao.FormattingEnabled = True
        Me.lvAcao.Location = New System.Drawing.Point(9, 19)
        Me.lvAcao.Name = "lvAcao"
        Me.lvAcao.Size = New System.Drawing.Size(396, 316)
        Me.lvAcao.TabIndex = 0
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
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btEncerrar, Me.menuSeparador1, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(432, 54)
        Me.tstPrincipalForm.TabIndex = 15
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btEncerrar
        '
        Me.btEncerrar.Image = CType(resources.GetObject("btEncerrar.Image"), System.Drawing.Image)
        Me.btEncerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEncerrar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEncerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEncerrar.Name = "btEncerrar"
        Me.btEncerrar.Size = New System.Drawing.Size(54, 51)
        Me.btEncerrar.Text = "&Encerrar"
        Me.btEncerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEncerrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'frmEncerramentoMensalODA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 410)
        Me.Controls.Add(Me.gbxAcoes)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmEncerramentoMensalODA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encerramento Mensal ODA"
        Me.gbxAcoes.ResumeLayout(False)
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxAcoes As System.Windows.Forms.GroupBox
    Friend WithEvents lvAcao As System.Windows.Forms.ListBox
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btEncerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
End Class
