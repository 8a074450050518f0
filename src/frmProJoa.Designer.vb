<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProJoa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProJoa))
        Me.gbxDados = New System.Windows.Forms.GroupBox()
        Me.txtMesAno = New System.Windows.Forms.MaskedTextBox()
        Me.lblDt_inicio = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btProcessar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.prbPrincipal = New System.Windows.Forms.ProgressBar()
        Me.gbxDados.SuspendLayout()
        Me.tstPrincipalForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtMesAno)
        Me.gbxDados.Controls.Add(Me.lblDt_inicio)
        Me.gbxDados.Controls.Add(Me.txtValor)
        Me.gbxDados.Controls.Add(Me.lblValor)
        Me.gbxDados.Location = New System.Drawing.Point(12, 71)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(216, 89)
        Me.gbxDados.TabIndex = 1
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados Principais"
        '
        'txtMesAno
        '
        Me.txtMesAno.HidePromptOnLeave = True
        Me.txtMesAno.Location = New System.Drawing.Point(147, 54)
        Me.txtMesAno.Mask = "00/0000"
        Me.txtMesAno.Name = "txtMesAno"
        Me.txtMesAno.ReadOnly = True
        Me.txtMesAno.Size = New System.Drawing.Size(57, 20)
        Me.txtMesAno.TabIndex = 3
        Me.txtMesAno.Tag = ""
        Me.txtMesAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDt_inicio
        '
        Me.lblDt_inicio.AutoSize = True
        Me.lblDt_inicio.Location = New System.Drawing.Point(6, 57)
        Me.lblDt_inicio.Name = "lblDt_inicio"
        Me.lblDt_inicio.Size = New System.Drawing.Size(95, 13)
        Me.lblDt_inicio.TabIndex = 2
        Me.lblDt_inicio.Tag = ""
        Me.lblDt_inicio.Text = "Mês/Ano Contábil:"
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(107, 28)
        Me.txtValor.MaxLength = 150
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(97, 20)
        Me.txtValor.TabIndex = 1
        Me.txtValor.Tag = ""
        Me.txtValor.Text = "0,00"
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Location = New System.Drawing.Point(6, 31)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(89, 13)
        Me.lblValor.TabIndex = 0
        Me.lblValor.Tag = ""
        Me.lblValor.Text = "Valor da T.J.L.P.:"
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btProcessar, Me.menuSeparador1, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(241, 54)
        Me.tstPrincipalForm.TabIndex = 0
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btProcessar
        '
        Me.btProcessar.Image = CType(resources.GetObject("btProcessar.Image"), System.Drawing.Image)
        Me.btProcessar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btProcessar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btProcessar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btProcessar.Name = "btProcessar"
        Me.btProcessar.Size = New System.Drawing.Size(61, 51)
        Me.btProcessar.Text = "&Processar"
        Me.btProcessar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btProcessar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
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
        'prbPrincipal
        '
        Me.prbPrincipal.Location = New System.Drawing.Point(12, 166)
        Me.prbPrincipal.Name = "prbPrincipal"
        Me.prbPrincipal.Size = New System.Drawing.Size(216, 15)
        Me.prbPrincipal.TabIndex = 2
        '
        'frmProJoa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(241, 192)
        Me.Controls.Add(Me.prbPrincipal)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Controls.Add(Me.gbxDados)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmProJoa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JOA"
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btProcessar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents prbPrincipal As System.Windows.Forms.ProgressBar
    Friend WithEvents txtMesAno As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDt_inicio As System.Windows.Forms.Label
End Class
