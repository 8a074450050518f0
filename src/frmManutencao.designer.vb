<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManutencao
    Inherits System.Windows.Forms.Form

    'Formulário substituiu o Dispose para limpar a lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManutencao))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btProcCaminhoDat = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCaminhoDat = New System.Windows.Forms.TextBox
        Me.btGerarUpdateDat = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btProcCaminhoVbproj = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCaminhoVbproj = New System.Windows.Forms.TextBox
        Me.FolderBD = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btProcCaminhoDat)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtCaminhoDat)
        Me.GroupBox1.Controls.Add(Me.btGerarUpdateDat)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.btProcCaminhoVbproj)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCaminhoVbproj)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(657, 105)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gerador do arquivo `update.dat`"
        '
        'btProcCaminhoDat
        '
        Me.btProcCaminhoDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcCaminhoDat.Image = CType(resources.GetObject("btProcCaminhoDat.Image"), System.Drawing.Image)
        Me.btProcCaminhoDat.Location = New System.Drawing.Point(546, 42)
        Me.btProcCaminhoDat.Name = "btProcCaminhoDat"
        Me.btProcCaminhoDat.Size = New System.Drawing.Size(24, 24)
        Me.btProcCaminhoDat.TabIndex = 7
        Me.btProcCaminhoDat.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Caminho do arquivo `update.dat`:"
        '
        'txtCaminhoDat
        '
        Me.txtCaminhoDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaminhoDat.Location = New System.Drawing.Point(179, 45)
        Me.txtCaminhoDat.Name = "txtCaminhoDat"
        Me.txtCaminhoDat.Size = New System.Drawing.Size(361, 20)
        Me.txtCaminhoDat.TabIndex = 5
        Me.txtCaminhoDat.Text = "C:\Sistemas\AlmoxWin .NET\"
        '
        'btGerarUpdateDat
        '
        Me.btGerarUpdateDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGerarUpdateDat.Location = New System.Drawing.Point(576, 41)
        Me.btGerarUpdateDat.Name = "btGerarUpdateDat"
        Me.btGerarUpdateDat.Size = New System.Drawing.Size(75, 24)
        Me.btGerarUpdateDat.TabIndex = 8
        Me.btGerarUpdateDat.Text = "Gerar"
        Me.btGerarUpdateDat.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 72)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(645, 23)
        Me.ProgressBar1.TabIndex = 3
        '
        'btProcCaminhoVbproj
        '
        Me.btProcCaminhoVbproj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcCaminhoVbproj.Image = CType(resources.GetObject("btProcCaminhoVbproj.Image"), System.Drawing.Image)
        Me.btProcCaminhoVbproj.Location = New System.Drawing.Point(546, 16)
        Me.btProcCaminhoVbproj.Name = "btProcCaminhoVbproj"
        Me.btProcCaminhoVbproj.Size = New System.Drawing.Size(24, 24)
        Me.btProcCaminhoVbproj.TabIndex = 2
        Me.btProcCaminhoVbproj.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Caminho `AlmoxWin .NET.vbproj`:"
        '
        'txtCaminhoVbproj
        '
        Me.txtCaminhoVbproj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaminhoVbproj.Location = New System.Drawing.Point(179, 19)
        Me.txtCaminhoVbproj.Name = "txtCaminhoVbproj"
        Me.txtCaminhoVbproj.Size = New System.Drawing.Size(361, 20)
        Me.txtCaminhoVbproj.TabIndex = 0
        Me.txtCaminhoVbproj.Text = "C:\Sistemas\AlmoxWin .NET\"
        '
        'frmManutencao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 124)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManutencao"
        Me.ShowInTaskbar = False
        Me.Text = "Manutenções"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btGerarUpdateDat As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btProcCaminhoVbproj As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCaminhoVbproj As System.Windows.Forms.TextBox
    Friend WithEvents FolderBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btProcCaminhoDat As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCaminhoDat As System.Windows.Forms.TextBox
End Class
