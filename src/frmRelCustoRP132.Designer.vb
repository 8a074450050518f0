<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelCustoRP132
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelCustoRP132))
        Me.gbOpcoesImpressao = New System.Windows.Forms.GroupBox()
        Me.dtpMesAno = New System.Windows.Forms.DateTimePicker()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.btOrdem = New System.Windows.Forms.Button()
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox()
        Me.txtCod_ordem = New System.Windows.Forms.MaskedTextBox()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.gbOpcoesImpressao.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOpcoesImpressao
        '
        Me.gbOpcoesImpressao.Controls.Add(Me.dtpMesAno)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.btOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtDescr_ordem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtCod_ordem)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblPeriodo)
        Me.gbOpcoesImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOpcoesImpressao.Location = New System.Drawing.Point(14, 59)
        Me.gbOpcoesImpressao.Margin = New System.Windows.Forms.Padding(5)
        Me.gbOpcoesImpressao.Name = "gbOpcoesImpressao"
        Me.gbOpcoesImpressao.Size = New System.Drawing.Size(435, 79)
        Me.gbOpcoesImpressao.TabIndex = 48
        Me.gbOpcoesImpressao.TabStop = False
        Me.gbOpcoesImpressao.Text = "Opções de Impressão"
        '
        'dtpMesAno
        '
        Me.dtpMesAno.CustomFormat = "MM/yyyy"
        Me.dtpMesAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAno.Location = New System.Drawing.Point(69, 51)
        Me.dtpMesAno.Name = "dtpMesAno"
        Me.dtpMesAno.ShowUpDown = True
        Me.dtpMesAno.Size = New System.Drawing.Size(75, 20)
        Me.dtpMesAno.TabIndex = 44
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 28)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(41, 13)
        Me.lblOrdem.TabIndex = 34
        Me.lblOrdem.Text = "Ordem:"
        '
        'btOrdem
        '
        Me.btOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOrdem.Image = CType(resources.GetObject("btOrdem.Image"), System.Drawing.Image)
        Me.btOrdem.Location = New System.Drawing.Point(150, 22)
        Me.btOrdem.Name = "btOrdem"
        Me.btOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btOrdem.TabIndex = 32
        Me.btOrdem.TabStop = False
        Me.btOrdem.UseVisualStyleBackColor = True
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(180, 25)
        Me.txtDescr_ordem.MaxLength = 150
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(249, 20)
        Me.txtDescr_ordem.TabIndex = 33
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = ""
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_ordem.Location = New System.Drawing.Point(69, 25)
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.Size = New System.Drawing.Size(75, 20)
        Me.txtCod_ordem.TabIndex = 31
        Me.txtCod_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPeriodo
        '
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.Location = New System.Drawing.Point(9, 54)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(54, 13)
        Me.lblPeriodo.TabIndex = 22
        Me.lblPeriodo.Text = "Mês/Ano:"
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
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(465, 54)
        Me.tsMenuPrincipal.TabIndex = 47
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'frmRelCustoRP132
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 151)
        Me.Controls.Add(Me.gbOpcoesImpressao)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.KeyPreview = True
        Me.Name = "frmRelCustoRP132"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Custos RP 132"
        Me.gbOpcoesImpressao.ResumeLayout(False)
        Me.gbOpcoesImpressao.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOpcoesImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents dtpMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents btOrdem As System.Windows.Forms.Button
    Friend WithEvents txtDescr_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtCod_ordem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
End Class
