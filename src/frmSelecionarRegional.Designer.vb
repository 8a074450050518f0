<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecionarRegional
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecionarRegional))
        Me.imgListRegional = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btSelecionar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.lvEmpresas = New System.Windows.Forms.ListView
        Me.imgListEmpresa = New System.Windows.Forms.ImageList(Me.components)
        Me.gbEmpresas = New System.Windows.Forms.GroupBox
        Me.gbxModelo = New System.Windows.Forms.GroupBox
        Me.lvOrdens = New System.Windows.Forms.ListView
        Me.colModelo_ordem = New System.Windows.Forms.ColumnHeader
        Me.colDescricao = New System.Windows.Forms.ColumnHeader
        Me.ToolStrip1.SuspendLayout()
        Me.gbEmpresas.SuspendLayout()
        Me.gbxModelo.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgListRegional
        '
        Me.imgListRegional.ImageStream = CType(resources.GetObject("imgListRegional.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListRegional.TransparentColor = System.Drawing.Color.Transparent
        Me.imgListRegional.Images.SetKeyName(0, "next.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btSelecionar, Me.ToolStripSeparator1, Me.btFechar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(409, 54)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btSelecionar
        '
        Me.btSelecionar.Image = CType(resources.GetObject("btSelecionar.Image"), System.Drawing.Image)
        Me.btSelecionar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSelecionar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSelecionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSelecionar.Name = "btSelecionar"
        Me.btSelecionar.Size = New System.Drawing.Size(65, 51)
        Me.btSelecionar.Text = "&Selecionar"
        Me.btSelecionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSelecionar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'lvEmpresas
        '
        Me.lvEmpresas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvEmpresas.HideSelection = False
        Me.lvEmpresas.LargeImageList = Me.imgListEmpresa
        Me.lvEmpresas.Location = New System.Drawing.Point(6, 19)
        Me.lvEmpresas.MultiSelect = False
        Me.lvEmpresas.Name = "lvEmpresas"
        Me.lvEmpresas.Size = New System.Drawing.Size(370, 134)
        Me.lvEmpresas.TabIndex = 0
        Me.lvEmpresas.UseCompatibleStateImageBehavior = False
        '
        'imgListEmpresa
        '
        Me.imgListEmpresa.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgListEmpresa.ImageSize = New System.Drawing.Size(48, 48)
        Me.imgListEmpresa.TransparentColor = System.Drawing.Color.Transparent
        '
        'gbEmpresas
        '
        Me.gbEmpresas.Controls.Add(Me.lvEmpresas)
        Me.gbEmpresas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEmpresas.Location = New System.Drawing.Point(12, 235)
        Me.gbEmpresas.Name = "gbEmpresas"
        Me.gbEmpresas.Size = New System.Drawing.Size(385, 159)
        Me.gbEmpresas.TabIndex = 2
        Me.gbEmpresas.TabStop = False
        Me.gbEmpresas.Text = "Empresas"
        '
        'gbxModelo
        '
        Me.gbxModelo.Controls.Add(Me.lvOrdens)
        Me.gbxModelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxModelo.Location = New System.Drawing.Point(12, 57)
        Me.gbxModelo.Name = "gbxModelo"
        Me.gbxModelo.Size = New System.Drawing.Size(385, 172)
        Me.gbxModelo.TabIndex = 1
        Me.gbxModelo.TabStop = False
        Me.gbxModelo.Text = "Modelo da Ordem"
        '
        'lvOrdens
        '
        Me.lvOrdens.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colModelo_ordem, Me.colDescricao})
        Me.lvOrdens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOrdens.FullRowSelect = True
        Me.lvOrdens.Location = New System.Drawing.Point(6, 19)
        Me.lvOrdens.MultiSelect = False
        Me.lvOrdens.Name = "lvOrdens"
        Me.lvOrdens.Scrollable = False
        Me.lvOrdens.Size = New System.Drawing.Size(370, 147)
        Me.lvOrdens.TabIndex = 0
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
        Me.colDescricao.Width = 305
        '
        'frmSelecionarRegional
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 404)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbxModelo)
        Me.Controls.Add(Me.gbEmpresas)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmSelecionarRegional"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleção de Empresa / Modelo Ordem"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbEmpresas.ResumeLayout(False)
        Me.gbxModelo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btSelecionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvEmpresas As System.Windows.Forms.ListView
    Friend WithEvents imgListEmpresa As System.Windows.Forms.ImageList
    Friend WithEvents imgListRegional As System.Windows.Forms.ImageList
    Friend WithEvents gbEmpresas As System.Windows.Forms.GroupBox
    Friend WithEvents gbxModelo As System.Windows.Forms.GroupBox
    Friend WithEvents lvOrdens As System.Windows.Forms.ListView
    Friend WithEvents colModelo_ordem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescricao As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
