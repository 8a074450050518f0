' Stand-in for Microsoft Excel automation (Microsoft.Office.Interop.Excel, which needs Excel
' installed). Only what the program calls: GetObject(path) opens an .xls/.xlsx through NPOI, and
' the sheets are read by name, rows and cells, with each cell's displayed text as Excel shows it.
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

''' <summary>
''' Fica no namespace global: assim GetObject(caminho) no programa chega aqui antes de
''' Microsoft.VisualBasic.Interaction.GetObject, que não funciona sob o Mono.
''' </summary>
Public Module ExcelGetObject

    ''' <summary>Abre a pasta de trabalho do arquivo, como faz o Excel com GetObject(caminho).</summary>
    Public Function GetObject(ByVal PathName As String) As Object
        Using fs As New FileStream(PathName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Return New Microsoft.Office.Interop.Excel.Workbook(WorkbookFactory.Create(fs))
        End Using
    End Function

End Module

Namespace Microsoft.Office.Interop.Excel

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application

        ''' <summary>Nada a encerrar: as pastas são lidas pelo NPOI, sem o programa Excel.</summary>
        Public Sub Quit()
        End Sub

    End Class

    Public Class Workbook

        Friend ReadOnly Pasta As IWorkbook
        Friend ReadOnly Formatador As DataFormatter

        Friend Sub New(ByVal pasta As IWorkbook)
            Me.Pasta = pasta
            ' O texto segue a cultura atual, como o Excel segue a do sistema; o formato de data
            ' curta embutido (14) mostra a data curta da cultura.
            Formatador = New DataFormatter(CultureInfo.CurrentCulture)
            Formatador.UseCachedValuesForFormulaCells = True
            Formatador.AddFormat("m/d/yy", New SimpleDateFormat(CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern))
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        ''' <summary>Fecha a pasta; o stand-in só lê, então nada é salvo.</summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            Pasta.Close()
        End Sub

    End Class

    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly pasta As Workbook

        Friend Sub New(ByVal pasta As Workbook)
            Me.pasta = pasta
        End Sub

        ''' <summary>Planilha pela posição, começando em 1.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
            Get
                Return New Worksheet(pasta, pasta.Pasta.GetSheetAt(Index - 1))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim lista As New List(Of Worksheet)
            For i As Integer = 1 To pasta.Pasta.NumberOfSheets
                lista.Add(Item(i))
            Next
            Return lista.GetEnumerator()
        End Function

    End Class

    Public Class Worksheet

        Friend ReadOnly Pasta As Workbook
        Friend ReadOnly Folha As ISheet

        Friend Sub New(ByVal pasta As Workbook, ByVal folha As ISheet)
            Me.Pasta = pasta
            Me.Folha = folha
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Folha.SheetName
            End Get
        End Property

        ''' <summary>Todas as linhas da planilha (65.536 no .xls).</summary>
        Public ReadOnly Property Rows As Range
            Get
                Dim versao As NPOI.SS.SpreadsheetVersion = Pasta.Pasta.SpreadsheetVersion
                Return New Range(Me, 0, 0, versao.MaxRows, versao.MaxColumns, True)
            End Get
        End Property

    End Class

    ''' <summary>Área de células (linha e coluna em base zero); PorLinhas = coleção de linhas (Rows).</summary>
    Public Class Range
        Implements IEnumerable

        Private ReadOnly planilha As Worksheet
        Private ReadOnly linha, coluna, linhas, colunas As Integer
        Private ReadOnly porLinhas As Boolean

        Friend Sub New(ByVal planilha As Worksheet, ByVal linha As Integer, ByVal coluna As Integer, ByVal linhas As Integer, ByVal colunas As Integer, ByVal porLinhas As Boolean)
            Me.planilha = planilha
            Me.linha = linha
            Me.coluna = coluna
            Me.linhas = linhas
            Me.colunas = colunas
            Me.porLinhas = porLinhas
        End Sub

        ''' <summary>N-ésima linha (em Rows) ou n-ésima célula, da esquerda para a direita e de cima para baixo; começa em 1.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Range
            Get
                If porLinhas Then Return New Range(planilha, linha + Index - 1, coluna, 1, colunas, False)
                Return New Range(planilha, linha + (Index - 1) \ colunas, coluna + (Index - 1) Mod colunas, 1, 1, False)
            End Get
        End Property

        ''' <summary>As mesmas células, indexadas uma a uma.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(planilha, linha, coluna, linhas, colunas, False)
            End Get
        End Property

        ''' <summary>Texto exibido da primeira célula ("" se vazia).</summary>
        Public ReadOnly Property Text As String
            Get
                Dim row As IRow = planilha.Folha.GetRow(linha)
                If row Is Nothing Then Return ""
                Dim cell As ICell = row.GetCell(coluna)
                If cell Is Nothing Then Return ""
                Return planilha.Pasta.Formatador.FormatCellValue(cell)
            End Get
        End Property

        Public Iterator Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim total As Long = If(porLinhas, linhas, CLng(linhas) * colunas)
            For i As Long = 1 To total
                Yield Item(CInt(i))
            Next
        End Function

    End Class

End Namespace
