''' <summary>
''' Tela aberta pelo menu "Razão de Custos por Obra". O primeiro commit não traz o seu código.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmRelCustoProporcionalMaterialODI
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.ClientSize = New System.Drawing.Size(514, 152)
        Me.Name = "frmRelCustoProporcionalMaterialODI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Razão de Custos por Obra"
    End Sub

End Class
