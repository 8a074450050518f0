<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelAdicoesPorOrdem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelAdicoesPorOrdem))
        Me.gbOpcoesImpressao = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSubOrdem = New System.Windows.Forms.MaskedTextBox()
        Me.dtpMesAnoInicio = New System.Windows.Forms.DateTimePicker()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.txtCod_ordem = New System.Windows.Forms.MaskedTextBox()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodigoMaterial = New System.Windows.Forms.TextBox()
        Me.btPesq = New System.Windows.Forms.Button()
        Me.btLimpar = New System.Windows.Forms.Button()
        Me.txtDescricaoMaterial = New System.Windows.Forms.TextBox()
        Me.gbOpcoesImpressao.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOpcoesImpressao
        '
        Me.gbOpcoesImpressao.Controls.Add(Me.txtDescricaoMaterial)
        Me.gbOpcoesImpressao.Controls.Add(Me.btLimpar)
        Me.gbOpcoesImpressao.Controls.Add(Me.btPesq)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtCodigoMaterial)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label2)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label1)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtSubOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.dtpMesAnoInicio)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtCod_ordem)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblPeriodo)
        Me.gbOpcoesImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOpcoesImpressao.Location = New System.Drawing.Point(14, 59)
        Me.gbOpcoesImpressao.Margin = New System.Windows.Forms.Padding(5)
        Me.gbOpcoesImpressao.Name = "gbOpcoesImpressao"
        Me.gbOpcoesImpressao.Size = New System.Drawing.Size(368, 158)
        Me.gbOpcoesImpressao.TabIndex = 1
        Me.gbOpcoesImpressao.TabStop = False
        Me.gbOpcoesImpressao.Text = "Opções de Impressão"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(152, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Sub Ordem:"
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(221, 25)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(139, 20)
        Me.txtSubOrdem.TabIndex = 5
        Me.txtSubOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpMesAnoInicio
        '
        Me.dtpMesAnoInicio.CustomFormat = "MM/yyyy"
        Me.dtpMesAnoInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMesAnoInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAnoInicio.Location = New System.Drawing.Point(66, 51)
        Me.dtpMesAnoInicio.Name = "dtpMesAnoInicio"
        Me.dtpMesAnoInicio.ShowUpDown = True
        Me.dtpMesAnoInicio.Size = New System.Drawing.Size(76, 20)
        Me.dtpMesAnoInicio.TabIndex = 9
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(19, 28)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(41, 13)
        Me.lblOrdem.TabIndex = 0
        Me.lblOrdem.Text = "Ordem:"
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_ordem.Location = New System.Drawing.Point(66, 25)
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.Size = New System.Drawing.Size(80, 20)
        Me.txtCod_ordem.TabIndex = 1
        Me.txtCod_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPeriodo
        '
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.Location = New System.Drawing.Point(6, 54)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(54, 13)
        Me.lblPeriodo.TabIndex = 8
        Me.lblPeriodo.Text = "Mês/Ano:"
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(391, 54)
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
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Material:"
        '
        'txtCodigoMaterial
        '
        Me.txtCodigoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoMaterial.Location = New System.Drawing.Point(66, 77)
        Me.txtCodigoMaterial.Name = "txtCodigoMaterial"
        Me.txtCodigoMaterial.Size = New System.Drawing.Size(50, 20)
        Me.txtCodigoMaterial.TabIndex = 12
        '
        'btPesq
        '
        Me.btPesq.Image = CType(resources.GetObject("btPesq.Image"), System.Drawing.Image)
        Me.btPesq.Location = New System.Drawing.Point(122, 75)
        Me.btPesq.Name = "btPesq"
        Me.btPesq.Size = New System.Drawing.Size(23, 23)
        Me.btPesq.TabIndex = 13
        Me.btPesq.UseVisualStyleBackColor = True
        '
        'btLimpar
        '
        Me.btLimpar.Image = CType(resources.GetObject("btLimpar.Image"), System.Drawing.Image)
        Me.btLimpar.Location = New System.Drawing.Point(145, 75)
        Me.btLimpar.Name = "btLimpar"
        Me.btLimpar.Size = New System.Drawing.Size(23, 23)
        Me.btLimpar.TabIndex = 14
        Me.btLimpar.UseVisualStyleBackColor = True
        '
        'txtDescricaoMaterial
        '
        Me.txtDescricaoMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricaoMaterial.Location = New System.Drawing.Point(66, 104)
        Me.txtDescricaoMaterial.Multiline = True
        Me.txtDescricaoMaterial.Name = "txtDescricaoMaterial"
        Me.txtDescricaoMaterial.ReadOnly = True
        Me.txtDescricaoMaterial.Size = New System.Drawing.Size(294, 48)
        Me.txtDescricaoMaterial.TabIndex = 15
        '
        'frmRelAdicoesPorOrdem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 231)
        Me.Controls.Add(Me.gbOpcoesImpressao)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.KeyPreview = True
        Me.Name = "frmRelAdicoesPorOrdem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Adições por Ordem"
        Me.gbOpcoesImpressao.ResumeLayout(False)
        Me.gbOpcoesImpressao.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOpcoesImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_ordem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents dtpMesAnoInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSubOrdem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescricaoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents btLimpar As System.Windows.Forms.Button
    Friend WithEvents btPesq As System.Windows.Forms.Button
    Friend WithEvents txtCodigoMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
