<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelEspelhoOrdem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelEspelhoOrdem))
        Me.gbOpcoesImpressao = New System.Windows.Forms.GroupBox
        Me.btLimpar = New System.Windows.Forms.Button
        Me.cbxFiltroData = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpDataInicial = New System.Windows.Forms.DateTimePicker
        Me.dtpDataFinal = New System.Windows.Forms.DateTimePicker
        Me.cbxModelo = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSubOrdem = New System.Windows.Forms.TextBox
        Me.txtOrdem = New System.Windows.Forms.TextBox
        Me.cbxSit = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblOrdem = New System.Windows.Forms.Label
        Me.btOrdem = New System.Windows.Forms.Button
        Me.txtDescr_ordem = New System.Windows.Forms.TextBox
        Me.txtId_ordem = New System.Windows.Forms.MaskedTextBox
        Me.btImprimir = New System.Windows.Forms.ToolStripButton
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip
        Me.gbOpcoesImpressao.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOpcoesImpressao
        '
        Me.gbOpcoesImpressao.Controls.Add(Me.btLimpar)
        Me.gbOpcoesImpressao.Controls.Add(Me.cbxFiltroData)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label4)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label3)
        Me.gbOpcoesImpressao.Controls.Add(Me.dtpDataInicial)
        Me.gbOpcoesImpressao.Controls.Add(Me.dtpDataFinal)
        Me.gbOpcoesImpressao.Controls.Add(Me.cbxModelo)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label1)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtSubOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.cbxSit)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label2)
        Me.gbOpcoesImpressao.Controls.Add(Me.lblOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.btOrdem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtDescr_ordem)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_ordem)
        Me.gbOpcoesImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbOpcoesImpressao.Location = New System.Drawing.Point(14, 59)
        Me.gbOpcoesImpressao.Margin = New System.Windows.Forms.Padding(5)
        Me.gbOpcoesImpressao.Name = "gbOpcoesImpressao"
        Me.gbOpcoesImpressao.Size = New System.Drawing.Size(553, 135)
        Me.gbOpcoesImpressao.TabIndex = 1
        Me.gbOpcoesImpressao.TabStop = False
        Me.gbOpcoesImpressao.Text = "Opções de Impressão"
        '
        'btLimpar
        '
        Me.btLimpar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpar.Image = CType(resources.GetObject("btLimpar.Image"), System.Drawing.Image)
        Me.btLimpar.Location = New System.Drawing.Point(263, 23)
        Me.btLimpar.Name = "btLimpar"
        Me.btLimpar.Size = New System.Drawing.Size(24, 24)
        Me.btLimpar.TabIndex = 5
        Me.btLimpar.UseVisualStyleBackColor = True
        '
        'cbxFiltroData
        '
        Me.cbxFiltroData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFiltroData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxFiltroData.FormattingEnabled = True
        Me.cbxFiltroData.Items.AddRange(New Object() {"DATA ACOC", "DATA INICIAL", "DATA PREVISÃO"})
        Me.cbxFiltroData.Location = New System.Drawing.Point(341, 51)
        Me.cbxFiltroData.Name = "cbxFiltroData"
        Me.cbxFiltroData.Size = New System.Drawing.Size(118, 21)
        Me.cbxFiltroData.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(176, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Data Final:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Data Inicial:"
        '
        'dtpDataInicial
        '
        Me.dtpDataInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataInicial.Location = New System.Drawing.Point(75, 52)
        Me.dtpDataInicial.Name = "dtpDataInicial"
        Me.dtpDataInicial.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataInicial.TabIndex = 8
        Me.dtpDataInicial.Value = New Date(2010, 3, 1, 0, 0, 0, 0)
        '
        'dtpDataFinal
        '
        Me.dtpDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataFinal.Location = New System.Drawing.Point(239, 52)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.Size = New System.Drawing.Size(95, 20)
        Me.dtpDataFinal.TabIndex = 10
        Me.dtpDataFinal.Value = New Date(2010, 3, 10, 0, 0, 0, 0)
        '
        'cbxModelo
        '
        Me.cbxModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxModelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxModelo.FormattingEnabled = True
        Me.cbxModelo.Items.AddRange(New Object() {"RESUMIDO", "DETALHADO (TENSÃO + TIPO + CLASSIFICAÇÃO)"})
        Me.cbxModelo.Location = New System.Drawing.Point(75, 78)
        Me.cbxModelo.Name = "cbxModelo"
        Me.cbxModelo.Size = New System.Drawing.Size(384, 21)
        Me.cbxModelo.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Modelo:"
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(146, 26)
        Me.txtSubOrdem.MaxLength = 150
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.ReadOnly = True
        Me.txtSubOrdem.Size = New System.Drawing.Size(87, 20)
        Me.txtSubOrdem.TabIndex = 3
        Me.txtSubOrdem.TabStop = False
        Me.txtSubOrdem.Tag = ""
        Me.txtSubOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOrdem
        '
        Me.txtOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.txtOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdem.Location = New System.Drawing.Point(75, 26)
        Me.txtOrdem.MaxLength = 150
        Me.txtOrdem.Name = "txtOrdem"
        Me.txtOrdem.ReadOnly = True
        Me.txtOrdem.Size = New System.Drawing.Size(65, 20)
        Me.txtOrdem.TabIndex = 2
        Me.txtOrdem.TabStop = False
        Me.txtOrdem.Tag = ""
        Me.txtOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbxSit
        '
        Me.cbxSit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxSit.FormattingEnabled = True
        Me.cbxSit.Items.AddRange(New Object() {"TODAS", "ABERTA", "ENCERRADA", "CANCELADA"})
        Me.cbxSit.Location = New System.Drawing.Point(75, 105)
        Me.cbxSit.Name = "cbxSit"
        Me.cbxSit.Size = New System.Drawing.Size(158, 21)
        Me.cbxSit.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Situação:"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 29)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(41, 13)
        Me.lblOrdem.TabIndex = 1
        Me.lblOrdem.Text = "Ordem:"
        '
        'btOrdem
        '
        Me.btOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOrdem.Image = CType(resources.GetObject("btOrdem.Image"), System.Drawing.Image)
        Me.btOrdem.Location = New System.Drawing.Point(239, 23)
        Me.btOrdem.Name = "btOrdem"
        Me.btOrdem.Size = New System.Drawing.Size(24, 24)
        Me.btOrdem.TabIndex = 4
        Me.btOrdem.TabStop = False
        Me.btOrdem.UseVisualStyleBackColor = True
        '
        'txtDescr_ordem
        '
        Me.txtDescr_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_ordem.Location = New System.Drawing.Point(293, 26)
        Me.txtDescr_ordem.MaxLength = 150
        Me.txtDescr_ordem.Name = "txtDescr_ordem"
        Me.txtDescr_ordem.ReadOnly = True
        Me.txtDescr_ordem.Size = New System.Drawing.Size(248, 20)
        Me.txtDescr_ordem.TabIndex = 6
        Me.txtDescr_ordem.TabStop = False
        Me.txtDescr_ordem.Tag = ""
        '
        'txtId_ordem
        '
        Me.txtId_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_ordem.Location = New System.Drawing.Point(176, -2)
        Me.txtId_ordem.Name = "txtId_ordem"
        Me.txtId_ordem.Size = New System.Drawing.Size(62, 20)
        Me.txtId_ordem.TabIndex = 0
        Me.txtId_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtId_ordem.Visible = False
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
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(580, 54)
        Me.tsMenuPrincipal.TabIndex = 0
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'frmRelEspelhoOrdem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 203)
        Me.Controls.Add(Me.gbOpcoesImpressao)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmRelEspelhoOrdem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Espelho da Ordem"
        Me.gbOpcoesImpressao.ResumeLayout(False)
        Me.gbOpcoesImpressao.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOpcoesImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents cbxSit As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents btOrdem As System.Windows.Forms.Button
    Friend WithEvents txtDescr_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtId_ordem As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents cbxModelo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDataInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbxFiltroData As System.Windows.Forms.ComboBox
    Friend WithEvents btLimpar As System.Windows.Forms.Button
End Class
