<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelBalanceteMensal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelBalanceteMensal))
        Me.gbOpcoesImpressao = New System.Windows.Forms.GroupBox()
        Me.chkResumo = New System.Windows.Forms.CheckBox()
        Me.lblAte = New System.Windows.Forms.Label()
        Me.dtpMesAnoFim = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSubOrdem = New System.Windows.Forms.MaskedTextBox()
        Me.dtpMesAnoInicio = New System.Windows.Forms.DateTimePicker()
        Me.cbxConta = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblOrdem = New System.Windows.Forms.Label()
        Me.btOrdem = New System.Windows.Forms.Button()
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox()
        Me.txtCod_ordem = New System.Windows.Forms.MaskedTextBox()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.chkFiltro = New System.Windows.Forms.CheckBox()
        Me.gbOpcoesImpressao.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOpcoesImpressao
        '
        Me.gbOpcoesImpressao.Controls.Add(Me.chkFiltro)
        Me.gbOpcoesImpressao.Controls.Add(Me.chkResumo)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblAte)
        Me.gbOpcoesImpressao.Controls.Add(Me.dtpMesAnoFim)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label1)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtSubOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.dtpMesAnoInicio)
        Me.gbOpcoesImpressao.Controls.Add(Me.cbxConta)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label2)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.btOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtDescr_ordem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtCod_ordem)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblPeriodo)
        Me.gbOpcoesImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOpcoesImpressao.Location = New System.Drawing.Point(14, 59)
        Me.gbOpcoesImpressao.Margin = New System.Windows.Forms.Padding(5)
        Me.gbOpcoesImpressao.Name = "gbOpcoesImpressao"
        Me.gbOpcoesImpressao.Size = New System.Drawing.Size(435, 105)
        Me.gbOpcoesImpressao.TabIndex = 1
        Me.gbOpcoesImpressao.TabStop = False
        Me.gbOpcoesImpressao.Text = "Opções de Impressão"
        '
        'chkResumo
        '
        Me.chkResumo.AutoSize = True
        Me.chkResumo.Location = New System.Drawing.Point(358, 80)
        Me.chkResumo.Name = "chkResumo"
        Me.chkResumo.Size = New System.Drawing.Size(71, 17)
        Me.chkResumo.TabIndex = 12
        Me.chkResumo.Text = "Resumo"
        Me.chkResumo.UseVisualStyleBackColor = True
        '
        'lblAte
        '
        Me.lblAte.AutoSize = True
        Me.lblAte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAte.Location = New System.Drawing.Point(157, 81)
        Me.lblAte.Name = "lblAte"
        Me.lblAte.Size = New System.Drawing.Size(13, 13)
        Me.lblAte.TabIndex = 10
        Me.lblAte.Text = "a"
        '
        'dtpMesAnoFim
        '
        Me.dtpMesAnoFim.CustomFormat = "MM/yyyy"
        Me.dtpMesAnoFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMesAnoFim.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAnoFim.Location = New System.Drawing.Point(176, 77)
        Me.dtpMesAnoFim.Name = "dtpMesAnoFim"
        Me.dtpMesAnoFim.ShowUpDown = True
        Me.dtpMesAnoFim.Size = New System.Drawing.Size(76, 20)
        Me.dtpMesAnoFim.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Sub Ordem:"
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(75, 51)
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
        Me.dtpMesAnoInicio.Location = New System.Drawing.Point(75, 77)
        Me.dtpMesAnoInicio.Name = "dtpMesAnoInicio"
        Me.dtpMesAnoInicio.ShowUpDown = True
        Me.dtpMesAnoInicio.Size = New System.Drawing.Size(76, 20)
        Me.dtpMesAnoInicio.TabIndex = 9
        '
        'cbxConta
        '
        Me.cbxConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxConta.FormattingEnabled = True
        Me.cbxConta.Location = New System.Drawing.Point(264, 51)
        Me.cbxConta.Name = "cbxConta"
        Me.cbxConta.Size = New System.Drawing.Size(165, 21)
        Me.cbxConta.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(220, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Conta:"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 28)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(41, 13)
        Me.lblOrdem.TabIndex = 0
        Me.lblOrdem.Text = "Ordem:"
        '
        'btOrdem
        '
        Me.btOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOrdem.Image = CType(resources.GetObject("btOrdem.Image"), System.Drawing.Image)
        Me.btOrdem.Location = New System.Drawing.Point(143, 23)
        Me.btOrdem.Name = "btOrdem"
        Me.btOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btOrdem.TabIndex = 2
        Me.btOrdem.TabStop = False
        Me.btOrdem.UseVisualStyleBackColor = True
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(173, 25)
        Me.txtDescr_ordem.MaxLength = 150
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(256, 20)
        Me.txtDescr_ordem.TabIndex = 3
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = ""
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_ordem.Location = New System.Drawing.Point(75, 25)
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.Size = New System.Drawing.Size(62, 20)
        Me.txtCod_ordem.TabIndex = 1
        Me.txtCod_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPeriodo
        '
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.Location = New System.Drawing.Point(6, 81)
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
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(461, 54)
        Me.tsMenuPrincipal.TabIndex = 0
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'chkFiltro
        '
        Me.chkFiltro.AutoSize = True
        Me.chkFiltro.Location = New System.Drawing.Point(264, 80)
        Me.chkFiltro.Name = "chkFiltro"
        Me.chkFiltro.Size = New System.Drawing.Size(94, 17)
        Me.chkFiltro.TabIndex = 13
        Me.chkFiltro.Text = "Filtro Ordem"
        Me.chkFiltro.UseVisualStyleBackColor = True
        '
        'frmRelBalanceteMensal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 171)
        Me.Controls.Add(Me.gbOpcoesImpressao)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.KeyPreview = True
        Me.Name = "frmRelBalanceteMensal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Conferência de Saldos Mensal"
        Me.gbOpcoesImpressao.ResumeLayout(False)
        Me.gbOpcoesImpressao.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOpcoesImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents btOrdem As System.Windows.Forms.Button
    Friend WithEvents txtDescr_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtCod_ordem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents cbxConta As System.Windows.Forms.ComboBox
    Friend WithEvents dtpMesAnoInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSubOrdem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblAte As System.Windows.Forms.Label
    Friend WithEvents dtpMesAnoFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkResumo As System.Windows.Forms.CheckBox
    Friend WithEvents chkFiltro As System.Windows.Forms.CheckBox
End Class
