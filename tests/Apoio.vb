' Apoio dos testes: recria os bancos do seed e entra neles como frmLogin e frmSelecionarRegional fazem, e responde
' às caixas de mensagem que o programa abre, guardando os seus textos.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Apoio
    Public ReadOnly Mensagens As New List(Of String)
    Public Resposta As DialogResult = DialogResult.Yes
    ''' <summary>
    ''' Ações a fazer, uma vez, quando um formulário com esse nome (ou, sem nome, desse tipo: o diálogo
    ''' de pasta do Mono é um DialogForm) aparece (ex.: um diálogo modal).
    ''' </summary>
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
        mTimer = New Timer With {.Interval = 50}
        AddHandler mTimer.Tick, AddressOf Responder
        mTimer.Start()
        AoAbrir.Clear()
        Resposta = DialogResult.Yes
        ' Nenhuma janela de um teste anterior sobrevive.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            f.Close()
        Next
        Erros.Clear()
        Mensagens.Clear()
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
        ' Como frmSelecionarRegional e frmPrincipal fazem; e nenhuma verificação de atualização pendente.
        intIdEmpresa = CInt(Valor("SELECT id_empresa FROM empresa"))
        intIdSistema = GetIdSistema("vida_")
        AutoUpdate.modUpdate.strAtualizacaoDisponivel = ""
        AutoUpdate.modUpdate.bolVerificacaoInicial = False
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
            ElseIf f.Visible Then
                Dim chave As String = If(AoAbrir.ContainsKey(f.Name), f.Name, f.GetType().Name)
                If Not AoAbrir.ContainsKey(chave) Then Continue For
                Dim acao As Action(Of Form) = AoAbrir(chave)
                AoAbrir.Remove(chave)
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

    Public Function Texto(ByVal pSQL As String) As String
        Return CStr(Valor(pSQL))
    End Function

    ''' <summary>Valor numérico da consulta; 0 sem linha ou com NULL.</summary>
    Public Function Numero(ByVal pSQL As String) As Double
        Dim v As Object = Valor(pSQL)
        Return If(v Is Nothing OrElse IsDBNull(v), 0, CDbl(v))
    End Function

    ''' <summary>Comando que prepara os dados do teste; tem de dar certo.</summary>
    Public Sub Sql(ByVal pSQL As String)
        Assert.True(Executar(pSQL), pSQL)
    End Sub

    ''' <summary>Na frmPesquisaSimples aberta por último, escolhe a linha com esse texto na coluna e clica em Selecionar.</summary>
    Public Sub EscolherPesquisaSimples(ByVal pColuna As Integer, ByVal pTexto As String)
        Dim p As frmPesquisaSimples = Application.OpenForms.OfType(Of frmPesquisaSimples)().Last()
        p.lvResultado.SelectedItems.Clear()
        p.lvResultado.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(pColuna).Text = pTexto).Selected = True
        p.btSelecionar.PerformClick()
    End Sub

    ''' <summary>
    ''' No frmCadPesquisa aberto, escolhe a linha com esse texto na coluna (sem pTexto, fica a
    ''' seleção que houver) e dá um duplo clique na lista.
    ''' </summary>
    Public Sub EscolherCadPesquisa(Optional ByVal pColuna As Integer = 0, Optional ByVal pTexto As String = Nothing)
        Dim p As frmCadPesquisa = Global.vida.My.MyProject.Forms.frmCadPesquisa
        Assert.True(p.Visible)
        If pTexto IsNot Nothing Then
            p.lvResultado.SelectedItems.Clear()
            p.lvResultado.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(pColuna).Text = pTexto).Selected = True
        End If
        Disparar(p.lvResultado, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>O campo perde o foco (LostFocus).</summary>
    Public Sub SairDoCampo(ByVal pCampo As Control)
        Disparar(pCampo, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>A tecla é pressionada no campo (KeyDown).</summary>
    Public Sub Teclar(ByVal pCampo As Control, ByVal pTecla As Keys)
        Disparar(pCampo, "OnKeyDown", New KeyEventArgs(pTecla))
    End Sub

    ''' <summary>Chama o método protegido do controle (ex.: OnLostFocus, ou ProcessKeyMessage com uma Message).</summary>
    Public Sub Disparar(ByVal pControle As Control, ByVal pMetodo As String, ByVal e As Object)
        GetType(Control).GetMethod(pMetodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pControle, {e})
    End Sub
End Module
