''' <summary>
''' Tela aberta pelo menu "Custos do IMOB". O primeiro commit não traz o seu código.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmImportarCustosIMOB
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ClientSize = New System.Drawing.Size(514, 152)
        Me.Name = "frmImportarCustosIMOB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custos do IMOB"
    End Sub

End Class
