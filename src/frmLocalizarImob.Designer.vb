<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocalizarImob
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
        Me.lblFiltro = New System.Windows.Forms.Label
        Me.txtFiltro = New System.Windows.Forms.TextBox
        Me.btPesquisar = New System.Windows.Forms.Button
        Me.lvImob = New System.Windows.Forms.ListView
        Me.colId = New System.Windows.Forms.ColumnHeader
        Me.colSequencia = New System.Windows.Forms.ColumnHeader
        Me.colNumPatrimonial = New System.Windows.Forms.ColumnHeader
        Me.colRegistro = New System.Windows.Forms.ColumnHeader
        Me.btSelecionar = New System.Windows.Forms.Button
        Me.btFechar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblFiltro
        '
        Me.lblFiltro.AutoSize = True
        Me.lblFiltro.Location = New System.Drawing.Point(12, 15)
        Me.lblFiltro.Name = "lblFiltro"
        Me.lblFiltro.Size = New System.Drawing.Size(128, 13)
        Me.lblFiltro.TabIndex = 0
        Me.lblFiltro.Text = "Nº patrimonial / registro:"
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(146, 12)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(225, 20)
        Me.txtFiltro.TabIndex = 1
        '
        'btPesquisar
        '
        Me.btPesquisar.Location = New System.Drawing.Point(377, 10)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(75, 23)
        Me.btPesquisar.TabIndex = 2
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.UseVisualStyleBackColor = True
        '
        'lvImob
        '
        Me.lvImob.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colId, Me.colSequencia, Me.colNumPatrimonial, Me.colRegistro})
        Me.lvImob.FullRowSelect = True
        Me.lvImob.GridLines = True
        Me.lvImob.HideSelection = False
        Me.lvImob.Location = New System.Drawing.Point(12, 39)
        Me.lvImob.MultiSelect = False
        Me.lvImob.Name = "lvImob"
        Me.lvImob.Size = New System.Drawing.Size(440, 250)
        Me.lvImob.TabIndex = 3
        Me.lvImob.UseCompatibleStateImageBehavior = False
        Me.lvImob.View = System.Windows.Forms.View.Details
        '
        'colId
        '
        Me.colId.Text = "Id"
        '
        'colSequencia
        '
        Me.colSequencia.Text = "Sequência"
        Me.colSequencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colSequencia.Width = 70
        '
        'colNumPatrimonial
        '
        Me.colNumPatrimonial.Text = "Nº Patrimonial"
        Me.colNumPatrimonial.Width = 140
        '
        'colRegistro
        '
        Me.colRegistro.Text = "Registro"
        Me.colRegistro.Width = 140
        '
        'btSelecionar
        '
        Me.btSelecionar.Location = New System.Drawing.Point(296, 295)
        Me.btSelecionar.Name = "btSelecionar"
        Me.btSelecionar.Size = New System.Drawing.Size(75, 23)
        Me.btSelecionar.TabIndex = 4
        Me.btSelecionar.Text = "&Selecionar"
        Me.btSelecionar.UseVisualStyleBackColor = True
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(377, 295)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.TabIndex = 5
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.UseVisualStyleBackColor = True
        '
        'frmLocalizarImob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 330)
        Me.Controls.Add(Me.lblFiltro)
        Me.Controls.Add(Me.txtFiltro)
        Me.Controls.Add(Me.btPesquisar)
        Me.Controls.Add(Me.lvImob)
        Me.Controls.Add(Me.btSelecionar)
        Me.Controls.Add(Me.btFechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLocalizarImob"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Localizar bem no IMOB"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFiltro As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents btPesquisar As System.Windows.Forms.Button
    Friend WithEvents lvImob As System.Windows.Forms.ListView
    Friend WithEvents colId As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSequencia As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumPatrimonial As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRegistro As System.Windows.Forms.ColumnHeader
    Friend WithEvents btSelecionar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class
