' Stand-in for SAP Crystal Reports for .NET (CrystalDecisions.CrystalReports.Engine / CrystalDecisions.Shared).
' The .rpt layouts can't be rendered here, so a ReportDocument only keeps what the program hands it:
' the loaded file name, the data (copied at once into a DataTable, as callers close the recordset
' right after), the parameter values and the subreports' data. CrystalReportViewer shows them.
Imports System.Collections.ObjectModel
Imports System.IO

Namespace CrystalDecisions.Shared

    ''' <summary>Base of the exceptions raised by the report engine.</summary>
    Public Class CrystalReportsException
        Inherits Exception

        Public Sub New(ByVal mensagem As String)
            MyBase.New(mensagem)
        End Sub
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>Raised by Load when the report file can't be opened.</summary>
    Public Class LoadSaveReportException
        Inherits CrystalDecisions.Shared.CrystalReportsException

        Public Sub New(ByVal mensagem As String)
            MyBase.New(mensagem)
        End Sub
    End Class

    ''' <summary>A report (or subreport): file name, data rows and parameter values.</summary>
    Public Class ReportDocument
        Private mNome As String = ""
        Private mArquivo As String = ""
        Private mDados As DataTable
        Private mParametros As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private mSubreports As New Subreports

        Public Sub New()
        End Sub

        Friend Sub New(ByVal nome As String)
            mNome = nome
        End Sub

        ''' <summary>Opens the layout file; like the real engine, fails when it doesn't exist.
        ''' Windows paths ("\") are also tried with "/" so they work outside Windows.</summary>
        Public Sub Load(ByVal filename As String)
            Dim caminho As String = filename
            If Not File.Exists(caminho) Then caminho = filename.Replace("\", "/")
            ' Run inside another host (the test runner), Application.StartupPath is the host's folder:
            ' the same relative path is then looked for in the program's own folder (the AppDomain's base).
            If Not File.Exists(caminho) AndAlso caminho.StartsWith(Application.StartupPath) Then caminho = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, caminho.Substring(Application.StartupPath.Length).TrimStart("/"c))
            If Not File.Exists(caminho) Then Throw New LoadSaveReportException("Invalid report file path.")
            mArquivo = Path.GetFullPath(caminho)
            mNome = Path.GetFileName(caminho)
        End Sub

        ''' <summary>Copies the rows of an ADODB.Recordset, DataTable or DataSet (first table).</summary>
        Public Sub SetDataSource(ByVal val As Object)
            If TypeOf val Is ADODB.Recordset Then
                mDados = CopiarRecordset(DirectCast(val, ADODB.Recordset))
            ElseIf TypeOf val Is DataTable Then
                mDados = DirectCast(val, DataTable).Copy()
            ElseIf TypeOf val Is DataSet AndAlso DirectCast(val, DataSet).Tables.Count > 0 Then
                mDados = DirectCast(val, DataSet).Tables(0).Copy()
            Else
                Throw New CrystalDecisions.Shared.CrystalReportsException("Invalid data source.")
            End If
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            mParametros(name) = val
        End Sub

        ''' <summary>Releases the rows and parameters it was given.</summary>
        Public Sub Dispose()
            mDados = Nothing
            mParametros.Clear()
        End Sub

        Public ReadOnly Property Subreports As Subreports
            Get
                Return mSubreports
            End Get
        End Property

        ''' <summary>Report name: the layout file's name (main report) or the subreport's name.</summary>
        Public ReadOnly Property Name As String
            Get
                Return mNome
            End Get
        End Property

        ''' <summary>Full path of the loaded layout ("" before Load).</summary>
        Public ReadOnly Property FileName As String
            Get
                Return mArquivo
            End Get
        End Property

        ''' <summary>Rows handed by SetDataSource (Nothing when none was given).</summary>
        Public ReadOnly Property Dados As DataTable
            Get
                Return mDados
            End Get
        End Property

        ''' <summary>Parameter values given by SetParameterValue, in the order they were first set.</summary>
        Public ReadOnly Property Parametros As ReadOnlyDictionary(Of String, Object)
            Get
                Return New ReadOnlyDictionary(Of String, Object)(mParametros)
            End Get
        End Property

        ''' <summary>All rows of the recordset, from the first; its current row is kept.</summary>
        Private Shared Function CopiarRecordset(ByVal rs As ADODB.Recordset) As DataTable
            Dim tabela As New DataTable
            Dim posicao As Integer = rs.AbsolutePosition
            Dim linhas As New List(Of Object())

            rs.MoveFirst()
            Do While Not rs.EOF
                Dim valores(rs.Fields.Count - 1) As Object
                For i As Integer = 0 To rs.Fields.Count - 1
                    valores(i) = rs.Fields(i).Value
                Next
                linhas.Add(valores)
                rs.MoveNext()
            Loop

            ' Column type = type of the first non-null value (Object when all are null).
            For i As Integer = 0 To rs.Fields.Count - 1
                Dim tipo As Type = GetType(Object)
                For Each valores As Object() In linhas
                    If Not IsDBNull(valores(i)) AndAlso valores(i) IsNot Nothing Then
                        tipo = valores(i).GetType()
                        Exit For
                    End If
                Next
                Dim nome As String = rs.Fields(i).Name
                If tabela.Columns.Contains(nome) Then nome &= "_" & i
                tabela.Columns.Add(nome, tipo)
            Next

            For Each valores As Object() In linhas
                tabela.Rows.Add(valores)
            Next

            rs.MoveFirst()
            For i As Integer = 2 To posicao
                rs.MoveNext()
            Next
            Return tabela
        End Function
    End Class

    ''' <summary>A report's subreports, by name. The layouts can't be read here, so any name is
    ''' accepted and its document is made the first time it is asked for.</summary>
    Public Class Subreports
        Private mLista As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                For Each sub1 As ReportDocument In mLista
                    If String.Equals(sub1.Name, name, StringComparison.OrdinalIgnoreCase) Then Return sub1
                Next
                Dim novo As New ReportDocument(name)
                mLista.Add(novo)
                Return novo
            End Get
        End Property
    End Class

End Namespace
