' Stand-in for Microsoft ActiveX Data Objects (ADODB, a COM library that can't be had here).
' Only the members the program calls, doing the real work over System.Data.Odbc: a Connection
' keeps one ODBC session, and a Recordset reads all rows of its query at once (client-side).
Imports System.Data.Odbc

Namespace ADODB

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum ConnectModeEnum
        adModeUnknown = 0
        adModeReadWrite = 3
    End Enum

    Public Enum CursorLocationEnum
        adUseServer = 2
        adUseClient = 3
    End Enum

    Public Enum CommandTypeEnum
        adCmdText = 1
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum CursorTypeEnum
        adOpenKeyset = 1
    End Enum

    Public Enum DataTypeEnum
        adEmpty = 0
        adInteger = 3
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBigInt = 20
        adNumeric = 131
        adDBTimeStamp = 135
        adVarChar = 200
        adLongVarBinary = 205
    End Enum

    Public Class Connection
        Private mConexao As OdbcConnection
        ''' <summary>
        ''' Mode and CursorLocation are only stored: this stub never reads them, unlike ADO, where
        ''' they set access rights and where the cursor lives.
        ''' </summary>
        Public Property Mode As ConnectModeEnum
        Public Property CursorLocation As CursorLocationEnum
        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As Integer
            Get
                If mConexao IsNot Nothing AndAlso mConexao.State = Data.ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        ''' <summary>
        ''' Opening a connection that is already open closes it and opens it again here, where ADO
        ''' raises an error.
        ''' </summary>
        Public Sub Open()
            Close()
            mConexao = New OdbcConnection(ConnectionString)
            mConexao.Open()
        End Sub

        ''' <summary>
        ''' Closing a connection that is already closed does nothing here, where ADO raises an
        ''' error.
        ''' </summary>
        Public Sub Close()
            If mConexao IsNot Nothing Then mConexao.Close()
            mConexao = Nothing
        End Sub

        ''' <summary>
        ''' Returns no Recordset, unlike ADO's Connection.Execute, which returns one.
        ''' </summary>
        Public Sub Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Integer = 0)
            ' OPTIMIZE TABLE answers with rows that the MariaDB ODBC driver leaves out of sync on the
            ' session (the next statement fails or crashes), so it runs on a session of its own.
            If CommandText.TrimStart.StartsWith("OPTIMIZE", StringComparison.OrdinalIgnoreCase) Then
                Using outra As New OdbcConnection(ConnectionString), cmd As New OdbcCommand(CommandText, outra)
                    outra.Open()
                    Using leitor As OdbcDataReader = cmd.ExecuteReader()
                        While leitor.Read()
                        End While
                    End Using
                End Using
                Return
            End If
            Using cmd As OdbcCommand = CriarComando(CommandText)
                RecordsAffected = cmd.ExecuteNonQuery()
            End Using
        End Sub

        Friend Function CriarComando(ByVal pSQL As String) As OdbcCommand
            If State <> ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("A conexão não está aberta.")
            Return New OdbcCommand(pSQL, mConexao)
        End Function
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandType As CommandTypeEnum
        Public Property CommandText As String = ""

        ' Parameterised path (modMySQL.ConsultarParametros/ExecutarParametros), as ADO's
        ' Command.Execute(RecordsAffected, Parameters): each value of Parameters is bound, in order,
        ' to a "?" of CommandText as an OdbcParameter, so values never become SQL text.
        ''' <summary>
        ''' Returns the rows, all read at once; a statement without rows gives a closed Recordset.
        ''' </summary>
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Parameters As Object() = Nothing) As Recordset
            Dim rs As New Recordset
            Using cmd As OdbcCommand = ActiveConnection.CriarComando(CommandText)
                If Parameters IsNot Nothing Then
                    For Each valor As Object In Parameters
                        cmd.Parameters.AddWithValue("?", If(valor, DBNull.Value))
                    Next
                End If
                Using leitor As OdbcDataReader = cmd.ExecuteReader()
                    If leitor.FieldCount > 0 Then rs.Carregar(leitor)
                    RecordsAffected = leitor.RecordsAffected
                End Using
            End Using
            Return rs
        End Function
    End Class

    Public Class Field
        Public Property Name As String
        Public Property Type As DataTypeEnum
        Friend mLinhas As List(Of Object())
        Friend mRecordset As Recordset
        Friend mIndice As Integer

        ''' <summary>
        ''' Read-only in this stub, while ADO lets Value be assigned to edit the current row.
        ''' </summary>
        Public ReadOnly Property Value As Object
            Get
                If mRecordset.EOF Then Throw New InvalidOperationException("BOF ou EOF é verdadeiro, ou o registro atual foi excluído.")
                Return mLinhas(mRecordset.mPosicao)(mIndice)
            End Get
        End Property
    End Class

    Public Class Fields
        Friend mLista As New List(Of Field)

        Public ReadOnly Property Count As Integer
            Get
                Return mLista.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    For Each f As Field In mLista
                        If String.Equals(f.Name, Index, StringComparison.OrdinalIgnoreCase) Then Return f
                    Next
                    Throw New IndexOutOfRangeException("Item cannot be found in the collection: " & Index)
                End If
                Return mLista(CInt(Index))
            End Get
        End Property
    End Class

    Public Class Recordset
        Private mFields As New Fields
        Private mLinhas As New List(Of Object())
        Friend mPosicao As Integer
        Public Property LockType As LockTypeEnum
        Public Property CursorType As CursorTypeEnum
        Public Property CursorLocation As CursorLocationEnum
        Public Property State As Integer

        ''' <summary>
        ''' CursorType and LockType are ignored and all rows are always read at once, unlike ADO,
        ''' which honours both arguments.
        ''' </summary>
        Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As Integer = -1, Optional ByVal LockType As Integer = -1)
            Dim conexao As Connection = ActiveConnection
            Dim sql As String
            If TypeOf Source Is Command Then
                conexao = Source.ActiveConnection
                sql = Source.CommandText
            Else
                sql = Source
            End If
            Close()
            Using cmd As OdbcCommand = conexao.CriarComando(sql), leitor As OdbcDataReader = cmd.ExecuteReader()
                Carregar(leitor)
            End Using
        End Sub

        Friend Sub Carregar(ByVal leitor As OdbcDataReader)
            mFields = New Fields
            mLinhas = New List(Of Object())
            For i As Integer = 0 To leitor.FieldCount - 1
                mFields.mLista.Add(New Field With {.Name = leitor.GetName(i), .Type = Tipo(leitor.GetFieldType(i)), .mLinhas = mLinhas, .mRecordset = Me, .mIndice = i})
            Next
            While leitor.Read()
                Dim valores(leitor.FieldCount - 1) As Object
                leitor.GetValues(valores)
                mLinhas.Add(valores)
            End While
            mPosicao = 0
            State = ObjectStateEnum.adStateOpen
        End Sub

        Private Shared Function Tipo(ByVal t As Type) As DataTypeEnum
            Select Case t
                Case GetType(DateTime) : Return DataTypeEnum.adDBTimeStamp
                Case GetType(Decimal) : Return DataTypeEnum.adNumeric
                Case GetType(Double), GetType(Single) : Return DataTypeEnum.adDouble
                Case GetType(Long) : Return DataTypeEnum.adBigInt
                Case GetType(Integer), GetType(Short), GetType(Byte) : Return DataTypeEnum.adInteger
                Case GetType(Byte()) : Return DataTypeEnum.adLongVarBinary
                Case Else : Return DataTypeEnum.adVarChar
            End Select
        End Function

        ''' <summary>
        ''' Only changes State, so rows and Fields stay readable, whereas ADO raises an error on
        ''' access to a closed Recordset.
        ''' </summary>
        Public Sub Close()
            State = ObjectStateEnum.adStateClosed
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return mFields
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return mFields(Index)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return mPosicao >= mLinhas.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                Return mPosicao < 0 OrElse mLinhas.Count = 0
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return mLinhas.Count
            End Get
        End Property

        ''' <summary>
        ''' Past the last row this gives RecordCount + 1, where ADO returns adPosEOF.
        ''' </summary>
        Public ReadOnly Property AbsolutePosition As Integer
            Get
                Return mPosicao + 1
            End Get
        End Property

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("BOF ou EOF é verdadeiro.")
            mPosicao += 1
        End Sub

        Public Sub MoveFirst()
            mPosicao = 0
        End Sub
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

End Namespace
