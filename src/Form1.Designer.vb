<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ProgressBarEx1 = New vida.ProgressBarEx()
        Me.ProgressBarEx2 = New vida.ProgressBarEx()
        CType(Me.ProgressBarEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarEx2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ProgressBarEx1
        '
        Me.ProgressBarEx1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ProgressBarEx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx1.Location = New System.Drawing.Point(12, 70)
        Me.ProgressBarEx1.Name = "ProgressBarEx1"
        Me.ProgressBarEx1.Size = New System.Drawing.Size(871, 23)
        Me.ProgressBarEx1.TabIndex = 1
        Me.ProgressBarEx1.TabStop = False
        '
        'ProgressBarEx2
        '
        Me.ProgressBarEx2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ProgressBarEx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgressBarEx2.Location = New System.Drawing.Point(12, 41)
        Me.ProgressBarEx2.Name = "ProgressBarEx2"
        Me.ProgressBarEx2.Size = New System.Drawing.Size(871, 23)
        Me.ProgressBarEx2.TabIndex = 2
        Me.ProgressBarEx2.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(895, 105)
        Me.Controls.Add(Me.ProgressBarEx2)
        Me.Controls.Add(Me.ProgressBarEx1)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.ProgressBarEx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarEx2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBarEx1 As ProgressBarEx
    Friend WithEvents ProgressBarEx2 As ProgressBarEx

End Class
