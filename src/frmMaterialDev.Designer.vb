<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaterialDev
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
        Me.ctCancelar = New System.Windows.Forms.Button
        Me.btOk = New System.Windows.Forms.Button
        Me.txtParametro = New System.Windows.Forms.TextBox
        Me.labelTituloParametro = New System.Windows.Forms.Label
        Me.labelTituloValor = New System.Windows.Forms.Label
        Me.txtQuantidade = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCodMaterial = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctCancelar
        '
        Me.ctCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ctCancelar.Location = New System.Drawing.Point(296, 100)
        Me.ctCancelar.Name = "ctCancelar"
        Me.ctCancelar.Size = New System.Drawing.Size(75, 23)
        Me.ctCancelar.TabIndex = 2
        Me.ctCancelar.Text = "Cancelar"
        Me.ctCancelar.UseVisualStyleBackColor = True
        '
        'btOk
        '
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btOk.Location = New System.Drawing.Point(215, 100)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(75, 23)
        Me.btOk.TabIndex = 1
        Me.btOk.Text = "OK"
        Me.btOk.UseVisualStyleBackColor = True
        '
        'txtParametro
        '
        Me.txtParametro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParametro.Location = New System.Drawing.Point(121, 26)
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.ReadOnly = True
        Me.txtParametro.Size = New System.Drawing.Size(228, 20)
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.TabStop = False
        '
        'labelTituloParametro
        '
        Me.labelTituloParametro.AutoSize = True
        Me.labelTituloParametro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTituloParametro.Location = New System.Drawing.Point(6, 29)
        Me.labelTituloParametro.Name = "labelTituloParametro"
        Me.labelTituloParametro.Size = New System.Drawing.Size(47, 13)
        Me.labelTituloParametro.TabIndex = 0
        Me.labelTituloParametro.Text = "Material:"
        '
        'labelTituloValor
        '
        Me.labelTituloValor.AutoSize = True
        Me.labelTituloValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTituloValor.Location = New System.Drawing.Point(6, 55)
        Me.labelTituloValor.Name = "labelTituloValor"
        Me.labelTituloValor.Size = New System.Drawing.Size(45, 13)
        Me.labelTituloValor.TabIndex = 2
        Me.labelTituloValor.Text = "Qtdade:"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantidade.Location = New System.Drawing.Point(59, 52)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(80, 20)
        Me.txtQuantidade.TabIndex = 3
        Me.txtQuantidade.Text = "0,00"
        Me.txtQuantidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCodMaterial)
        Me.GroupBox1.Controls.Add(Me.txtQuantidade)
        Me.GroupBox1.Controls.Add(Me.labelTituloValor)
        Me.GroupBox1.Controls.Add(Me.labelTituloParametro)
        Me.GroupBox1.Controls.Add(Me.txtParametro)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(359, 82)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Material"
        '
        'txtCodMaterial
        '
        Me.txtCodMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodMaterial.Location = New System.Drawing.Point(59, 26)
        Me.txtCodMaterial.Name = "txtCodMaterial"
        Me.txtCodMaterial.ReadOnly = True
        Me.txtCodMaterial.Size = New System.Drawing.Size(56, 20)
        Me.txtCodMaterial.TabIndex = 4
        Me.txtCodMaterial.TabStop = False
        Me.txtCodMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmMaterialDev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 129)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ctCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMaterialDev"
        Me.ShowInTaskbar = False
        Me.Text = "Lançar devolução do material"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctCancelar As System.Windows.Forms.Button
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents txtParametro As System.Windows.Forms.TextBox
    Friend WithEvents labelTituloParametro As System.Windows.Forms.Label
    Friend WithEvents labelTituloValor As System.Windows.Forms.Label
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCodMaterial As System.Windows.Forms.TextBox
End Class
