''' <summary>
''' Builds an update manifest from a Visual Basic project file. The generate button reads the
''' project file from the project folder and collects its .exe entries and the report files named in
''' DependentUpon tags. It writes them, with the running version, into update.dat in the output
''' folder. Both folder paths are loaded from the current user's registry and saved back after every
''' attempt.
''' </summary>
Public Class frmManutencao

    Private Sub frmManutencao_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
    End Sub

    Private Sub btGerarUpdateDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGerarUpdateDat.Click
        Try
            Dim RarqVbproj() As String = System.IO.File.ReadAllLines(Me.txtCaminhoVbproj.Text & "AlmoxWin .NET.vbproj")
            Dim aTemp() As String = {}
            Dim VbprojApp As String = ""

            Me.ProgressBar1.Minimum = 0
            ' Two passes make twice the line count in steps, so each increment is guarded to keep
            ' Value within Maximum.
            Me.ProgressBar1.Maximum = RarqVbproj.Length + 1
            Me.ProgressBar1.Value = 0

            For Each S As String In RarqVbproj
                If S.Contains(".exe") Then
                    ReDim Preserve aTemp(aTemp.Length)
                    ' Strips the None Include wrapper, leaving only the quoted path.
                    aTemp(aTemp.Length - 1) = Replace(Replace(S, "<None Include=""", ""), """>", "").Trim
                End If
                If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum Then Me.ProgressBar1.Value += 1
                Application.DoEvents()
            Next

            For Each S As String In RarqVbproj
                If S.Contains(".rpt") And S.Contains("<DependentUpon>") Then
                    ReDim Preserve aTemp(aTemp.Length)
                    ' For example, <DependentUpon>Rel.rpt</DependentUpon> becomes Rel.rpt.
                    aTemp(aTemp.Length - 1) = removeTags(S)
                End If
                If Me.ProgressBar1.Value < Me.ProgressBar1.Maximum Then Me.ProgressBar1.Value += 1
                Application.DoEvents()
            Next

            ' Produces version|Almox.exe?entry1?entry2, with ? separating entries.
            VbprojApp = Application.ProductVersion & "|Almox.exe"
            For Each S As String In aTemp
                VbprojApp &= "?" & S
            Next
            ' A trailing separator appears only when the last collected entry is empty.
            If Strings.Right(VbprojApp, 1) = "?" Then VbprojApp = Strings.Left(VbprojApp, VbprojApp.Length - 1)
            System.IO.File.WriteAllText(Me.txtCaminhoDat.Text & "update.dat", VbprojApp)

            MsgBox("Arquivo " & Me.txtCaminhoDat.Text & "update.dat gerado com sucesso!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Ocorreu um erro na geração do arquivo " & Me.txtCaminhoDat.Text & "update.dat !" & ex.Message, MsgBoxStyle.Critical, "Erro!")
        Finally
            ' Kept in Finally so the typed paths persist even when generation fails.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\CalvaBex\AlmoxWin.NET", "ManutencaoCaminhoProj", Me.txtCaminhoVbproj.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\CalvaBex\AlmoxWin.NET", "ManutencaoCaminhoDat", Me.txtCaminhoDat.Text)
        End Try
    End Sub

    Private Function removeTags(ByVal pTexto As String) As String
        Dim pTxtRet As String = ""

        pTexto = Trim(pTexto)
        ' Mid is 1-based; on "<" the index moves past the next ">", so tags are dropped and the
        ' text between them is kept.
        For i As Integer = 1 To pTexto.Length
            If Mid(pTexto, i, 1) = "<" Then
                While Not Mid(pTexto, i, 1) = ">"
                    i += 1
                End While
                i += 1
            End If
            pTxtRet &= Mid(pTexto, i, 1)
        Next

        Return pTxtRet
    End Function

    Private Sub btProcCaminhoVbproj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcCaminhoVbproj.Click
        ' The trailing backslash lets handlers append file names directly.
        If Me.FolderBD.ShowDialog() = DialogResult.OK Then Me.txtCaminhoVbproj.Text = Me.FolderBD.SelectedPath & "\"
    End Sub

    Private Sub btProcCaminhoDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcCaminhoDat.Click
        If Me.FolderBD.ShowDialog() = DialogResult.OK Then Me.txtCaminhoDat.Text = Me.FolderBD.SelectedPath & "\"
    End Sub

    Private Sub frmManutencao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Falls back to c:\ when nothing has been saved yet.
        Me.txtCaminhoVbproj.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\CalvaBex\AlmoxWin.NET", "ManutencaoCaminhoProj", "c:\")
        Me.txtCaminhoDat.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\CalvaBex\AlmoxWin.NET", "ManutencaoCaminhoDat", "c:\")
    End Sub
End Class
