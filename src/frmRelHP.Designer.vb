<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelHP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelHP))
        Me.gbxFiltros = New System.Windows.Forms.GroupBox
        Me.cbxClassifCampo = New System.Windows.Forms.ComboBox
        Me.lblClassif = New System.Windows.Forms.Label
        Me.lblOrdem = New System.Windows.Forms.Label
        Me.cbxOrdCampo = New System.Windows.Forms.ComboBox
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.btImprimir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.gbxFiltros.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxFiltros
        '
        Me.gbxFiltros.Controls.Add(Me.cbxClassifCampo)
        Me.gbxFiltros.Controls.Add(Me.lblClassif)
        Me.gbxFiltros.Controls.Add(Me.lblOrdem)
        Me.gbxFiltros.Controls.Add(Me.cbxOrdCampo)
        Me.gbxFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxFiltros.Location = New System.Drawing.Point(12, 62)
        Me.gbxFiltros.Name = "gbxFiltros"
        Me.gbxFiltros.Size = New System.Drawing.Size(278, 86)
        Me.gbxFiltros.TabIndex = 11
        Me.gbxFiltros.TabStop = False
        Me.gbxFiltros.Text = "Opções de Impressão"
        '
        'cbxClassifCampo
        '
        Me.cbxClassifCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxClassifCampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxClassifCampo.FormattingEnabled = True
        Me.cbxClassifCampo.Items.AddRange(New Object() {"Crescente", "Descrescente"})
        Me.cbxClassifCampo.Location = New System.Drawing.Point(89, 56)
        Me.cbxClassifCampo.Name = "cbxClassifCampo"
        Me.cbxClassifCampo.Size = New System.Drawing.Size(150, 21)
        Me.cbxClassifCampo.TabIndex = 3
        '
        'lblClassif
        '
        Me.lblClassif.AutoSize = True
        Me.lblClassif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClassif.Location = New System.Drawing.Point(11, 59)
        Me.lblClassif.Name = "lblClassif"
        Me.lblClassif.Size = New System.Drawing.Size(72, 13)
        Me.lblClassif.TabIndex = 2
        Me.lblClassif.Text = "Classificação:"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(11, 32)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(66, 13)
        Me.lblOrdem.TabIndex = 1
        Me.lblOrdem.Text = "Ordenar por:"
        '
        'cbxOrdCampo
        '
        Me.cbxOrdCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrdCampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOrdCampo.FormattingEnabled = True
        Me.cbxOrdCampo.Items.AddRange(New Object() {"Código", "Descrição"})
        Me.cbxOrdCampo.Location = New System.Drawing.Point(89, 29)
        Me.cbxOrdCampo.Name = "cbxOrdCampo"
        Me.cbxOrdCampo.Size = New System.Drawing.Size(150, 21)
        Me.cbxOrdCampo.TabIndex = 0
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btImprimir, Me.separador1, Me.btFechar, Me.ToolStripSeparator2})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(302, 54)
        Me.tsMenuPrincipal.TabIndex = 38
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'frmRelHP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 154)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.Controls.Add(Me.gbxFiltros)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRelHP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório HP (Histórico Padrão)"
        Me.gbxFiltros.ResumeLayout(False)
        Me.gbxFiltros.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxFiltros As System.Windows.Forms.GroupBox
    Friend WithEvents cbxOrdCampo As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents cbxClassifCampo As System.Windows.Forms.ComboBox
    Friend WithEvents lblClassif As System.Windows.Forms.Label
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
End Class
