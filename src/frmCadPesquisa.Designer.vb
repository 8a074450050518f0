<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadPesquisa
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
        Me.tlpPrincipal = New System.Windows.Forms.TableLayoutPanel
        Me.tlpDetalhe = New System.Windows.Forms.TableLayoutPanel
        Me.btPesquisar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.lvResultado = New System.Windows.Forms.ListView
        Me.tableLayout1 = New System.Windows.Forms.TableLayoutPanel
        Me.tableLayout2 = New System.Windows.Forms.TableLayoutPanel
        Me.tlpPrincipal.SuspendLayout()
        Me.tlpDetalhe.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.tableLayout1.SuspendLayout()
        Me.tableLayout2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpPrincipal
        '
        Me.tlpPrincipal.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.tlpPrincipal.ColumnCount = 1
        Me.tlpPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPrincipal.Controls.Add(Me.tlpDetalhe, 0, 0)
        Me.tlpPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tlpPrincipal.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpPrincipal.Name = "tlpPrincipal"
        Me.tlpPrincipal.RowCount = 1
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 451.0!))
        Me.tlpPrincipal.Size = New System.Drawing.Size(250, 451)
        Me.tlpPrincipal.TabIndex = 0
        '
        'tlpDetalhe
        '
        Me.tlpDetalhe.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tlpDetalhe.ColumnCount = 1
        Me.tlpDetalhe.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDetalhe.Controls.Add(Me.btPesquisar, 0, 15)
        Me.tlpDetalhe.Controls.Add(Me.Label2, 0, 0)
        Me.tlpDetalhe.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpDetalhe.Location = New System.Drawing.Point(10, 10)
        Me.tlpDetalhe.Margin = New System.Windows.Forms.Padding(10)
        Me.tlpDetalhe.Name = "tlpDetalhe"
        Me.tlpDetalhe.RowCount = 16
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpDetalhe.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpDetalhe.Size = New System.Drawing.Size(230, 415)
        Me.tlpDetalhe.TabIndex = 0
        '
        'btPesquisar
        '
        Me.btPesquisar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btPesquisar.Location = New System.Drawing.Point(140, 380)
        Me.btPesquisar.Margin = New System.Windows.Forms.Padding(15, 15, 15, 10)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(75, 25)
        Me.btPesquisar.TabIndex = 1
        Me.btPesquisar.Text = "Pesquisar"
        Me.btPesquisar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 15)
        Me.Label2.Margin = New System.Windows.Forms.Padding(15, 15, 15, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Pesquisar por um dos critérios abaixo ou todos eles..."
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 451)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip.TabIndex = 5
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(68, 17)
        Me.StatusLabel.Text = "0 objetos(s)"
        '
        'lvResultado
        '
        Me.lvResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvResultado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvResultado.FullRowSelect = True
        Me.lvResultado.Location = New System.Drawing.Point(250, 0)
        Me.lvResultado.Margin = New System.Windows.Forms.Padding(0)
        Me.lvResultado.Name = "lvResultado"
        Me.lvResultado.Size = New System.Drawing.Size(542, 451)
        Me.lvResultado.TabIndex = 1
        Me.lvResultado.UseCompatibleStateImageBehavior = False
        Me.lvResultado.View = System.Windows.Forms.View.Details
        '
        'tableLayout1
        '
        Me.tableLayout1.ColumnCount = 1
        Me.tableLayout1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayout1.Controls.Add(Me.StatusStrip, 0, 2)
        Me.tableLayout1.Controls.Add(Me.tableLayout2, 0, 0)
        Me.tableLayout1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayout1.Location = New System.Drawing.Point(0, 0)
        Me.tableLayout1.Name = "tableLayout1"
        Me.tableLayout1.RowCount = 3
        Me.tableLayout1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayout1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tableLayout1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tableLayout1.Size = New System.Drawing.Size(792, 473)
        Me.tableLayout1.TabIndex = 2
        '
        'tableLayout2
        '
        Me.tableLayout2.ColumnCount = 2
        Me.tableLayout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.tableLayout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayout2.Controls.Add(Me.lvResultado, 0, 0)
        Me.tableLayout2.Controls.Add(Me.tlpPrincipal, 0, 0)
        Me.tableLayout2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayout2.Location = New System.Drawing.Point(0, 0)
        Me.tableLayout2.Margin = New System.Windows.Forms.Padding(0)
        Me.tableLayout2.Name = "tableLayout2"
        Me.tableLayout2.RowCount = 1
        Me.tableLayout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 488.0!))
        Me.tableLayout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 488.0!))
        Me.tableLayout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 488.0!))
        Me.tableLayout2.Size = New System.Drawing.Size(792, 451)
        Me.tableLayout2.TabIndex = 0
        '
        'frmCadPesquisa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 473)
        Me.Controls.Add(Me.tableLayout1)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "frmCadPesquisa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resultados da pesquisa"
        Me.tlpPrincipal.ResumeLayout(False)
        Me.tlpDetalhe.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.tableLayout1.ResumeLayout(False)
        Me.tableLayout1.PerformLayout()
        Me.tableLayout2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpPrincipal As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpDetalhe As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btPesquisar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvResultado As System.Windows.Forms.ListView
    Friend WithEvents tableLayout1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tableLayout2 As System.Windows.Forms.TableLayoutPanel
End Class
