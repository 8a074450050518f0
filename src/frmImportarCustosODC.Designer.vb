<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarCustosODC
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
        Me.txtSubOrdem = New System.Windows.Forms.TextBox
        Me.lblPeriodo = New System.Windows.Forms.Label
        Me.txtDt_inicio = New System.Windows.Forms.TextBox
        Me.lblA = New System.Windows.Forms.Label
        Me.txtDt_fim = New System.Windows.Forms.TextBox
        Me.btVisualizar = New System.Windows.Forms.Button
        Me.lvCustos = New System.Windows.Forms.ListView
        Me.colId = New System.Windows.Forms.ColumnHeader
        Me.colData = New System.Windows.Forms.ColumnHeader
        Me.colTipoCusto = New System.Windows.Forms.ColumnHeader
        Me.colDocumento = New System.Windows.Forms.ColumnHeader
        Me.colComplemento = New System.Windows.Forms.ColumnHeader
        Me.colValor = New System.Windows.Forms.ColumnHeader
        Me.lblTotal = New System.Windows.Forms.Label
        Me.btImportar = New System.Windows.Forms.Button
        Me.btFechar = New System.Windows.Forms.Button
        Me.gbxOrdem.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxOrdem
        '
        Me.gbxOrdem.Controls.Add(Me.lblOrdem)
        Me.gbxOrdem.Controls.Add(Me.txtCod_ordem)
        Me.gbxOrdem.Controls.Add(Me.lblSubOrdem)
        Me.gbxOrdem.Controls.Add(Me.txtSubOrdem)
        Me.gbxOrdem.Controls.Add(Me.lblPeriodo)
        Me.gbxOrdem.Controls.Add(Me.txtDt_inicio)
        Me.gbxOrdem.Controls.Add(Me.lblA)
        Me.gbxOrdem.Controls.Add(Me.txtDt_fim)
        Me.gbxOrdem.Controls.Add(Me.btVisualizar)
        Me.gbxOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxOrdem.Location = New System.Drawing.Point(12, 12)
        Me.gbxOrdem.Name = "gbxOrdem"
        Me.gbxOrdem.Size = New System.Drawing.Size(640, 55)
        Me.gbxOrdem.TabIndex = 0
        Me.gbxOrdem.TabStop = False
        Me.gbxOrdem.Text = "Custos da ODC"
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
        Me.txtCod_ordem.Location = New System.Drawing.Point(53, 22)
        Me.txtCod_ordem.Name = "txtCod_ordem"
        Me.txtCod_ordem.Size = New System.Drawing.Size(90, 20)
        Me.txtCod_ordem.TabIndex = 1
        Me.txtCod_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSubOrdem
        '
        Me.lblSubOrdem.AutoSize = True
        Me.lblSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubOrdem.Location = New System.Drawing.Point(153, 25)
        Me.lblSubOrdem.Name = "lblSubOrdem"
        Me.lblSubOrdem.Size = New System.Drawing.Size(61, 13)
        Me.lblSubOrdem.TabIndex = 2
        Me.lblSubOrdem.Text = "Sub Ordem:"
        '
        'txtSubOrdem
        '
        Me.txtSubOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubOrdem.Location = New System.Drawing.Point(220, 22)
        Me.txtSubOrdem.Name = "txtSubOrdem"
        Me.txtSubOrdem.Size = New System.Drawing.Size(50, 20)
        Me.txtSubOrdem.TabIndex = 3
        Me.txtSubOrdem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPeriodo
        '
        Me.lblPeriodo.AutoSize = True
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.Location = New System.Drawing.Point(280, 25)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(48, 13)
        Me.lblPeriodo.TabIndex = 4
        Me.lblPeriodo.Text = "Período:"
        '
        'txtDt_inicio
        '
        Me.txtDt_inicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDt_inicio.Location = New System.Drawing.Point(334, 22)
        Me.txtDt_inicio.MaxLength = 10
        Me.txtDt_inicio.Name = "txtDt_inicio"
        Me.txtDt_inicio.Size = New System.Drawing.Size(75, 20)
        Me.txtDt_inicio.TabIndex = 5
        Me.txtDt_inicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblA
        '
        Me.lblA.AutoSize = True
        Me.lblA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA.Location = New System.Drawing.Point(415, 25)
        Me.lblA.Name = "lblA"
        Me.lblA.Size = New System.Drawing.Size(13, 13)
        Me.lblA.TabIndex = 6
        Me.lblA.Text = "a"
        '
        'txtDt_fim
        '
        Me.txtDt_fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDt_fim.Location = New System.Drawing.Point(434, 22)
        Me.txtDt_fim.MaxLength = 10
        Me.txtDt_fim.Name = "txtDt_fim"
        Me.txtDt_fim.Size = New System.Drawing.Size(75, 20)
        Me.txtDt_fim.TabIndex = 7
        Me.txtDt_fim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btVisualizar
        '
        Me.btVisualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btVisualizar.Location = New System.Drawing.Point(544, 20)
        Me.btVisualizar.Name = "btVisualizar"
        Me.btVisualizar.Size = New System.Drawing.Size(90, 23)
        Me.btVisualizar.TabIndex = 8
        Me.btVisualizar.Text = "&Visualizar"
        Me.btVisualizar.UseVisualStyleBackColor = True
        '
        'lvCustos
        '
        Me.lvCustos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colId, Me.colData, Me.colTipoCusto, Me.colDocumento, Me.colComplemento, Me.colValor})
        Me.lvCustos.FullRowSelect = True
        Me.lvCustos.GridLines = True
        Me.lvCustos.Location = New System.Drawing.Point(12, 73)
        Me.lvCustos.MultiSelect = False
        Me.lvCustos.Name = "lvCustos"
        Me.lvCustos.Size = New System.Drawing.Size(640, 260)
        Me.lvCustos.TabIndex = 1
        Me.lvCustos.UseCompatibleStateImageBehavior = False
        Me.lvCustos.View = System.Windows.Forms.View.Details
        '
        'colId
        '
        Me.colId.Text = "Id"
        Me.colId.Width = 50
        '
        'colData
        '
        Me.colData.Text = "Data"
        Me.colData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colData.Width = 75
        '
        'colTipoCusto
        '
        Me.colTipoCusto.Text = "Tipo Custo"
        Me.colTipoCusto.Width = 170
        '
        'colDocumento
        '
        Me.colDocumento.Text = "Documento"
        Me.colDocumento.Width = 80
        '
        'colComplemento
        '
        Me.colComplemento.Text = "Complemento"
        Me.colComplemento.Width = 150
        '
        'colValor
        '
        Me.colValor.Text = "Valor"
        Me.colValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colValor.Width = 90
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 344)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(0, 13)
        Me.lblTotal.TabIndex = 2
        '
        'btImportar
        '
        Me.btImportar.Enabled = False
        Me.btImportar.Location = New System.Drawing.Point(496, 339)
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(75, 23)
        Me.btImportar.TabIndex = 3
        Me.btImportar.Text = "&Importar"
        Me.btImportar.UseVisualStyleBackColor = True
        '
        'btFechar
        '
        Me.btFechar.Location = New System.Drawing.Point(577, 339)
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(75, 23)
        Me.btFechar.TabIndex = 4
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.UseVisualStyleBackColor = True
        '
        'frmImportarCustosODC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 374)
        Me.Controls.Add(Me.gbxOrdem)
        Me.Controls.Add(Me.lvCustos)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btImportar)
        Me.Controls.Add(Me.btFechar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmImportarCustosODC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Custos da ODC"
        Me.gbxOrdem.ResumeLayout(False)
        Me.gbxOrdem.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxOrdem As System.Windows.Forms.GroupBox
    Friend WithEvents lblOrdem As System.Windows.Forms.Label
    Friend WithEvents txtCod_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblSubOrdem As System.Windows.Forms.Label
    Friend WithEvents txtSubOrdem As System.Windows.Forms.TextBox
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents txtDt_inicio As System.Windows.Forms.TextBox
    Friend WithEvents lblA As System.Windows.Forms.Label
    Friend WithEvents txtDt_fim As System.Windows.Forms.TextBox
    Friend WithEvents btVisualizar As System.Windows.Forms.Button
    Friend WithEvents lvCustos As System.Windows.Forms.ListView
    Friend WithEvents colId As System.Windows.Forms.ColumnHeader
    Friend WithEvents colData As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTipoCusto As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDocumento As System.Windows.Forms.ColumnHeader
    Friend WithEvents colComplemento As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btImportar As System.Windows.Forms.Button
    Friend WithEvents btFechar As System.Windows.Forms.Button
End Class
