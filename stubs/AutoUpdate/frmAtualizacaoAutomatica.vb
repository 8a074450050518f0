' Stand-in for the outside update library "AutoUpdate" (its update server can't be had here).
' Window that copies, from the update folder into the program folder, the files of update.dat
' that are missing or differ (md5), then restarts the program.
Imports System.IO
Imports System.Net

Namespace AutoUpdate

    Public Class frmAtualizacaoAutomatica
        Inherits Form

        Private lblArquivo As New Label
        Private pbProgresso As New ProgressBar

        Public Sub New()
            Me.Text = "Atualização Automática" & If(strNomeSistema = "", "", " - " & strNomeSistema)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ClientSize = New Size(420, 80)
            lblArquivo.SetBounds(12, 12, 396, 20)
            lblArquivo.Text = "Verificando arquivos..."
            pbProgresso.SetBounds(12, 40, 396, 23)
            Me.Controls.Add(lblArquivo)
            Me.Controls.Add(pbProgresso)
        End Sub

        ''' <summary>
        ''' Copia os arquivos novos ou alterados listados em update.dat (caminho|tamanho|md5) e
        ''' reinicia o sistema; os arquivos substituídos ficam com a extensão ".old".
        ''' </summary>
        Public Sub ExecutarAtualizacao()
            Try
                Dim origem As Uri = PastaAtualizacao()
                Dim destino As String = PastaSistema()
                Dim intCopiados As Integer = 0

                Using wc As WebClient = NovoWebClient()
                    Dim linhas() As String = wc.DownloadString(New Uri(origem, "update.dat")).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    pbProgresso.Maximum = linhas.Length

                    For Each linha As String In linhas
                        Dim campos() As String = linha.Split("|"c)
                        Dim alvo As String = Path.Combine(destino, campos(0).Replace("/", Path.DirectorySeparatorChar))
                        lblArquivo.Text = campos(0)
                        Application.DoEvents()

                        If Not File.Exists(alvo) OrElse Md5Arquivo(alvo) <> campos(2) Then
                            Directory.CreateDirectory(Path.GetDirectoryName(alvo))
                            wc.DownloadFile(New Uri(origem, campos(0)), alvo & ".novo")
                            ' O arquivo em uso (o próprio executável) pode ser renomeado, não sobrescrito.
                            If File.Exists(alvo) Then
                                If File.Exists(alvo & ".old") Then File.Delete(alvo & ".old")
                                File.Move(alvo, alvo & ".old")
                            End If
                            File.Move(alvo & ".novo", alvo)
                            intCopiados += 1
                        End If
                        pbProgresso.Value += 1
                    Next
                End Using

                If intCopiados = 0 Then
                    MsgBox("Nenhum arquivo precisou ser atualizado.", MsgBoxStyle.Information, Me.Text)
                    Me.Close()
                Else
                    MsgBox(intCopiados & " arquivo(s) atualizado(s)." & vbCrLf & vbCrLf & "O sistema será reiniciado.", MsgBoxStyle.Information, Me.Text)
                    Application.Restart()
                End If
            Catch ex As Exception
                MsgBox("Ocorreu um erro na atualização!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Me.Text)
                Me.Close()
            End Try
        End Sub

    End Class

End Namespace
