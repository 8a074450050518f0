<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadAcoc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblOrdem = New System.Windows.Forms.Label
        Me.txtCod_ordem = New System.Windows.Forms.TextBox
        Me.lblSub_ordem = New System.Windows.Forms.Label
        Me.txtSub_ordem = New System.Windows.Forms.TextBox
        Me.btPesOrdem = New System.Windows.Forms.Button
        Me.txtTitulo = New System.Windows.Forms.TextBox
        Me.btImprimir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Location = New System.Drawing.Point(12, 15)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Text = "Ordem:"
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.Location = New System.Drawing.Point(80, 12)
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.Size = New System.Drawing.Size(80, 20)
        Me.txtCod_ordem.TabIndex = 0
        '
        'lblSub_ordem
        '
        Me.lblSub_ordem.AutoSize = True
        Me.lblSub_ordem.Location = New System.Drawing.Point(170, 15)
        Me.lblSub_ordem.Name = "lblSub_ordem"
        Me.lblSub_ordem.Text = "Sub Ordem:"
        '
        'txtSub_ordem
        '
        Me.txtSub_ordem.Location = New System.Drawing.Point(250, 12)
        Me.txtSub_ordem.Name = "txtSub_ordem"
        Me.txtSub_ordem.Size = New System.Drawing.Size(60, 20)
        Me.txtSub_ordem.TabIndex = 1
        '
        'btPesOrdem
        '
        Me.btPesOrdem.Location = New System.Drawing.Point(316, 10)
        Me.btPesOrdem.Name = "btPesOrdem"
        Me.btPesOrdem.Size = New System.Drawing.Size(28, 23)
        Me.btPesOrdem.TabIndex = 2
        Me.btPesOrdem.Text = "..."
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New System.Drawing.Point(12, 42)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.ReadOnly = True
        Me.txtTitulo.Size = New System.Drawing.Size(490, 20)
        Me.txtTitulo.TabStop = False
        '
        'btImprimir
        '
        Me.btImprimir.Location = New System.Drawing.Point(402, 76)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(100, 25)
        Me.btImprimir.TabIndex = 3
        Me.btImprimir.Text = "&Imprimir"
        '
        'frmCadAcoc
        '
        Me.ClientSize = New System.Drawing.Size(514, 113)
        Me.Controls.Add(Me.lblOrdem)
        Me.Controls.Add(Me.txtCod_ordem)
        Me.Controls.Add(Me.lblSub_ordem)
        Me.Controls.Add(Me.txtSub_ordem)
        Me.Controls.Add(Me.btPesOrdem)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.btImprimir)
        Me.Name = "frmCadAcoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ACOC - Aviso de Conclusão"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblSub_ordem As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem As System.Windows.Forms.TextBox
    Friend WithEvents btPesOrdem As System.Windows.Forms.Button
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents btImprimir As System.Windows.Forms.Button
End Class
