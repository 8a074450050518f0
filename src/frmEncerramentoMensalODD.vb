''' <summary>
''' Tela aberta pelo menu "Encerramento Mensal - ODD". O primeiro commit não traz o seu código.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmEncerramentoMensalODD
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ClientSize = New System.Drawing.Size(514, 152)
        Me.Name = "frmEncerramentoMensalODD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encerramento Mensal - ODD"
    End Sub

End Class
