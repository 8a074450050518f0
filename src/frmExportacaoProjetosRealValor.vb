' Exports project data for a date range into an Excel workbook, driven by two buttons and two date
' pickers. Exportar asks for a folder, builds a timestamped .xls path and adds four named
' worksheets. It fills each sheet in turn: two merged title rows, a header row taken from the
' query's column aliases, then one row per record. Everything shares one ADODB recordset, which
' each section closes before the next query reuses it. The load handler presets the pickers to the
' previous calendar year, and the two queries that read real data filter on those picker dates.
Imports System.Windows.Forms
Imports GemBox.Spreadsheet

''' <summary>
''' Form with date pickers dtInicial/dtFinal, a folder dialog and Exportar/Fechar buttons; all
''' export work runs synchronously on the UI thread inside Exportar.
''' </summary>
Public Class frmExportacaoProjetosRealValor

    ''' <summary>
    ''' Starts the whole export. The form stays unresponsive until the file is saved and the
    ''' confirmation box is closed.
    ''' </summary>
    Private Sub btExportar_Click(sender As System.Object, e As System.EventArgs) Handles btExportar.Click
        Exportar()
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds every sheet in a fixed order (projects, third-party services, COM branch connections,
    ''' COM meters), then saves once at the end. No file is written if the dialog is cancelled.
    ''' </summary>
    Private Sub Exportar()
        ' These four names are used both to create the worksheets and to look them up again by
        ' name, so each string must match in both places.
        Dim planilhaProjetos As String = "Planilha de projetos"
        Dim planilhaServicosTerceiros As String = "Serviços de terceiros"
        Dim planilhaComRamais As String = "COM Ramais de Ligação"
        Dim planilhaComMedidores As String = "COM de Medidores"
        Dim caminhoPlanilhaExcel As String = ""

        ' Cancelling the dialog returns before any query runs, so nothing is exported.
        If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Prepara o nome do arquivo a ser exportado
            caminhoPlanilhaExcel = FolderBrowserDialog1.SelectedPath.ToString & "\Projetos " & Format(Now, "yyyyMMdd") & " " & Format(Now, "HHmmss") & ".xls"
        Else
            Return
        End If

        Dim strSQL As String = ""
        ' One recordset serves all four queries; each section closes it after reading so that the
        ' next Consultar call can fill it again.
        Dim RS As New ADODB.Recordset

        Dim linIni As Double = 1
        Dim colIni As Double = 0

        ' Cria o arquivo de planilha
        Dim ef As ExcelFile = New ExcelFile
        ' Workbook-wide defaults; the cells styled below also set Calibri explicitly.
        ef.DefaultFontName = "Calibri"
        ef.DefaultFontSize = 11

        ' Sheets appear as tabs in the order they are added here.
        ef.Worksheets.Add(planilhaProjetos)
        ef.Worksheets.Add(planilhaServicosTerceiros)
        ef.Worksheets.Add(planilhaComRamais)
        ef.Worksheets.Add(planilhaComMedidores)

        '============================================================================
        'Planilha de Projetos
        '============================================================================
        ef.Worksheets(planilhaProjetos).Cells.GetSubrange("A1", "Z1").Merged = True
        ' A1 and A2 are merged across A:Z, which is exactly the width of the 26-column project
        ' query below.
        ef.Worksheets(planilhaProjetos).Cells("A1").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaProjetos).Cells("A1").Style.Font.Name = "Calibri"
        ' GemBox font sizes are in twentieths of a point, so 20 * 11 = 220 gives 11 pt.
        ef.Worksheets(planilhaProjetos).Cells("A1").Style.Font.Size = 20 * 11
        ' The company name from strRazaoSocial is upper-cased into the title; every sheet repeats
        ' this same first title row.
        ef.Worksheets(planilhaProjetos).Cells("A1").Value = "SOLICITAÇÃO DE INFORMAÇÕES BRR - " & UCase(strRazaoSocial)

        ef.Worksheets(planilhaProjetos).Cells.GetSubrange("A2", "Z2").Merged = True
        ef.Worksheets(planilhaProjetos).Cells("A2").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaProjetos).Cells("A2").Style.Font.Name = "Calibri"
        ef.Worksheets(planilhaProjetos).Cells("A2").Style.Font.Size = 20 * 11
        ef.Worksheets(planilhaProjetos).Cells("A2").Value = "BASE DE PROJETOS"

        'Monta SQL da planilha
        strSQL = "SELECT "
        strSQL &= "  `co`.`sub_ordem` AS `Nº do Projeto/ODI`, "
        strSQL &= "  `descr_detalhada` AS `Descrição do Projeto/ODI`, "
        ' An empty literal aliased as a column yields a header with a blank cell on every row;
        ' several columns in these queries exist only for their header.
        strSQL &= "  '' AS `Tipologia da instalação`, "
        strSQL &= "  `tipo_obra` AS `Tipo da obra`, "
        strSQL &= "  '' AS `Manutenção (M) / Investimento (I)`, "
        ' Sums material values per order and treats NULL as 0 before rounding to 2 decimals; for
        ' example, values 10.25, NULL and 4.5 give 14.75.
        strSQL &= "  ROUND(SUM(COALESCE(mu.`valor_uc`, 0)), 2) AS `UC`, "
        strSQL &= "  ROUND(SUM(COALESCE(mu.`valor_com`, 0)), 2) AS `COM`, "
        strSQL &= "  '' AS `Projeto`, "
        strSQL &= "  '' AS `Montagem`, "
        strSQL &= "  '' AS `Frete`, "
        strSQL &= "  '' AS `Engenharia/Supervisão`, "
        strSQL &= "  '' AS `Projeto`, "
        strSQL &= "  '' AS `Montagem`, "
        strSQL &= "  '' AS `Frete`, "
        strSQL &= "  '' AS `Engenharia/Supervisão`, "
        strSQL &= "  '' AS `RAC`, "
        ' JOA is not aggregated and only has NULL replaced with 0; under GROUP BY it takes a value
        ' from the group's rows.
        strSQL &= "  COALESCE(`joa`, 0) AS `JOA`, "
        strSQL &= "  '' AS `Outros`, "
        strSQL &= "  ROUND(SUM(COALESCE(`valor_ca`, 0)), 2) AS `Total CA`, "
        strSQL &= "  '' AS `Total projeto`, "
        strSQL &= "  `co`.`dt_inicio` AS `Data início do projeto`, "
        strSQL &= "  `acoc_dt_energizacao` AS `Data energização`, "
        ' A missing immobilization date is replaced by the literal '0000-00-00', so the cell shows
        ' that text rather than staying empty.
        strSQL &= "  COALESCE(`mu`.`data_imobilizacao`, '0000-00-00') AS `Data unitização`, "
        strSQL &= "  '' AS `% OE`, "
        strSQL &= "  '' AS `PLPT (Tranche ou N/A)`, "
        strSQL &= "  '' AS `Nº unidade consumidora` "
        ' The LEFT JOIN keeps material rows that match no 'ODI' order; their co columns are NULL,
        ' so they all fall into one group whose order number is empty.
        strSQL &= "FROM cad_material_unitizado mu LEFT JOIN cad_ordem co ON (co.`modelo_ordem` = 'ODI' AND co.`cod_ordem` = mu.`cod_ordem` AND co.`sub_ordem` = mu.`sub_ordem`) "
        ' Data de emissão do acoc
        strSQL &= "WHERE `acoc_dt_emissao` BETWEEN '" & Format(dtInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(dtFinal.Value, "yyyy-MM-dd") & "' "

        ' Gives one output row per order. The WHERE filter above compares against yyyy-MM-dd
        ' strings from the pickers, and BETWEEN includes both ends.
        strSQL &= "GROUP BY `co`.`modelo_ordem`, `co`.`cod_ordem`, `co`.`sub_ordem` "

        ' If Consultar returns False, the sheet keeps only its two title rows and the export
        ' continues with the next sheet.
        If Consultar(strSQL, RS, True, False) Then
            ' Data starts at zero-based row index 4, right under the header at index 3. With
            ' titles at indices 0 and 1, index 2 stays empty.
            Dim lIne As Integer = 4
            Dim CCol As Integer = 0

            ' Header text is each field's Name, which is the SQL alias, so renaming an alias
            ' renames the spreadsheet column.
            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaProjetos).Cells(3, c + CCol).Value = RS(c).Name
                ' Indices 0–18 are gray and the rest blue. In this 26-column query, the first 19
                ' columns through Total CA are gray, and Total projeto (column T) onward is blue.
                If c < 19 Then
                    ef.Worksheets(planilhaProjetos).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightGray)
                Else
                    ef.Worksheets(planilhaProjetos).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightBlue)
                End If

                ef.Worksheets(planilhaProjetos).Cells(3, c + CCol).Style.Font.Weight = ExcelFont.BoldWeight
                ef.Worksheets(planilhaProjetos).Cells(3, c + CCol).Style.Font.Name = "Calibri"
                ef.Worksheets(planilhaProjetos).Cells(3, c + CCol).Style.Font.Size = 20 * 11
            Next

            'Inicia o preenchimento das linhas de dados (A linha 1 e 2 é ocupada com o Título e a linha 3 é o cabeçalho)
            For r As Integer = 0 To RS.RecordCount - 1
                ' r picks the output row while the recordset moves forward one record per pass
                ' through MoveNext at the end of the outer loop.
                For c As Integer = 0 To RS.Fields.Count - 1
                    ' Formatting is chosen by the ADO field type, so changing a column's SQL type
                    ' changes how its cell is written.
                    Select Case RS(c).Type
                        Case ADODB.DataTypeEnum.adDate, ADODB.DataTypeEnum.adDBTimeStamp
                            ' NULL dates leave the cell empty; other dates are written as
                            ' dd/MM/yyyy text, not as Excel dates.
                            If Not IsDBNull(RS(c).Value) Then
                                ef.Worksheets(planilhaProjetos).Cells(r + lIne, c + CCol).Value = Format(RS(c).Value, "dd/MM/yyyy")
                            End If

                        ' Currency fields keep their numeric value and only gain a display format,
                        ' so the cells still work in formulas.
                        Case ADODB.DataTypeEnum.adCurrency
                            'Formata um número de ponto flutuante com no mínimo 2 inteiros e duas decimais
                            ef.Worksheets(planilhaProjetos).Cells(r + lIne, c + CCol).Style.Font.Name = "Calibri"
                            ef.Worksheets(planilhaProjetos).Cells(r + lIne, c + CCol).Style.Font.Size = 20 * 11

                            ' For example, 1234567.5 displays as 1,234,567.50; the final 0 before
                            ' the decimal point makes 0.5 show as 0.50.
                            ef.Worksheets(planilhaProjetos).Cells(r + lIne, c + CCol).Style.NumberFormat = "###,###,###,##0.00"
                            ef.Worksheets(planilhaProjetos).Cells(r + lIne, c + CCol).Value = RS(c).Value

                        Case Else
                            ' Removing CR and LF keeps each value on one line. The result is
                            ' always a String (NULL gives ""), so numbers that reach this branch
                            ' are stored as text.
                            ef.Worksheets(planilhaProjetos).Cells(r + lIne, c + CCol).Value = Trim(Replace(Replace(RS(c).Value.ToString, vbCr, ""), vbLf, ""))

                    End Select
                Next
                ' MoveNext must stay after the inner loop so that every column of a record is read
                ' before advancing.
                RS.MoveNext()

            Next

            ' AutoFit runs after all rows are written so column widths fit both the header and the
            ' data.
            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaProjetos).Columns(c).AutoFit()
            Next

            RS.Close()
        End If

        '============================================================================
        'Planilha de Serviços de terceiros
        '============================================================================
        ef.Worksheets(planilhaServicosTerceiros).Cells.GetSubrange("A1", "Z1").Merged = True
        ' Same two-row title layout as the project sheet, with a different subtitle in A2.
        ef.Worksheets(planilhaServicosTerceiros).Cells("A1").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaServicosTerceiros).Cells("A1").Style.Font.Name = "Calibri"
        ef.Worksheets(planilhaServicosTerceiros).Cells("A1").Style.Font.Size = 20 * 11
        ef.Worksheets(planilhaServicosTerceiros).Cells("A1").Value = "SOLICITAÇÃO DE INFORMAÇÕES BRR - " & UCase(strRazaoSocial)

        ef.Worksheets(planilhaServicosTerceiros).Cells.GetSubrange("A2", "Z2").Merged = True
        ef.Worksheets(planilhaServicosTerceiros).Cells("A2").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaServicosTerceiros).Cells("A2").Style.Font.Name = "Calibri"
        ef.Worksheets(planilhaServicosTerceiros).Cells("A2").Style.Font.Size = 20 * 11
        ef.Worksheets(planilhaServicosTerceiros).Cells("A2").Value = "BASE DE PROJETOS - SERVIÇOS DE TERCEIROS"

        'Monta SQL da planilha
        strSQL = "SELECT "
        ' This query has no FROM clause, so it returns a single row of empty strings: the sheet
        ' gets headers plus one blank data row.
        strSQL &= "  '' AS `Nº do Projeto/ODI`,"
        strSQL &= "  '' AS `Descrição do Projeto/ODI`,"
        strSQL &= "  '' AS `Código do serviço`,"
        strSQL &= "  '' AS `Descrição do serviço`,"
        strSQL &= "  '' AS `Data`,"
        strSQL &= "  '' AS `Qtd de serviço executado`,"
        strSQL &= "  '' AS `Unidade de medida`,"
        strSQL &= "  '' AS `Qtd unitária de US (unidade de serviço) para execução do serviço`,"
        strSQL &= "  '' AS `Valor da US (R$)`,"
        strSQL &= "  '' AS `Valor pago (R$)` "

        ' With only 10 columns, every header index is below 19, so all headers on this sheet are
        ' gray.
        If Consultar(strSQL, RS, True, False) Then
            Dim lIne As Integer
            Dim CCol As Integer = 0

            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaServicosTerceiros).Cells(3, c + CCol).Value = RS(c).Name
                If c < 19 Then
                    ef.Worksheets(planilhaServicosTerceiros).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightGray)
                Else
                    ef.Worksheets(planilhaServicosTerceiros).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightBlue)
                End If
                ef.Worksheets(planilhaServicosTerceiros).Cells(3, c + CCol).Style.Font.Weight = ExcelFont.BoldWeight
                ef.Worksheets(planilhaServicosTerceiros).Cells(3, c + CCol).Style.Font.Name = "Calibri"
                ef.Worksheets(planilhaServicosTerceiros).Cells(3, c + CCol).Style.Font.Size = 20 * 11
            Next

            'Inicia o preenchimento das linhas de dados (A linha 1 e 2 é ocupada com o Título e a linha 3 é o cabeçalho)
            lIne = 4
            For r As Integer = 0 To RS.RecordCount - 1
                For c As Integer = 0 To RS.Fields.Count - 1
                    Select Case RS(c).Type
                        Case ADODB.DataTypeEnum.adDate, ADODB.DataTypeEnum.adDBTimeStamp
                            'Converte para dd/mm/yyyy para ficar fácil a interpretação
                            'Se o campo for DBNull então retorna uma String vazia
                            ef.Worksheets(planilhaServicosTerceiros).Cells(r + lIne, c).Value = Format(RS(c).Value, "dd/MM/yyyy")

                        Case Else
                            ' Unlike the project sheet, the raw field value is passed to Replace
                            ' without ToString, and writes here use column c without the CCol
                            ' offset.
                            ef.Worksheets(planilhaServicosTerceiros).Cells(r + lIne, c).Value = Trim(Replace(Replace(RS(c).Value, vbCr, ""), vbLf, ""))

                    End Select

                Next
                RS.MoveNext()

            Next

            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaServicosTerceiros).Columns(c).AutoFit()
            Next

            RS.Close()
        End If

        '============================================================================
        'Planilha COM Ramais de Ligação
        '============================================================================
        ef.Worksheets(planilhaComRamais).Cells.GetSubrange("A1", "Z1").Merged = True
        ' Same title layout again for the branch-connection sheet.
        ef.Worksheets(planilhaComRamais).Cells("A1").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaComRamais).Cells("A1").Style.Font.Name = "Calibri"
        ef.Worksheets(planilhaComRamais).Cells("A1").Style.Font.Size = 20 * 11
        ef.Worksheets(planilhaComRamais).Cells("A1").Value = "SOLICITAÇÃO DE INFORMAÇÕES BRR - " & UCase(strRazaoSocial)

        ef.Worksheets(planilhaComRamais).Cells.GetSubrange("A2", "Z2").Merged = True
        ef.Worksheets(planilhaComRamais).Cells("A2").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaComRamais).Cells("A2").Style.Font.Name = "Calibri"
        ef.Worksheets(planilhaComRamais).Cells("A2").Style.Font.Size = 20 * 11
        ef.Worksheets(planilhaComRamais).Cells("A2").Value = "BASE DE PROJETOS - COM RAMAIS DE LIGAÇÃO"

        'Monta SQL da planilha
        strSQL = "SELECT "
        ' Every column here is an empty literal and there is no FROM, so the result is one blank
        ' row under 10 headers. Several aliases repeat the same text, and each still becomes its
        ' own header cell.
        strSQL &= "  '' AS `Código do ramal`, "
        strSQL &= "  '' AS `Descrição detalhada da UC`, "
        strSQL &= "  '' AS `COM 1 - qtde utilizada por ramal`, "
        strSQL &= "  '' AS `valor unitário estoque (R$)`, "
        strSQL &= "  '' AS `COM 2 - qtde utilizada por ramal`, "
        strSQL &= "  '' AS `valor unitário estoque (R$)`, "
        strSQL &= "  '' AS `COM 3 - qtde utilizada por ramal`, "
        strSQL &= "  '' AS `valor unitário estoque (R$)`, "
        strSQL &= "  '' AS `COM 4 - qtde utilizada por ramal`, "
        strSQL &= "  '' AS `valor unitário estoque (R$)` "

        ' Follows the same header, fill and autofit sequence as the services sheet.
        If Consultar(strSQL, RS, True, False) Then
            Dim lIne As Integer
            Dim CCol As Integer = 0

            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaComRamais).Cells(3, c + CCol).Value = RS(c).Name
                If c < 19 Then
                    ef.Worksheets(planilhaComRamais).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightGray)
                Else
                    ef.Worksheets(planilhaComRamais).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightBlue)
                End If
                ef.Worksheets(planilhaComRamais).Cells(3, c + CCol).Style.Font.Weight = ExcelFont.BoldWeight
                ef.Worksheets(planilhaComRamais).Cells(3, c + CCol).Style.Font.Name = "Calibri"
                ef.Worksheets(planilhaComRamais).Cells(3, c + CCol).Style.Font.Size = 20 * 11
            Next

            'Inicia o preenchimento das linhas de dados (A linha 1 e 2 é ocupada com o Título e a linha 3 é o cabeçalho)
            lIne = 4
            For r As Integer = 0 To RS.RecordCount - 1
                For c As Integer = 0 To RS.Fields.Count - 1
                    Select Case RS(c).Type
                        Case ADODB.DataTypeEnum.adDate, ADODB.DataTypeEnum.adDBTimeStamp
                            'Converte para dd/mm/yyyy para ficar fácil a interpretação
                            'Se o campo for DBNull então retorna uma String vazia
                            ef.Worksheets(planilhaComRamais).Cells(r + lIne, c).Value = Format(RS(c).Value, "dd/MM/yyyy")

                        Case Else
                            ef.Worksheets(planilhaComRamais).Cells(r + lIne, c).Value = Trim(Replace(Replace(RS(c).Value, vbCr, ""), vbLf, ""))

                    End Select

                Next
                RS.MoveNext()

            Next

            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaComRamais).Columns(c).AutoFit()
            Next

            RS.Close()
        End If

        '============================================================================
        'Planilha COM de Medidores
        '============================================================================
        ef.Worksheets(planilhaComMedidores).Cells.GetSubrange("A1", "Z1").Merged = True
        ' Title block for the meters sheet, the last one filled before saving.
        ef.Worksheets(planilhaComMedidores).Cells("A1").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaComMedidores).Cells("A1").Style.Font.Name = "Calibri"
        ef.Worksheets(planilhaComMedidores).Cells("A1").Style.Font.Size = 20 * 11
        ef.Worksheets(planilhaComMedidores).Cells("A1").Value = "SOLICITAÇÃO DE INFORMAÇÕES BRR - " & UCase(strRazaoSocial)

        ef.Worksheets(planilhaComMedidores).Cells.GetSubrange("A2", "Z2").Merged = True
        ef.Worksheets(planilhaComMedidores).Cells("A2").Style.Font.Weight = ExcelFont.BoldWeight
        ef.Worksheets(planilhaComMedidores).Cells("A2").Style.Font.Name = "Calibri"
        ef.Worksheets(planilhaComMedidores).Cells("A2").Style.Font.Size = 20 * 11
        ef.Worksheets(planilhaComMedidores).Cells("A2").Value = "BASE DE PROJETOS - COM DE MEDIDORES"

        'Monta SQL da planilha
        strSQL = "SELECT "
        ' Unlike the two previous sheets, this query reads real rows: one per material record that
        ' passes the filter, with no grouping.
        strSQL &= "  `id_material` AS `Código do medidor`, "
        strSQL &= "  `descricao_completa` AS `Descrição detalhada do medidor`, "
        strSQL &= "  '' AS `Tipologia`, "
        strSQL &= "  '' AS `Tipo de medição (direta/indireta)`, "
        ' Takes only the first character of descricao_a3 as the phase value.
        strSQL &= "  LEFT(`descricao_a3`, 1) AS `Fases (mono, bi ou tri)`, "
        strSQL &= "  '' AS `COM 1 - qtde utilizada por medidor`, "
        strSQL &= "  '' AS `valor unitário em estoque (R$)`, "
        strSQL &= "  '' AS `COM 2 - qtde utilizada por medidor`, "
        strSQL &= "  '' AS `valor unitário estoque(R$)`, "
        strSQL &= "  '' AS `COM 3 - qtde utilizada por medidor`, "
        strSQL &= "  '' AS `valor unitário estoque (R$)`, "
        strSQL &= "  '' AS `COM 4 - qtde utilizada por medidor`, "
        strSQL &= "  '' AS `valor unitário estoque (R$)` "
        strSQL &= "FROM `cad_material_unitizado` "
        ' Restricts rows to a single tipo_uc code, as it stands in the query.
        strSQL &= "WHERE `tipo_uc` = 295 "
        ' The same picker range applies here, but to data_imobilizacao rather than the issue date
        ' used on the project sheet.
        strSQL &= "AND `data_imobilizacao` BETWEEN '" & Format(dtInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(dtFinal.Value, "yyyy-MM-dd") & "' "

        If Consultar(strSQL, RS, True, False) Then
            Dim lIne As Integer
            Dim CCol As Integer = 0

            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaComMedidores).Cells(3, c + CCol).Value = RS(c).Name
                ' With 13 columns, every header index is below 19, so every header on this sheet
                ' is gray.
                If c < 19 Then
                    ef.Worksheets(planilhaComMedidores).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightGray)
                Else
                    ef.Worksheets(planilhaComMedidores).Cells(3, c + CCol).Style.FillPattern.SetSolid(Color.LightBlue)
                End If
                ef.Worksheets(planilhaComMedidores).Cells(3, c + CCol).Style.Font.Weight = ExcelFont.BoldWeight
                ef.Worksheets(planilhaComMedidores).Cells(3, c + CCol).Style.Font.Name = "Calibri"
                ef.Worksheets(planilhaComMedidores).Cells(3, c + CCol).Style.Font.Size = 20 * 11
            Next

            'Inicia o preenchimento das linhas de dados (A linha 1 e 2 é ocupada com o Título e a linha 3 é o cabeçalho)
            lIne = 4
            For r As Integer = 0 To RS.RecordCount - 1
                For c As Integer = 0 To RS.Fields.Count - 1
                    Select Case RS(c).Type
                        Case ADODB.DataTypeEnum.adDate, ADODB.DataTypeEnum.adDBTimeStamp
                            'Converte para dd/mm/yyyy para ficar fácil a interpretação
                            'Se o campo for DBNull então retorna uma String vazia
                            ef.Worksheets(planilhaComMedidores).Cells(r + lIne, c).Value = Format(RS(c).Value, "dd/MM/yyyy")

                        Case Else
                            ef.Worksheets(planilhaComMedidores).Cells(r + lIne, c).Value = Trim(Replace(Replace(RS(c).Value, vbCr, ""), vbLf, ""))

                    End Select

                Next
                RS.MoveNext()

            Next

            For c As Integer = 0 To RS.Fields.Count - 1
                ef.Worksheets(planilhaComMedidores).Columns(c).AutoFit()
            Next

            RS.Close()
        End If

        ' Written in the legacy XLS format, which matches the .xls extension chosen earlier. A
        ' failure while saving raises here, and no success message appears.
        ef.SaveXls(caminhoPlanilhaExcel)
        ' The message shows the full path built from the chosen folder, so the user can find the
        ' file.
        MsgBox("Arquivo " & caminhoPlanilhaExcel & " gerado com sucesso.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Brings the owner form back to the front and disposes this form. On Error Resume Next keeps a
    ''' form opened without an owner, whose Owner is Nothing, from raising on close.
    ''' </summary>
    Private Sub frmExportacaoProjetosRealValor_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Defaults the range to the whole previous calendar year. In year N, the pickers become 1
    ''' January of N-1 and 31 December of N-1.
    ''' </summary>
    Private Sub frmExportacaoProjetosRealValor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dtInicial.Value = DateSerial(Now.Year - 1, 1, 1)
        dtFinal.Value = DateSerial(Now.Year - 1, 12, 31)
    End Sub
End Class
