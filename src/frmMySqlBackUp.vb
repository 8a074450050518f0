''' <summary>
''' Tela aberta pelo menu "Criar Back-Up". O primeiro commit não traz o seu código.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmMySqlBackUp
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ClientSize = New System.Drawing.Size(514, 152)
        Me.Name = "frmMySqlBackUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Criar Back-Up"
    End Sub

End Class
