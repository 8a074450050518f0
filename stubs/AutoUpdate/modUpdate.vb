' Stand-in for the outside update library "AutoUpdate" (its update server can't be had here).
' The "server" is a folder (or an http address) named by the appSettings key "AutoUpdate.Pasta"
' in the program's .config; by default the folder "atualizacao" inside the program folder.
' It holds version.dat (the new version) and update.dat (one line per file:
' caminho relativo|tamanho|md5), both written by MontaUpdateDat.
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Threading

Namespace AutoUpdate

    Public Module modUpdate

        ''' <summary>Resultado da verificação: "" em andamento, "S" há versão nova, "N" não há, "E" erro.</summary>
        Public strAtualizacaoDisponivel As String = ""
        ''' <summary>Marcado pelo programa quando a verificação é a da abertura do sistema.</summary>
        Public bolVerificacaoInicial As Boolean
        Public strMensagemErro As String = ""
        Public threadAutoUpdate As Thread

        ''' <summary>
        ''' Compara, numa thread em segundo plano, a versão de version.dat da pasta de atualização
        ''' com a versão do executável e preenche strAtualizacaoDisponivel.
        ''' strVerificar ("S") e tipo são aceitos como o programa os passa; a busca é a mesma.
        ''' </summary>
        Public Sub IniciaVerificacao(ByVal strVerificar As String, ByVal tipo As TipoUpdate)
            strMensagemErro = ""
            strAtualizacaoDisponivel = ""
            threadAutoUpdate = New Thread(AddressOf Verificar)
            threadAutoUpdate.IsBackground = True
            threadAutoUpdate.Start()
        End Sub

        Private Sub Verificar()
            Try
                Using wc As WebClient = NovoWebClient()
                    Dim versao As Version = Version.Parse(wc.DownloadString(New Uri(PastaAtualizacao(), "version.dat")).Trim)
                    strAtualizacaoDisponivel = If(versao > VersaoSistema(), "S", "N")
                End Using
            Catch ex As Exception
                strMensagemErro = ex.Message
                strAtualizacaoDisponivel = "E"
            End Try
        End Sub

        ''' <summary>
        ''' Gera os arquivos de atualização na pasta strPasta ("" = pasta do sistema): o primeiro nome
        ''' de strArquivos (separados por ";") recebe a lista dos arquivos da pasta, o segundo a versão
        ''' do executável.
        ''' </summary>
        Public Sub MontaUpdateDat(ByVal strArquivos As String, ByVal strPasta As String)
            Try
                Dim nomes() As String = strArquivos.Split(";"c)
                Dim pasta As String = Path.GetFullPath(If(strPasta = "", PastaSistema(), strPasta)).TrimEnd(Path.DirectorySeparatorChar)
                Dim uriAtualizacao As Uri = PastaAtualizacao()
                Dim linhas As New List(Of String)

                For Each arquivo As String In Directory.GetFiles(pasta, "*", SearchOption.AllDirectories)
                    Dim caminho As String = arquivo.Substring(pasta.Length + 1).Replace("\", "/")
                    Dim nome As String = Path.GetFileName(arquivo).ToLower
                    ' Ficam de fora os próprios .dat, a configuração local, as sobras de atualizações
                    ' anteriores e a pasta de atualização, se estiver dentro da pasta do sistema.
                    If Array.Exists(nomes, Function(n) n.ToLower = caminho.ToLower) Then Continue For
                    If nome = Path.GetFileName(Programa.Location).ToLower & ".config" Then Continue For
                    If nome.EndsWith(".old") Or nome.EndsWith(".novo") Then Continue For
                    If uriAtualizacao.IsFile AndAlso arquivo.StartsWith(uriAtualizacao.LocalPath) Then Continue For
                    linhas.Add(caminho & "|" & New FileInfo(arquivo).Length & "|" & Md5Arquivo(arquivo))
                Next

                File.WriteAllLines(Path.Combine(pasta, nomes(0)), linhas.ToArray)
                File.WriteAllText(Path.Combine(pasta, nomes(1)), VersaoSistema.ToString)
                MsgBox("Arquivos gerados em " & pasta & ":" & vbCrLf & vbCrLf &
                       nomes(0) & " (" & linhas.Count & " arquivos)" & vbCrLf &
                       nomes(1) & " (versão " & VersaoSistema.ToString & ")", MsgBoxStyle.Information, "Atualização Automática")
            Catch ex As Exception
                MsgBox("Ocorreu um erro na geração dos arquivos de atualização!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Atualização Automática")
            End Try
        End Sub

        ''' <summary>
        ''' Executável do sistema: o assembly de entrada ou, se o sistema foi carregado por outro
        ''' programa (ex.: os testes), o .exe da pasta do sistema que está carregado.
        ''' </summary>
        Friend Function Programa() As Assembly
            If Assembly.GetEntryAssembly() IsNot Nothing Then Return Assembly.GetEntryAssembly()
            Return AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.EntryPoint IsNot Nothing AndAlso
                File.Exists(Path.Combine(PastaSistema(), a.GetName.Name & ".exe")))
        End Function

        ''' <summary>Pasta do executável, sem a barra final.</summary>
        Friend Function PastaSistema() As String
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        End Function

        Friend Function VersaoSistema() As Version
            Return Programa.GetName.Version
        End Function

        ''' <summary>Endereço da pasta de atualização (caminho local, de rede ou http), terminado em "/".</summary>
        Friend Function PastaAtualizacao() As Uri
            Dim pasta As String = ConfigurationManager.AppSettings("AutoUpdate.Pasta")
            If String.IsNullOrEmpty(pasta) Then pasta = "atualizacao"
            Dim endereco As Uri
            If pasta.Contains("://") Then
                endereco = New Uri(pasta)
            Else
                endereco = New Uri(Path.GetFullPath(Path.Combine(PastaSistema(), pasta)))
            End If
            If endereco.AbsoluteUri.EndsWith("/") Then Return endereco
            Return New Uri(endereco.AbsoluteUri & "/")
        End Function

        ''' <summary>WebClient com o proxy gravado por frmConfiguracoesProxy (usado só em endereços http).</summary>
        Friend Function NovoWebClient() As WebClient
            Dim wc As New WebClient
            Dim endereco As String = ConfigurationManager.AppSettings("AutoUpdate.Proxy.Endereco")
            If Not String.IsNullOrEmpty(endereco) Then
                Dim porta As String = ConfigurationManager.AppSettings("AutoUpdate.Proxy.Porta")
                Dim proxy As WebProxy = If(String.IsNullOrEmpty(porta), New WebProxy(endereco), New WebProxy(endereco, CInt(porta)))
                Dim usuario As String = ConfigurationManager.AppSettings("AutoUpdate.Proxy.Usuario")
                If Not String.IsNullOrEmpty(usuario) Then
                    proxy.Credentials = New NetworkCredential(usuario, ConfigurationManager.AppSettings("AutoUpdate.Proxy.Senha"))
                End If
                wc.Proxy = proxy
            End If
            Return wc
        End Function

        Friend Function Md5Arquivo(ByVal arquivo As String) As String
            Using md5 As MD5 = MD5.Create(), fs As FileStream = File.OpenRead(arquivo)
                Return BitConverter.ToString(md5.ComputeHash(fs)).Replace("-", "").ToLower
            End Using
        End Function

    End Module

End Namespace
