' Apoio dos testes: recria os bancos do seed e entra neles como frmLogin e frmSelecionarRegional fazem, e responde
' às caixas de mensagem que o programa abre, guardando os seus textos.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Apoio
    Public ReadOnly Mensagens As New List(Of String)
    Public Resposta As DialogResult = DialogResult.Yes
    ''' <summary>Ações a fazer, uma vez, quando um formulário com esse nome aparece (ex.: um diálogo modal).</summary>
    Public ReadOnly AoAbrir As New Dictionary(Of String, Action(Of Form))
    ''' <summary>Exceções que os eventos dos formulários deixaram escapar (Application.ThreadException).</summary>
    Public ReadOnly Erros As New List(Of Exception)
    Private mTimer As Timer

    ''' <summary>
    ''' Liga-se ao MariaDB com as definições do programa, escolhe a empresa e o modelo de ordem, e
    ''' prepara as respostas às mensagens (Sim, por omissão).
    ''' </summary>
    Public Sub Entrar(Optional ByVal pEmpresa As String = "norte", Optional ByVal pModelo As String = "ODI")
        If mTimer IsNot Nothing Then mTimer.Dispose()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        RemoveHandler Application.ThreadException, AddressOf GuardarErro
        AddHandler Application.ThreadException, AddressOf GuardarErro
        Erros.Clear()
        mTimer = New Timer With {.Interval = 50}
        AddHandler mTimer.Tick, AddressOf Responder
        mTimer.Start()
        Mensagens.Clear()
        AoAbrir.Clear()
        Resposta = DialogResult.Yes
        Desconectar()
        ' VIDA_DB_PORT aponta os testes para outro MariaDB local (o padrão é o das definições).
        If Environment.GetEnvironmentVariable("VIDA_DB_PORT") <> "" Then mySqlPort = CInt(Environment.GetEnvironmentVariable("VIDA_DB_PORT"))
        RecarregarBancos()
        Assert.True(Conectar(mySqlHostName, mySqlPort, "nss", mySqlUserName, mySqlPassWord))
        Assert.True(Executar("USE vida_" & pEmpresa))
        strNomeEmpresa = pEmpresa
        strBancoDados = "vida_" & pEmpresa
        mySqlDataBase = strBancoDados
        gstrModeloOrdem = pModelo
        ' No anfitrião dos testes não há assembly de entrada para a verificação de atualizações.
        launchedByLauncher = True
        usuario = New DadosUsuario With {.id = 999, .login = "admin", .senha = "admin", .nome = "Administrador"}
    End Sub

    ''' <summary>Cada teste começa dos bancos do seed: db/load.sh os recria.</summary>
    Private Sub RecarregarBancos()
        Dim script As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "db", "load.sh"))
        Dim info As New ProcessStartInfo("bash", """" & script & """ --host " & mySqlHostName & " --port " & mySqlPort & " --user " & mySqlUserName & " --password " & mySqlPassWord)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p As Process = Process.Start(info)
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Private Sub GuardarErro(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Console.WriteLine(e.Exception.ToString())
        Erros.Add(e.Exception)
    End Sub

    Private Sub Responder(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None Then
                Mensagens.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Resposta
            ElseIf f.Visible AndAlso AoAbrir.ContainsKey(f.Name) Then
                Dim acao As Action(Of Form) = AoAbrir(f.Name)
                AoAbrir.Remove(f.Name)
                acao(f)
            End If
        Next
    End Sub

    ''' <summary>Primeira coluna da primeira linha da consulta, ou Nothing.</summary>
    Public Function Valor(ByVal pSQL As String) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(Consultar(pSQL, rs))
        If rs.EOF Then Return Nothing
        Return rs(0).Value
    End Function
End Module
