' Stand-in for TeamViewer, the remote-support program the system starts from
' Ferramentas > Manutenções SELTEZA > Solicitar Suporte (teamviewer/TeamViewer.exe).
' It only shows a window saying so, with this computer's name and user for the support call.

Namespace TeamViewer

    Public Class frmSuporte
        Inherits Form

        Public Shared Sub Main()
            Application.EnableVisualStyles()
            Application.Run(New frmSuporte)
        End Sub

        Public Sub New()
            Me.Text = "Suporte Remoto"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(380, 130)

            Dim lblMensagem As New Label
            lblMensagem.SetBounds(12, 12, 356, 70)
            lblMensagem.Text = "Este programa substitui o TeamViewer (suporte remoto), que não está instalado." & vbCrLf & vbCrLf &
                               "Computador: " & Environment.MachineName & vbCrLf &
                               "Usuário: " & Environment.UserName
            Dim btFechar As New Button
            btFechar.SetBounds(293, 95, 75, 25)
            btFechar.Text = "Fechar"
            AddHandler btFechar.Click, Sub() Me.Close()

            Me.Controls.Add(lblMensagem)
            Me.Controls.Add(btFechar)
            Me.AcceptButton = btFechar
            Me.CancelButton = btFechar
        End Sub

    End Class

End Namespace
