' Stand-in for GemBox.Spreadsheet (a paid library that can't be had here). Only the members the
' program calls: the workbook is kept in memory and SaveXls writes a real .xls (BIFF8) through
' NPOI, with sheets, values, merges, fonts, solid fills, number formats and fitted column widths.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace GemBox.Spreadsheet

    Public NotInheritable Class SpreadsheetInfo

        ''' <summary>Texto da licença; só é guardado.</summary>
        Friend Shared Licenca As String

        Public Shared Sub SetLicense(ByVal serialKey As String)
            Licenca = serialKey
        End Sub

    End Class

    Public Class ExcelFile

        Public Property DefaultFontName As String = "Arial"
        ''' <summary>Tamanho padrão em pontos.</summary>
        Public Property DefaultFontSize As Integer = 10
        Public ReadOnly Property Worksheets As New ExcelWorksheetCollection

        ''' <summary>Grava a pasta no formato .xls (BIFF8).</summary>
        Public Sub SaveXls(ByVal fileName As String)
            Dim wb As New HSSFWorkbook
            Dim fontePadrao As IFont = wb.GetFontAt(0)
            fontePadrao.FontName = DefaultFontName
            fontePadrao.FontHeightInPoints = DefaultFontSize
            Dim estilos As New Dictionary(Of String, ICellStyle)
            Dim fontes As New Dictionary(Of String, IFont)
            Dim cores As New Dictionary(Of Integer, Short)
            Dim proximaCor As Short = 63

            For Each planilha As ExcelWorksheet In Worksheets.Lista
                Dim sh As ISheet = wb.CreateSheet(planilha.Name)

                For Each par As KeyValuePair(Of Long, ExcelCell) In planilha.Celulas
                    Dim lin As Integer = CInt(par.Key \ 65536)
                    Dim col As Integer = CInt(par.Key Mod 65536)
                    Dim row As IRow = If(sh.GetRow(lin), sh.CreateRow(lin))
                    Dim cell As ICell = row.CreateCell(col)
                    Dim celula As ExcelCell = par.Value
                    Dim valor As Object = celula.Value

                    If valor Is Nothing OrElse TypeOf valor Is DBNull Then
                        ' célula vazia, só com estilo
                    ElseIf TypeOf valor Is String Then
                        cell.SetCellValue(CStr(valor))
                    ElseIf TypeOf valor Is Boolean Then
                        cell.SetCellValue(CBool(valor))
                    ElseIf TypeOf valor Is DateTime Then
                        cell.SetCellValue(CDate(valor))
                    ElseIf IsNumeric(valor) Then
                        cell.SetCellValue(CDbl(valor))
                    Else
                        cell.SetCellValue(valor.ToString)
                    End If

                    ' Datas sem formato recebem o formato de data curta.
                    Dim formato As String = celula.Estilo.NumberFormat
                    If formato = "" AndAlso TypeOf valor Is DateTime Then formato = "m/d/yy"

                    Dim nomeFonte As String = If(celula.Estilo.Font.Name, DefaultFontName)
                    Dim tamanho As Integer = If(celula.Estilo.Font.Size > 0, celula.Estilo.Font.Size, DefaultFontSize * 20)
                    Dim negrito As Boolean = celula.Estilo.Font.Weight >= ExcelFont.BoldWeight
                    Dim cor As Color = celula.Estilo.FillPattern.Cor
                    Dim temCor As Boolean = celula.Estilo.FillPattern.Solido

                    If formato = "" AndAlso Not temCor AndAlso Not negrito AndAlso nomeFonte = DefaultFontName AndAlso tamanho = DefaultFontSize * 20 Then
                        Continue For
                    End If

                    Dim chave As String = nomeFonte & "|" & tamanho & "|" & negrito & "|" & temCor & "|" & cor.ToArgb() & "|" & formato
                    Dim estilo As ICellStyle = Nothing
                    If Not estilos.TryGetValue(chave, estilo) Then
                        estilo = wb.CreateCellStyle()

                        Dim chaveFonte As String = nomeFonte & "|" & tamanho & "|" & negrito
                        Dim fonte As IFont = Nothing
                        If Not fontes.TryGetValue(chaveFonte, fonte) Then
                            fonte = wb.CreateFont()
                            fonte.FontName = nomeFonte
                            fonte.FontHeight = tamanho
                            fonte.IsBold = negrito
                            fontes.Add(chaveFonte, fonte)
                        End If
                        estilo.SetFont(fonte)

                        If temCor Then
                            ' A paleta do .xls tem 56 cores: usa a igual ou troca uma posição pela cor pedida.
                            Dim indice As Short
                            If Not cores.TryGetValue(cor.ToArgb(), indice) Then
                                Dim paleta As HSSFPalette = wb.GetCustomPalette()
                                Dim existente As NPOI.HSSF.Util.HSSFColor = paleta.FindColor(cor.R, cor.G, cor.B)
                                If existente IsNot Nothing Then
                                    indice = existente.Indexed
                                Else
                                    indice = proximaCor
                                    paleta.SetColorAtIndex(indice, cor.R, cor.G, cor.B)
                                    proximaCor -= 1S
                                End If
                                cores.Add(cor.ToArgb(), indice)
                            End If
                            estilo.FillForegroundColor = indice
                            estilo.FillPattern = FillPattern.SolidForeground
                        End If

                        If formato <> "" Then estilo.DataFormat = wb.CreateDataFormat().GetFormat(formato)
                        estilos.Add(chave, estilo)
                    End If
                    cell.CellStyle = estilo
                Next

                For Each area As CellRange In planilha.Mescladas
                    sh.AddMergedRegion(New CellRangeAddress(area.PrimeiraLinha, area.UltimaLinha, area.PrimeiraColuna, area.UltimaColuna))
                Next

                For Each col As Integer In planilha.ColunasAjustar
                    sh.AutoSizeColumn(col)
                Next
            Next

            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
        End Sub

    End Class

    Public Class ExcelWorksheetCollection

        Friend ReadOnly Lista As New List(Of ExcelWorksheet)

        Public Function Add(ByVal worksheetName As String) As ExcelWorksheet
            Dim planilha As New ExcelWorksheet(worksheetName)
            Lista.Add(planilha)
            Return planilha
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As ExcelWorksheet
            Get
                For Each planilha As ExcelWorksheet In Lista
                    If String.Equals(planilha.Name, name, StringComparison.OrdinalIgnoreCase) Then Return planilha
                Next
                Throw New ArgumentException("Planilha não encontrada: " & name)
            End Get
        End Property

    End Class

    Public Class ExcelWorksheet

        Public ReadOnly Property Name As String
        Public ReadOnly Property Cells As CellRange
        Public ReadOnly Property Columns As ExcelColumnCollection

        ''' <summary>Células usadas; chave = linha * 65536 + coluna (base zero).</summary>
        Friend ReadOnly Celulas As New SortedDictionary(Of Long, ExcelCell)
        Friend ReadOnly Mescladas As New List(Of CellRange)
        Friend ReadOnly ColunasAjustar As New List(Of Integer)

        Friend Sub New(ByVal nome As String)
            Name = nome
            Cells = New CellRange(Me, 0, 0, 65535, 255)
            Columns = New ExcelColumnCollection(Me)
        End Sub

        Friend Function Celula(ByVal linha As Integer, ByVal coluna As Integer) As ExcelCell
            Dim chave As Long = CLng(linha) * 65536 + coluna
            Dim c As ExcelCell = Nothing
            If Not Celulas.TryGetValue(chave, c) Then
                c = New ExcelCell
                Celulas.Add(chave, c)
            End If
            Return c
        End Function

    End Class

    ''' <summary>Área retangular de células; índices de linha e coluna começam em zero.</summary>
    Public Class CellRange

        Private ReadOnly planilha As ExcelWorksheet
        Friend ReadOnly PrimeiraLinha, PrimeiraColuna, UltimaLinha, UltimaColuna As Integer
        Private mesclada As Boolean

        Friend Sub New(ByVal planilha As ExcelWorksheet, ByVal linha1 As Integer, ByVal coluna1 As Integer, ByVal linha2 As Integer, ByVal coluna2 As Integer)
            Me.planilha = planilha
            PrimeiraLinha = linha1
            PrimeiraColuna = coluna1
            UltimaLinha = linha2
            UltimaColuna = coluna2
        End Sub

        ''' <summary>Célula pelo nome, por exemplo "A1", relativa ao início da área.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As ExcelCell
            Get
                Dim ref As New CellReference(name)
                Return Item(ref.Row, ref.Col)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As ExcelCell
            Get
                Return planilha.Celula(PrimeiraLinha + row, PrimeiraColuna + column)
            End Get
        End Property

        ''' <summary>Sub-área entre duas células pelo nome, por exemplo "A1", "Z1".</summary>
        Public Function GetSubrange(ByVal firstCell As String, ByVal lastCell As String) As CellRange
            Dim ref1 As New CellReference(firstCell)
            Dim ref2 As New CellReference(lastCell)
            Return New CellRange(planilha, PrimeiraLinha + ref1.Row, PrimeiraColuna + ref1.Col, PrimeiraLinha + ref2.Row, PrimeiraColuna + ref2.Col)
        End Function

        Public Property Merged As Boolean
            Get
                Return mesclada
            End Get
            Set(ByVal value As Boolean)
                If value = mesclada Then Return
                mesclada = value
                If value Then planilha.Mescladas.Add(Me) Else planilha.Mescladas.Remove(Me)
            End Set
        End Property

    End Class

    Public Class ExcelCell

        Public Property Value As Object

        Friend ReadOnly Estilo As New CellStyle

        Public ReadOnly Property Style As CellStyle
            Get
                Return Estilo
            End Get
        End Property

    End Class

    Public Class CellStyle

        Public ReadOnly Property Font As New ExcelFont
        Public ReadOnly Property FillPattern As New ExcelFillPattern
        Public Property NumberFormat As String = ""

    End Class

    Public Class ExcelFont

        Public Const BoldWeight As Integer = 700

        Public Property Weight As Integer = 400
        ''' <summary>Nothing = fonte padrão da pasta.</summary>
        Public Property Name As String
        ''' <summary>Em vigésimos de ponto (20 * 11 = 11 pt); 0 = tamanho padrão da pasta.</summary>
        Public Property Size As Integer

    End Class

    Public Class ExcelFillPattern

        Friend Solido As Boolean
        Friend Cor As Color

        ''' <summary>Preenchimento sólido com a cor dada.</summary>
        Public Sub SetSolid(ByVal fillColor As Color)
            Solido = True
            Cor = fillColor
        End Sub

    End Class

    Public Class ExcelColumnCollection

        Private ReadOnly planilha As ExcelWorksheet

        Friend Sub New(ByVal planilha As ExcelWorksheet)
            Me.planilha = planilha
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ExcelColumn
            Get
                Return New ExcelColumn(planilha, index)
            End Get
        End Property

    End Class

    Public Class ExcelColumn

        Private ReadOnly planilha As ExcelWorksheet
        Private ReadOnly indice As Integer

        Friend Sub New(ByVal planilha As ExcelWorksheet, ByVal indice As Integer)
            Me.planilha = planilha
            Me.indice = indice
        End Sub

        ''' <summary>Ajusta a largura da coluna ao conteúdo (feito ao gravar, sobre as células não mescladas).</summary>
        Public Sub AutoFit()
            ' Unlike GemBox.Spreadsheet, whose AutoFit sets the column width from the cells'
            ' content when it is called, this stub only records the column index, so the width is
            ' fitted in SaveXls from whatever the cells hold when the file is written, including
            ' values set after this call.
            If Not planilha.ColunasAjustar.Contains(indice) Then planilha.ColunasAjustar.Add(indice)
        End Sub

    End Class

End Namespace
