<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportarContabilidade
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExportarContabilidade))
        Me.Tsp_Barra_Opcoes = New System.Windows.Forms.ToolStrip()
        Me.Tsp_Barra_Opcoes_Tsb_Exportar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Barra_Opcoes_Tsb_Fechar = New System.Windows.Forms.ToolStripButton()
        Me.Gbx_Dados = New System.Windows.Forms.GroupBox()
        Me.Txt_Dt_Fim = New System.Windows.Forms.MaskedTextBox()
        Me.Txt_Dt_Inicio = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl_Periodo_Fim = New System.Windows.Forms.Label()
        Me.Lbl_Periodo_De = New System.Windows.Forms.Label()
        Me.Txt_Cod_Lote = New System.Windows.Forms.TextBox()
        Me.Lbl_Cod_Lote = New System.Windows.Forms.Label()
        Me.Gbx_Info = New System.Windows.Forms.GroupBox()
        Me.Lbl_Valor_Debitos = New System.Windows.Forms.Label()
        Me.Lbl_Valor_Creditos = New System.Windows.Forms.Label()
        Me.Lbl_Creditos = New System.Windows.Forms.Label()
        Me.Lbl_Debitos = New System.Windows.Forms.Label()
        Me.Lbl_Info = New System.Windows.Forms.Label()
        Me.Lbl_Progress_Bars = New System.Windows.Forms.Label()
        Me.Lbl_Perc = New System.Windows.Forms.Label()
        Me.Lbl_Status = New System.Windows.Forms.Label()
        Me.Pgb_Progresso = New System.Windows.Forms.ProgressBar()
        Me.Tsp_Barra_Opcoes.SuspendLayout()
        Me.Gbx_Dados.SuspendLayout()
        Me.Gbx_Info.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tsp_Barra_Opcoes
        '
        Me.Tsp_Barra_Opcoes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Barra_Opcoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsp_Barra_Opcoes_Tsb_Exportar, Me.menuSeparador1, Me.Tsp_Barra_Opcoes_Tsb_Fechar})
        Me.Tsp_Barra_Opcoes.Location = New System.Drawing.Point(0, 0)
        Me.Tsp_Barra_Opcoes.Name = "Tsp_Barra_Opcoes"
        Me.Tsp_Barra_Opcoes.Size = New System.Drawing.Size(344, 54)
        Me.Tsp_Barra_Opcoes.TabIndex = 0
        Me.Tsp_Barra_Opcoes.Text = "ToolStrip1"
        '
        'Tsp_Barra_Opcoes_Tsb_Exportar
        '
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Image = CType(resources.GetObject("Tsp_Barra_Opcoes_Tsb_Exportar.Image"), System.Drawing.Image)
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Name = "Tsp_Barra_Opcoes_Tsb_Exportar"
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Size = New System.Drawing.Size(55, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Text = "&Exportar"
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'Tsp_Barra_Opcoes_Tsb_Fechar
        '
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Image = CType(resources.GetObject("Tsp_Barra_Opcoes_Tsb_Fechar.Image"), System.Drawing.Image)
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Name = "Tsp_Barra_Opcoes_Tsb_Fechar"
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Size = New System.Drawing.Size(46, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Text = "&Fechar"
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Gbx_Dados
        '
        Me.Gbx_Dados.Controls.Add(Me.Txt_Dt_Fim)
        Me.Gbx_Dados.Controls.Add(Me.Txt_Dt_Inicio)
        Me.Gbx_Dados.Controls.Add(Me.Lbl_Periodo_Fim)
        Me.Gbx_Dados.Controls.Add(Me.Lbl_Periodo_De)
        Me.Gbx_Dados.Controls.Add(Me.Txt_Cod_Lote)
        Me.Gbx_Dados.Controls.Add(Me.Lbl_Cod_Lote)
        Me.Gbx_Dados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gbx_Dados.Location = New System.Drawing.Point(14, 66)
        Me.Gbx_Dados.Name = "Gbx_Dados"
        Me.Gbx_Dados.Size = New System.Drawing.Size(318, 95)
        Me.Gbx_Dados.TabIndex = 1
        Me.Gbx_Dados.TabStop = False
        Me.Gbx_Dados.Text = "Filtro"
        '
        'Txt_Dt_Fim
        '
        Me.Txt_Dt_Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Dt_Fim.HidePromptOnLeave = True
        Me.Txt_Dt_Fim.Location = New System.Drawing.Point(215, 28)
        Me.Txt_Dt_Fim.Mask = "00/00/0000"
        Me.Txt_Dt_Fim.Name = "Txt_Dt_Fim"
        Me.Txt_Dt_Fim.ReadOnly = True
        Me.Txt_Dt_Fim.Size = New System.Drawing.Size(87, 20)
        Me.Txt_Dt_Fim.TabIndex = 3
        Me.Txt_Dt_Fim.TabStop = False
        Me.Txt_Dt_Fim.Tag = "TODAS"
        Me.Txt_Dt_Fim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Dt_Inicio
        '
        Me.Txt_Dt_Inicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Dt_Inicio.HidePromptOnLeave = True
        Me.Txt_Dt_Inicio.Location = New System.Drawing.Point(87, 28)
        Me.Txt_Dt_Inicio.Mask = "00/00/0000"
        Me.Txt_Dt_Inicio.Name = "Txt_Dt_Inicio"
        Me.Txt_Dt_Inicio.ReadOnly = True
        Me.Txt_Dt_Inicio.Size = New System.Drawing.Size(87, 20)
        Me.Txt_Dt_Inicio.TabIndex = 1
        Me.Txt_Dt_Inicio.TabStop = False
        Me.Txt_Dt_Inicio.Tag = "TODAS"
        Me.Txt_Dt_Inicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Periodo_Fim
        '
        Me.Lbl_Periodo_Fim.AutoSize = True
        Me.Lbl_Periodo_Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Periodo_Fim.Location = New System.Drawing.Point(182, 32)
        Me.Lbl_Periodo_Fim.Name = "Lbl_Periodo_Fim"
        Me.Lbl_Periodo_Fim.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_Periodo_Fim.TabIndex = 2
        Me.Lbl_Periodo_Fim.Tag = ""
        Me.Lbl_Periodo_Fim.Text = "até"
        '
        'Lbl_Periodo_De
        '
        Me.Lbl_Periodo_De.AutoSize = True
        Me.Lbl_Periodo_De.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Periodo_De.Location = New System.Drawing.Point(7, 31)
        Me.Lbl_Periodo_De.Name = "Lbl_Periodo_De"
        Me.Lbl_Periodo_De.Size = New System.Drawing.Size(63, 13)
        Me.Lbl_Periodo_De.TabIndex = 0
        Me.Lbl_Periodo_De.Tag = ""
        Me.Lbl_Periodo_De.Text = "Período de:"
        '
        'Txt_Cod_Lote
        '
        Me.Txt_Cod_Lote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Cod_Lote.Location = New System.Drawing.Point(87, 58)
        Me.Txt_Cod_Lote.MaxLength = 10
        Me.Txt_Cod_Lote.Name = "Txt_Cod_Lote"
        Me.Txt_Cod_Lote.ReadOnly = True
        Me.Txt_Cod_Lote.Size = New System.Drawing.Size(214, 20)
        Me.Txt_Cod_Lote.TabIndex = 5
        Me.Txt_Cod_Lote.TabStop = False
        Me.Txt_Cod_Lote.Tag = ""
        Me.Txt_Cod_Lote.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Cod_Lote
        '
        Me.Lbl_Cod_Lote.AutoSize = True
        Me.Lbl_Cod_Lote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Cod_Lote.Location = New System.Drawing.Point(7, 61)
        Me.Lbl_Cod_Lote.Name = "Lbl_Cod_Lote"
        Me.Lbl_Cod_Lote.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_Cod_Lote.TabIndex = 4
        Me.Lbl_Cod_Lote.Text = "Cod. Lote:"
        '
        'Gbx_Info
        '
        Me.Gbx_Info.Controls.Add(Me.Lbl_Valor_Debitos)
        Me.Gbx_Info.Controls.Add(Me.Lbl_Valor_Creditos)
        Me.Gbx_Info.Controls.Add(Me.Lbl_Creditos)
        Me.Gbx_Info.Controls.Add(Me.Lbl_Debitos)
        Me.Gbx_Info.Controls.Add(Me.Lbl_Info)
        Me.Gbx_Info.Controls.Add(Me.Lbl_Progress_Bars)
        Me.Gbx_Info.Controls.Add(Me.Lbl_Perc)
        Me.Gbx_Info.Controls.Add(Me.Lbl_Status)
        Me.Gbx_Info.Controls.Add(Me.Pgb_Progresso)
        Me.Gbx_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gbx_Info.Location = New System.Drawing.Point(14, 167)
        Me.Gbx_Info.Name = "Gbx_Info"
        Me.Gbx_Info.Size = New System.Drawing.Size(318, 167)
        Me.Gbx_Info.TabIndex = 2
        Me.Gbx_Info.TabStop = False
        Me.Gbx_Info.Text = "Informações"
        '
        'Lbl_Valor_Debitos
        '
        Me.Lbl_Valor_Debitos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Valor_Debitos.Location = New System.Drawing.Point(70, 27)
        Me.Lbl_Valor_Debitos.Name = "Lbl_Valor_Debitos"
        Me.Lbl_Valor_Debitos.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_Valor_Debitos.TabIndex = 1
        Me.Lbl_Valor_Debitos.Text = "0,00"
        Me.Lbl_Valor_Debitos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_Valor_Creditos
        '
        Me.Lbl_Valor_Creditos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Valor_Creditos.Location = New System.Drawing.Point(70, 51)
        Me.Lbl_Valor_Creditos.Name = "Lbl_Valor_Creditos"
        Me.Lbl_Valor_Creditos.Size = New System.Drawing.Size(90, 15)
        Me.Lbl_Valor_Creditos.TabIndex = 3
        Me.Lbl_Valor_Creditos.Text = "0,00"
        Me.Lbl_Valor_Creditos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_Creditos
        '
        Me.Lbl_Creditos.AutoSize = True
        Me.Lbl_Creditos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Creditos.Location = New System.Drawing.Point(7, 51)
        Me.Lbl_Creditos.Name = "Lbl_Creditos"
        Me.Lbl_Creditos.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Creditos.TabIndex = 2
        Me.Lbl_Creditos.Text = "Créditos:"
        '
        'Lbl_Debitos
        '
        Me.Lbl_Debitos.AutoSize = True
        Me.Lbl_Debitos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Debitos.Location = New System.Drawing.Point(7, 27)
        Me.Lbl_Debitos.Name = "Lbl_Debitos"
        Me.Lbl_Debitos.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Debitos.TabIndex = 0
        Me.Lbl_Debitos.Text = "Débitos:"
        '
        'Lbl_Info
        '
        Me.Lbl_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Info.Location = New System.Drawing.Point(7, 99)
        Me.Lbl_Info.Name = "Lbl_Info"
        Me.Lbl_Info.Size = New System.Drawing.Size(295, 17)
        Me.Lbl_Info.TabIndex = 5
        '
        'Lbl_Progress_Bars
        '
        Me.Lbl_Progress_Bars.AutoSize = True
        Me.Lbl_Progress_Bars.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Progress_Bars.Location = New System.Drawing.Point(7, 120)
        Me.Lbl_Progress_Bars.Name = "Lbl_Progress_Bars"
        Me.Lbl_Progress_Bars.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_Progress_Bars.TabIndex = 6
        Me.Lbl_Progress_Bars.Text = "Progresso:"
        '
        'Lbl_Perc
        '
        Me.Lbl_Perc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Perc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Perc.Location = New System.Drawing.Point(261, 138)
        Me.Lbl_Perc.Name = "Lbl_Perc"
        Me.Lbl_Perc.Size = New System.Drawing.Size(40, 17)
        Me.Lbl_Perc.TabIndex = 8
        Me.Lbl_Perc.Text = "100%"
        '
        'Lbl_Status
        '
        Me.Lbl_Status.AutoSize = True
        Me.Lbl_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Status.Location = New System.Drawing.Point(7, 82)
        Me.Lbl_Status.Name = "Lbl_Status"
        Me.Lbl_Status.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Status.TabIndex = 4
        Me.Lbl_Status.Text = "Status:"
        '
        'Pgb_Progresso
        '
        Me.Pgb_Progresso.Location = New System.Drawing.Point(7, 138)
        Me.Pgb_Progresso.Name = "Pgb_Progresso"
        Me.Pgb_Progresso.Size = New System.Drawing.Size(255, 17)
        Me.Pgb_Progresso.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pgb_Progresso.TabIndex = 7
        '
        'FrmExportarContabilidade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 345)
        Me.Controls.Add(Me.Gbx_Info)
        Me.Controls.Add(Me.Gbx_Dados)
        Me.Controls.Add(Me.Tsp_Barra_Opcoes)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmExportarContabilidade"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportação para Contabilidade"
        Me.Tsp_Barra_Opcoes.ResumeLayout(False)
        Me.Tsp_Barra_Opcoes.PerformLayout()
        Me.Gbx_Dados.ResumeLayout(False)
        Me.Gbx_Dados.PerformLayout()
        Me.Gbx_Info.ResumeLayout(False)
        Me.Gbx_Info.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tsp_Barra_Opcoes As System.Windows.Forms.ToolStrip
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Exportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Fechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Gbx_Dados As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Cod_Lote As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Cod_Lote As System.Windows.Forms.Label
    Friend WithEvents Txt_Dt_Fim As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Txt_Dt_Inicio As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl_Periodo_Fim As System.Windows.Forms.Label
    Friend WithEvents Lbl_Periodo_De As System.Windows.Forms.Label
    Friend WithEvents Gbx_Info As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Info As System.Windows.Forms.Label
    Friend WithEvents Lbl_Progress_Bars As System.Windows.Forms.Label
    Friend WithEvents Lbl_Perc As System.Windows.Forms.Label
    Friend WithEvents Lbl_Status As System.Windows.Forms.Label
    Friend WithEvents Pgb_Progresso As System.Windows.Forms.ProgressBar
    Friend WithEvents Lbl_Debitos As System.Windows.Forms.Label
    Friend WithEvents Lbl_Creditos As System.Windows.Forms.Label
    Friend WithEvents Lbl_Valor_Debitos As System.Windows.Forms.Label
    Friend WithEvents Lbl_Valor_Creditos As System.Windows.Forms.Label
End Class
