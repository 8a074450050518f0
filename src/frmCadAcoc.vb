''' <summary>
''' Tela aberta pelo menu "ACOC - Aviso de Conclusão". O primeiro commit não traz o seu código.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCadAcoc
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ClientSize = New System.Drawing.Size(514, 152)
        Me.Name = "frmCadAcoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ACOC - Aviso de Conclusão"
    End Sub

End Class
