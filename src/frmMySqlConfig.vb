''' <summary>
''' Tela aberta pelo menu "Parâmetros de Conexão". O primeiro commit não traz o seu código.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmMySqlConfig
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ClientSize = New System.Drawing.Size(514, 152)
        Me.Name = "frmMySqlConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parâmetros de Conexão"
    End Sub

End Class
