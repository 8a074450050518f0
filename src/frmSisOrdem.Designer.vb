<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSisOrdem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSisOrdem))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btnSelecionar = New System.Windows.Forms.ToolStripButton()
        Me.btnFechar = New System.Windows.Forms.ToolStripButton()
        Me.lvOrdens = New System.Windows.Forms.ListView()
        Me.colModelo_ordem = New System.Windows.Forms.ColumnHeader()
        Me.colDescricao = New System.Windows.Forms.ColumnHeader()
        Me.tstPrincipalForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSelecionar, Me.btnFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(403, 54)
        Me.tstPrincipalForm.TabIndex = 8
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btnSelecionar
        '
        Me.btnSelecionar.Image = CType(resources.GetObject("btnSelecionar.Image"), System.Drawing.Image)
        Me.btnSelecionar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelecionar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSelecionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSelecionar.Name = "btnSelecionar"
        Me.btnSelecionar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSelecionar.Size = New System.Drawing.Size(65, 51)
        Me.btnSelecionar.Text = "&Selecionar"
        Me.btnSelecionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSelecionar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnFechar
        '
        Me.btnFechar.Image = CType(resources.GetObject("btnFechar.Image"), System.Drawing.Image)
        Me.btnFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFechar.Size = New System.Drawing.Size(46, 51)
        Me.btnFechar.Text = "&Fechar"
        Me.btnFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lvOrdens
        '
        Me.lvOrdens.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colModelo_ordem, Me.colDescricao})
        Me.lvOrdens.FullRowSelect = True
        Me.lvOrdens.Location = New System.Drawing.Point(12, 57)
        Me.lvOrdens.MultiSelect = False
        Me.lvOrdens.Name = "lvOrdens"
        Me.lvOrdens.Scrollable = False
        Me.lvOrdens.Size = New System.Drawing.Size(379, 147)
        Me.lvOrdens.TabIndex = 9
        Me.lvOrdens.UseCompatibleStateImageBehavior = False
        Me.lvOrdens.View = System.Windows.Forms.View.Details
        '
        'colModelo_ordem
        '
        Me.colModelo_ordem.Text = "Modelo"
        Me.colModelo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'colDescricao
        '
        Me.colDescricao.Text = "Descrição"
        Me.colDescricao.Width = 307
        '
        'frmSisOrdem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 218)
        Me.Controls.Add(Me.lvOrdens)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSisOrdem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selecione o tipo de ordem"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSelecionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvOrdens As System.Windows.Forms.ListView
    Friend WithEvents colModelo_ordem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
End Class
