<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaterial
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
        Me.gbxOrdem = New System.Windows.Forms.GroupBox
        Me.lblOrdem = New System.Windows.Forms.Label
        Me.txtCod_ordem = New System.Windows.Forms.TextBox
        Me.lblSubOrdem = New System.Windows.Forms.Label
        Me.txtSub_ordem = New System.Windows.Forms.TextBox
        Me.btPesOrdem = New System.Windows.Forms.Button
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.txtTitulo = New System.Windows.Forms.TextBox
        Me.gbxMaterial = New System.Windows.Forms.GroupBox
        Me.lvMaterial = New System.Windows.Forms.ListView
        Me.colMaterial = New System.Windows.Forms.ColumnHeader
        Me.colUnidade = New System.Windows.Forms.ColumnHeader
        Me.colQtdade = New System.Windows.Forms.ColumnHeader
        Me.colPreco = New System.Windows.Forms.ColumnHeader
        Me.colTotal = New System.Windows.Forms.ColumnHeader
        Me.colSituacao = New System.Windows.Forms.ColumnHeader
        Me.gbxSaldo = New System.Windows.Forms.GroupBox
        Me.lvSaldo = New System.Windows.Forms.ListView
        Me.colSaldoMaterial = New System.Windows.Forms.ColumnHeader
        Me.colSaldoUnidade = New System.Windows.Forms.ColumnHeader
        Me.colSaldo = New System.Windows.Forms.ColumnHeader
        Me.btDevolver = New System.Windows.Forms.Button
        Me.btFechar = New System.Windows.Forms.Button
        Me.gbxOrdem.SuspendLayout()
        Me.gbxMaterial.SuspendLayout()
        Me.gbxSaldo.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxOrdem
        '
        Me.gbxOrdem.Controls.Add(Me.lblOrdem)
        Me.gbxOrdem.Controls.Add(Me.txtCod_ordem)
        Me.gbxOrdem.Controls.Add(Me.lblSubOrdem)
        Me.gbxOrdem.Controls.Add(Me.txtSub_ordem)
        Me.gbxOrdem.Controls.Add(Me.btPesOrdem)
        Me.gbxOrdem.Controls.Add(Me.lblTitulo)
        Me.gbxOrdem.Controls.Add(Me.txtTitulo)
        Me.gbxOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxOrdem.Location = New System.Drawing.Point(12, 12)
        Me.gbxOrdem.Name = "gbxOrdem"
        Me.gbxOrdem.Size = New System.Drawing.Size(660, 80)
        Me.gbxOrdem.TabIndex = 0
        Me.gbxOrdem.TabStop = False
        Me.gbxOrdem.Text = "Ordem"
        '
        'lblOrdem
        '
        Me.lblOrdem.AutoSize = True
        Me.lblOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdem.Location = New System.Drawing.Point(6, 25)
        Me.lblOrdem.Name = "lblOrdem"
        Me.lblOrdem.Size = New System.Drawing.Size(41, 13)
        Me.lblOrdem.TabIndex = 0
        Me.lblOrdem.Text = "Ordem:"
        '
        'txtCod_ordem
        '
        Me.txtCod_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_ordem.Location = New System.Drawing.Point(70, 22)
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.Size = New System.Drawing.Size(90, 20)
        Me.txtCod_ordem.TabIndex = 1
        Me.txtCod_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSubOrdem
        '
        Me.lblSubOrdem.AutoSize = True
        Me.lblSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubOrdem.Location = New System.Drawing.Point(170, 25)
        Me.lblSubOrdem.Name = "lblSubOrdem"
        Me.lblSubOrdem.Size = New System.Drawing.Size(61, 13)
        Me.lblSubOrdem.TabIndex = 2
        Me.lblSubOrdem.Text = "Sub Ordem:"
        '
        'txtSub_ordem
        '
        Me.txtSub_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub_ordem.Location = New System.Drawing.Point(237, 22)
        Me.txtSub_ordem.Name = "txtSub_ordem"
        Me.txtSub_ordem.Size = New System.Drawing.Size(50, 20)
        Me.txtSub_ordem.TabIndex = 3
        Me.txtSub_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btPesOrdem
        '
        Me.btPesOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesOrdem.Location = New System.Drawing.Point(293, 20)
        Me.btPesOrdem.Name = "btPesOrdem"
        Me.btPesOrdem.Size = New System.Drawing.Size(30, 23)
        Me.btPesOrdem.TabIndex = 4
        Me.btPesOrdem.Text = "..."
        Me.btPesOrdem.UseVisualStyleBackColor = True
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(6, 51)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(38, 13)
        Me.lblTitulo.TabIndex = 5
        Me.lblTitulo.Text = "Título:"
        '
        'txtTitulo
        '
        Me.txtTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.txtTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitulo.Location = New System.Drawing.Point(70, 48)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.ReadOnly = True
        Me.txtTitulo.Size = New System.Drawing.Size(580, 20)
        Me.txtTitulo.TabIndex = 6
        Me.txtTitulo.TabStop = False
        '
        'gbxMaterial
        '
        Me.gbxMaterial.Controls.Add(Me.lvMaterial)
        Me.gbxMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxMaterial.Location = New System.Drawing.Point(12, 98)
        Me.gbxMaterial.Name = "gbxMaterial"
        Me.gbxMaterial.Size = New System.Drawing.Size(420, 280)
        Me.gbxMaterial.TabIndex = 1
        Me.gbxMaterial.TabStop = False
        Me.gbxMaterial.Text = "Materiais aplicados / retirados"
        '
        'lvMaterial
        '
        Me.lvMaterial.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMaterial, Me.colUnidade, Me.colQtdade, Me.colPreco, Me.colTotal, Me.colSituacao})
        Me.lvMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMaterial.FullRowSelect = True
        Me.lvMaterial.GridLines = True
        Me.lvMaterial.HideSelection = False
        Me.lvMaterial.Location = New System.Drawing.Point(6, 19)
        Me.lvMaterial.MultiSelect = False
        Me.lvMaterial.Name = "lvMaterial"
        Me.lvMaterial.Size = New System.Drawing.Size(408, 255)
        Me.lvMaterial.TabIndex = 0
        Me.lvMaterial.UseCompatibleStateImageBehavior = False
        Me.lvMaterial.View = System.Windows.Forms.View.Details
        '
        'colMaterial
        '
        Me.colMaterial.Text = "Material"
        Me.colMaterial.Width = 55
        '
        'colUnidade
        '
        Me.colUnidade.Text = "Unid"
        Me.colUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colUnidade.Width = 40
        '
        'colQtdade
        '
        Me.colQtdade.Text = "Qtdade"
        Me.colQtdade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colQtdade.Width = 65
        '
        'colPreco
        '
        Me.colPreco.Text = "Preço"
        Me.colPreco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colPreco.Width = 75
        '
        'colTotal
        '
        Me.colTotal.Text = "Total"
        Me.colTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colTotal.Width = 85
        '
        'colSituacao
        '
        Me.colSituacao.Text = "Situação"
        Me.colSituacao.Width = 70
        '
        'gbxSaldo
        '
        Me.gbxSaldo.Controls.Add(Me.lvSaldo)
        Me.gbxSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxSaldo.Location = New System.Drawing.Point(438, 98)
        Me.gbxSaldo.Name = "gbxSaldo"
        Me.gbxSaldo.Size = New System.Drawing.Size(234, 280)
        Me.gbxSaldo.TabIndex = 2
        Me.gbxSaldo.TabStop = False
        Me.gbxSaldo.Text = "Saldo por material"
        '
        'lvSaldo
        '
        Me.lvSaldo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSaldoMaterial, Me.colSaldoUnidade, Me.colSaldo})
        Me.lvSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSaldo.FullRowSelect = True
        Me.lvSaldo.GridLines = True
        Me.lvSaldo.Location = New System.Drawing.Point(6, 19)
        Me.lvSaldo.MultiSelect = False
        Me.lvSaldo.Name = "lvSaldo"
        Me.lvSaldo.Size = New System.Drawing.Size(222, 255)
        Me.lvSaldo.TabIndex = 0
        Me.lvSaldo.UseCompatibleStateImageBehavior = False
        Me.lvSaldo.View = System.Windows.Forms.View.Details
        '
        'colSaldoMaterial
        '
        Me.colSaldoMaterial.Text = "Material"
        Me.colSaldoMaterial.Width = 60
        '
        'colSaldoUnidade
        '
        Me.colSaldoUnidade.Text = "Unid"
        Me.colSaldoUnidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colSaldoUnidade.Width = 50
        '
        'colSaldo
        '
        Me.colSaldo.Text = "Saldo"
        Me.colSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSaldo.Width = 90
        '
        'btDevolver
        '
        Me.btDevolver.Location = New System.Drawing.Point(506, 384)
        Me.btDevolver.Name = "btDevolver"
        Me.btDevolver.Size = New System.Drawing.Size(85, 23)
        Me.btDevolver.TabIndex = 3
        Me.btDevolver.Text = "&Devolver..."
        Me.btDevolver.UseVisualStyleBackColor = True
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(597, 384)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.TabIndex = 4
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.UseVisualStyleBackColor = True
        '
        'frmMaterial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 419)
        Me.Controls.Add(Me.gbxOrdem)
        Me.Controls.Add(Me.gbxMaterial)
        Me.Controls.Add(Me.gbxSaldo)
        Me.Controls.Add(Me.btDevolver)
        Me.Controls.Add(Me.btFechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMaterial"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Materiais Aplicados/Retirados"
        Me.gbxOrdem.ResumeLayout(False)
        Me.gbxOrdem.PerformLayout()
        Me.gbxMaterial.ResumeLayout(False)
        Me.gbxSaldo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxOrdem As System.Windows.Forms.GroupBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblSubOrdem As System.Windows.Forms.Label
    Friend WithEvents txtSub_ordem As System.Windows.Forms.TextBox
    Friend WithEvents btPesOrdem As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents gbxMaterial As System.Windows.Forms.GroupBox
    Friend WithEvents lvMaterial As System.Windows.Forms.ListView
    Friend WithEvents colMaterial As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUnidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents colQtdade As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPreco As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSituacao As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbxSaldo As System.Windows.Forms.GroupBox
    Friend WithEvents lvSaldo As System.Windows.Forms.ListView
    Friend WithEvents colSaldoMaterial As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSaldoUnidade As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSaldo As System.Windows.Forms.ColumnHeader
    Friend WithEvents btDevolver As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class
