' Uploads a local file to an FTP server with FtpWebRequest in binary mode. The whole file is first
' read into memory, then written as the request body with the given credentials. Success returns
' True once the server's response arrives. Any failure shows two message boxes and returns False.
Imports System.IO
Imports System.Net

Module modFTP

    Public Function uploadArquivo(ByVal arg_Servidor_FTP As String, ByVal arg_Usuario As String, ByVal arg_Senha As String, ByVal arg_Path_Arquivo As String, ByVal arg_Nome_Arquivo As String) As Boolean
        Try
            Dim objArq As New System.Uri("ftp://" & arg_Servidor_FTP & "/" & arg_Nome_Arquivo)
            Dim myReq As FtpWebRequest = WebRequest.Create(objArq)
            myReq.Method = WebRequestMethods.Ftp.UploadFile
            myReq.UseBinary = True
            Dim fs As New System.IO.FileStream(arg_Path_Arquivo, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim br As New BinaryReader(fs)
            Dim byteFile As Byte() = br.ReadBytes(fs.Length)
            br.Close()
            fs.Close()
            myReq.ContentLength = byteFile.Length
            myReq.Credentials = New System.Net.NetworkCredential(arg_Usuario, arg_Senha)
            Using SReqStream As Stream = myReq.GetRequestStream()
                SReqStream.Write(byteFile, 0, byteFile.Length)
            End Using
            ' GetResponse is where a server-side rejection of the upload surfaces as an exception.
            ' The response is closed at once because only success matters here.
            Dim SResponse As FtpWebResponse = myReq.GetResponse
            SResponse.Close()
            uploadArquivo = True
        Catch CharException As Exception
            MessageBox.Show("OCORREU O SEGUINTE ERRO: " & CharException.Message, "ERRO EXECUÇÃO...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MsgBox("Arquivo " & arg_Nome_Arquivo & " não enviado!", MsgBoxStyle.Exclamation, "Atenção")
            Return False
        End Try
    End Function
End Module
