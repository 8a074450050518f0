<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarMatAlmox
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportarMatAlmox))
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.lvItem = New System.Windows.Forms.ListView
        Me.id_material = New System.Windows.Forms.ColumnHeader
        Me.descricao = New System.Windows.Forms.ColumnHeader
        Me.unidade = New System.Windows.Forms.ColumnHeader
        Me.Tipo = New System.Windows.Forms.ColumnHeader
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btVisualizar = New System.Windows.Forms.ToolStripButton
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btClassificar = New System.Windows.Forms.ToolStripButton
        Me.gbxHistorico = New System.Windows.Forms.GroupBox
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxHistorico.SuspendLayout()
        Me.SuspendLayout()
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
        'lvItem
        '
        Me.lvItem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.id_material, Me.descricao, Me.unidade, Me.Tipo})
        Me.lvItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvItem.FullRowSelect = True
        Me.lvItem.Location = New System.Drawing.Point(9, 21)
        Me.lvItem.MultiSelect = False
        Me.lvItem.Name = "lvItem"
        Me.lvItem.Size = New System.Drawing.Size(496, 293)
        Me.lvItem.TabIndex = 0
        Me.lvItem.UseCompatibleStateImageBehavior = False
        Me.lvItem.View = System.Windows.Forms.View.Details
        '
        'id_material
        '
        Me.id_material.Text = "Id"
        '
        'descricao
        '
        Me.descricao.Text = "Descrição"
        Me.descricao.Width = 300
        '
        'unidade
        '
        Me.unidade.Text = "Und"
        Me.unidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tipo
        '
        Me.Tipo.Text = "Tipo"
        Me.Tipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Tipo.Width = 47
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'btVisualizar
        '
        Me.btVisualizar.Image = CType(resources.GetObject("btVisualizar.Image"), System.Drawing.Image)
        Me.btVisualizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btVisualizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btVisualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btVisualizar.Name = "btVisualizar"
        Me.btVisualizar.Size = New System.Drawing.Size(60, 51)
        Me.btVisualizar.Text = "&Visualizar"
        Me.btVisualizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btVisualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btClassificar, Me.btVisualizar, Me.menuSeparador1, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(540, 54)
        Me.tstPrincipalForm.TabIndex = 8
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btClassificar
        '
        Me.btClassificar.Image = CType(resources.GetObject("btClassificar.Image"), System.Drawing.Image)
        Me.btClassificar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btClassificar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btClassificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btClassificar.Name = "btClassificar"
        Me.btClassificar.Size = New System.Drawing.Size(64, 51)
        Me.btClassificar.Text = "&Classificar"
        Me.btClassificar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btClassificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbxHistorico
        '
        Me.gbxHistorico.Controls.Add(Me.lvItem)
        Me.gbxHistorico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxHistorico.Location = New System.Drawing.Point(12, 57)
        Me.gbxHistorico.Name = "gbxHistorico"
        Me.gbxHistorico.Size = New System.Drawing.Size(515, 320)
        Me.gbxHistorico.TabIndex = 9
        Me.gbxHistorico.TabStop = False
        Me.gbxHistorico.Text = "Relação de Materiais"
        '
        'frmImportarMatAlmox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 389)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Controls.Add(Me.gbxHistorico)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmImportarMatAlmox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Materiais Almox"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxHistorico.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvItem As System.Windows.Forms.ListView
    Friend WithEvents id_material As System.Windows.Forms.ColumnHeader
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btVisualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents gbxHistorico As System.Windows.Forms.GroupBox
    Friend WithEvents descricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents unidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents btClassificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tipo As System.Windows.Forms.ColumnHeader
End Class
