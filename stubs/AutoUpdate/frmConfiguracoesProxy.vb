' Stand-in for the outside update library "AutoUpdate" (its update server can't be had here).
' Proxy used to reach an http update address; saved in the program's .config (appSettings
' AutoUpdate.Proxy.Endereco/Porta/Usuario/Senha). Endereço em branco = sem proxy.
Imports System.Configuration

Namespace AutoUpdate

    Public Class frmConfiguracoesProxy
        Inherits Form

        Private ReadOnly chaves() As String = {"Endereco", "Porta", "Usuario", "Senha"}
        Private ReadOnly rotulos() As String = {"Endereço:", "Porta:", "Usuário:", "Senha:"}
        Private txtCampos(3) As TextBox

        Public Sub New()
            Me.Text = "Configurações de Proxy"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ClientSize = New Size(320, 160)

            For i As Integer = 0 To 3
                Dim lbl As New Label
                lbl.SetBounds(12, 15 + i * 28, 70, 20)
                lbl.Text = rotulos(i)
                txtCampos(i) = New TextBox
                txtCampos(i).SetBounds(85, 12 + i * 28, 220, 20)
                txtCampos(i).Text = ConfigurationManager.AppSettings("AutoUpdate.Proxy." & chaves(i))
                Me.Controls.Add(lbl)
                Me.Controls.Add(txtCampos(i))
            Next
            txtCampos(3).UseSystemPasswordChar = True

            Dim btSalvar As New Button
            btSalvar.SetBounds(149, 126, 75, 25)
            btSalvar.Text = "Salvar"
            AddHandler btSalvar.Click, AddressOf btSalvar_Click
            Dim btCancelar As New Button
            btCancelar.SetBounds(230, 126, 75, 25)
            btCancelar.Text = "Cancelar"
            AddHandler btCancelar.Click, Sub() Me.Close()
            Me.Controls.Add(btSalvar)
            Me.Controls.Add(btCancelar)
            Me.AcceptButton = btSalvar
            Me.CancelButton = btCancelar
        End Sub

        Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs)
            If txtCampos(1).Text.Trim <> "" And Not IsNumeric(txtCampos(1).Text) Then
                MsgBox("Informe uma porta numérica.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            Try
                Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
                For i As Integer = 0 To 3
                    Dim chave As String = "AutoUpdate.Proxy." & chaves(i)
                    config.AppSettings.Settings.Remove(chave)
                    config.AppSettings.Settings.Add(chave, txtCampos(i).Text.Trim)
                Next
                config.Save(ConfigurationSaveMode.Modified)
                ConfigurationManager.RefreshSection("appSettings")
                MsgBox("Configurações de proxy salvas.", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao salvar as configurações de proxy!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Me.Text)
            End Try
        End Sub

    End Class

End Namespace
