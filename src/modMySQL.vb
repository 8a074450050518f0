' Runs MySQL SQL through ADODB over ODBC on one shared module-level connection. Conectar must open
' it before Consultar, Executar or the parameter variants are used, and all of these read and
' write through it. A second connection, dbConnectionUpdate, is opened separately by
' ConectarBancoUpdate. FillDataGrid opens its own short-lived ODBC.NET connection from
' module-level settings. Most errors are shown in message boxes and logged with GravaErro. A
' "MySQL server has gone away" error ends the whole program with End.
Imports System.Data.Odbc

Module modMySQL
    ''' <summary>
    ''' Shared by Conectar, Desconectar, Consultar, Executar and ComandoParametros. Every query and
    ''' statement runs on this one connection.
    ''' </summary>
    Dim dbConnection As New ADODB.Connection
    ''' <summary>
    ''' A single Command reused by every Consultar call, whose CommandText is overwritten each time.
    ''' </summary>
    Dim dbCommand As New ADODB.Command
    Public dbConnectionUpdate As New ADODB.Connection
    ''' <summary>
    ''' Computed once when the module initializes. It forms the leading part of the connection
    ''' string that Conectar builds.
    ''' </summary>
    Public connectionStringDriver As String = GetMySqlDriver()

    Public Function Conectar(ByVal dbHostname As String, ByVal dbPort As Integer, ByVal dbDatabase As String, ByVal dbUsername As String, ByVal dbPassword As String) As Boolean
        Try
            With dbConnection
                .Mode = ADODB.ConnectModeEnum.adModeReadWrite
                .CursorLocation = ADODB.CursorLocationEnum.adUseServer
                .ConnectionString = connectionStringDriver & ";" & _
                                     "Server=" & dbHostname & ";" & _
                                     "Port=" & dbPort & ";" & _
                                     "Database=" & dbDatabase & ";" & _
                                     "User=" & dbUsername & "; " & _
                                     "Password=" & dbPassword & ";" & _
                                     "Option=" & 2091 & ";"

                .Open()
            End With
            ' Any failure, such as a wrong host or password, returns False with no message, so
            ' callers must check the result.
            Conectar = True
        Catch ex As Exception
            Conectar = False
        End Try
    End Function

    Public Function Desconectar() As Boolean
        Try
            dbConnection.Close()
            Desconectar = True
        Catch ex As Exception
            Desconectar = False
        End Try
    End Function

    Public Function Consultar(ByVal astrSQL As String, ByRef arsConsulta As ADODB.Recordset, Optional ByVal pExibirMsgErro As Boolean = True, _
                              Optional ByVal pIgnorarErro As Boolean = False) As Boolean
        Try
            With dbCommand
                .ActiveConnection = dbConnection
                .CommandType = ADODB.CommandTypeEnum.adCmdText
                .CommandText = astrSQL

                With arsConsulta
                    .LockType = ADODB.LockTypeEnum.adLockOptimistic
                    .CursorType = ADODB.CursorTypeEnum.adOpenKeyset
                    ' This client-side cursor overrides the connection's server-side setting for
                    ' this recordset only. arsConsulta must be an existing Recordset that is not
                    ' already open.
                    .CursorLocation = ADODB.CursorLocationEnum.adUseClient
                    ' The connection argument is omitted because the Command already carries it.
                    ' The two -1 values leave the cursor type and lock type unspecified, so the
                    ' properties set above apply.
                    .Open(dbCommand, , -1, -1)
                End With
            End With
            Consultar = True
        Catch oExcecao As Exception
            If (Not pIgnorarErro) Then
                ' A lost server ends the process immediately, even when pExibirMsgErro is False.
                ' Only pIgnorarErro suppresses this.
                If oExcecao.Message.Contains("MySQL server has gone away") Then
                    MsgBox("A conexão com o banco de dados MySQL foi perdida e o sistema será fechado!", MsgBoxStyle.Critical)
                    End
                Else
                    If pExibirMsgErro Then
                        MsgBox("Erro ao consultar a expressão SQL, mensagem do banco de dados: " & oExcecao.Message, MsgBoxStyle.Critical)
                        GravaErro("Erro na função Consultar(" & strBancoDados & "): " & oExcecao.Message, astrSQL)
                    End If
                End If
            End If

            ' Every error path returns False, whether or not a message was shown.
            Consultar = False
        End Try
    End Function

    Public Function Executar(ByVal astrSQL As String, _
                             Optional ByVal pExibirMensagemErro As Boolean = True, _
                             Optional ByRef pRecordsAffected As Integer = 0, _
                             Optional ByRef pMensagemErro As String = "") As Boolean
        Try
            ' ADO writes the number of affected rows into the ByRef pRecordsAffected.
            dbConnection.Execute(astrSQL, pRecordsAffected)
            Executar = True
        Catch oExcecao As Exception
            ' The message is stored before anything is shown, so silent callers can still read it.
            ' Unlike Consultar, the shutdown on a lost server happens only when
            ' pExibirMensagemErro is True.
            pMensagemErro = oExcecao.Message
            If pExibirMensagemErro Then
                If oExcecao.Message.Contains("MySQL server has gone away") Then
                    MsgBox("A conexão com o banco de dados MySQL foi perdida e o sistema será fechado!", MsgBoxStyle.Critical)
                    End
                Else
                    MsgBox("Erro ao executar a expressão SQL, mensagem do banco de dados: " & oExcecao.Message, MsgBoxStyle.Critical)
                    GravaErro("Erro na função Executar(" & strBancoDados & "): " & oExcecao.Message, astrSQL)
                End If
            End If


            Executar = False
        End Try
    End Function

    Public Function ConectarBancoUpdate(ByVal dbHostname As String, ByVal dbPort As Integer, ByVal dbDatabase As String, ByVal dbUsername As String, ByVal dbPassword As String) As Boolean
        Try
            With dbConnectionUpdate
                .Mode = ADODB.ConnectModeEnum.adModeReadWrite
                .CursorLocation = ADODB.CursorLocationEnum.adUseServer
                ' This uses a fixed driver name and option value instead of
                ' connectionStringDriver. Failures return False with no message.
                .ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & dbHostname & ";Port=" & dbPort & ";Database=" & dbDatabase & ";User=" & dbUsername & "; Password=" & dbPassword & ";Option=3;"
                .Open()
            End With
            ConectarBancoUpdate = True
        Catch ex As Exception
            ConectarBancoUpdate = False
        End Try
    End Function

    Public Sub FillDataGrid(ByVal sql As String, ByRef pDataGridView As DataGridView)
        ' Any error jumps to the erro label. There the connection is closed if it was created,
        ' Err.Description is shown, and the grid keeps its previous data source.
        On Error GoTo erro

        ' Built from the module-level mySql settings, independent of dbConnection and Conectar.
        Dim connectionString As String = "Driver={MySQL ODBC 3.51 Driver};Server=" & _
                                         mySqlHostName & ";Port=" & mySqlPort & _
                                         ";Database=" & mySqlDataBase & ";User=" & _
                                         mySqlUserName & ";Password=" & mySqlPassWord & ";Option=3;"

        Dim connection As New OdbcConnection(connectionString)
        connection.Open()

        Dim adapter As New OdbcDataAdapter(sql, connection)
        Dim dataSet As New DataSet("Pesquisa")

        adapter.Fill(dataSet, "principal")
        ' Only the first table, which Fill named "principal", is bound to the grid.
        pDataGridView.DataSource = dataSet.Tables(0)
        connection.Close()

        Exit Sub
erro:
        If connection IsNot Nothing Then connection.Close()
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' As Consultar, but each "?" of astrSQL takes the next of pValores as a parameter (never as SQL
    ''' text). Errors are shown and logged as in Consultar.
    ''' </summary>
    Public Function ConsultarParametros(ByVal astrSQL As String, ByRef arsConsulta As ADODB.Recordset, ByVal ParamArray pValores() As Object) As Boolean
        Try
            ' pValores fills the "?" markers in order, so its count must match theirs. Execute
            ' returns a new Recordset that replaces whatever arsConsulta referenced.
            arsConsulta = ComandoParametros(astrSQL).Execute(, pValores)
            ConsultarParametros = True
        Catch oExcecao As Exception
            MsgBox("Erro ao consultar a expressão SQL, mensagem do banco de dados: " & oExcecao.Message, MsgBoxStyle.Critical)
            GravaErro("Erro na função ConsultarParametros(" & strBancoDados & "): " & oExcecao.Message, astrSQL)
            ConsultarParametros = False
        End Try
    End Function

    ''' <summary>
    ''' As Executar, with the "?" of astrSQL filled from pValores as parameters; returns the records
    ''' affected. Errors go to the caller (GravaErro itself writes through here).
    ''' </summary>
    Public Function ExecutarParametros(ByVal astrSQL As String, ByVal ParamArray pValores() As Object) As Integer
        ' Declared as Object so that ADO can write the affected-row count into it through the
        ' ByRef argument of Execute.
        Dim lobjRegistros As Object = 0
        ComandoParametros(astrSQL).Execute(lobjRegistros, pValores)
        Return CInt(lobjRegistros)
    End Function

    Private Function ComandoParametros(ByVal astrSQL As String) As ADODB.Command
        ' A fresh Command for every call keeps one call's parameters from leaking into the next.
        ' It still runs on the shared dbConnection.
        Return New ADODB.Command With {.ActiveConnection = dbConnection, .CommandType = ADODB.CommandTypeEnum.adCmdText, .CommandText = astrSQL}
    End Function
End Module
