Imports ADODB
Public Class frmImportarCustosExcel

    Dim dbConnection As New ADODB.Connection
    Dim dbCommand As New ADODB.Command
    ''' <summary>
    ''' Holds the SQL text that each step of Importar builds before handing it to Executar or
    ''' Consultar. Every new statement overwrites the previous one.
    ''' </summary>
    Dim pstrSQL As String

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The path changes only when the dialog is confirmed. Cancelling keeps the previous text,
        ' and Importar later opens that text with GetObject.
        If ofd.ShowDialog(Me) = DialogResult.OK Then txtDiretorio.Text = ofd.FileName
    End Sub

    ''' <summary>
    ''' Makes two passes over the worksheet named gstrModeloOrdem. The first pass deletes the
    ''' automatic lan_custo rows that match each spreadsheet line. The second pass checks each line
    ''' against cad_ordem and cad_classificacao, looks up the order type, and inserts the line.
    ''' Because of the delete pass, the same spreadsheet can be imported again without duplicating
    ''' entries, while manual entries stay in place. Progress and validation messages go to lvAcao
    ''' through AtualizarAcao.
    ''' </summary>
    Private Sub Importar()
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim rst1 As New ADODB.Recordset
        ' Data rows are read from spreadsheet row 3 onward, so rows 1 and 2 are never read as
        ' costs.
        Dim LinhaPlanilha As Integer = 3
        Dim strOrdem As String
        Dim strSubOrdem As String
        Dim strConta As String
        Dim strData As String
        Dim strComplemento As String
        Dim dblValor As Double
        Dim lngTipoCusto As Integer
        Dim lngTipoOrdem As Integer
        Dim strTitulo As String = ""
        Dim strErro As Boolean
        Dim strImportados As Integer = 0
        Dim oRow As Object


        Try
            ' GetObject opens the workbook at the given path. An empty or invalid path throws
            ' here. The exception is not caught in this method, but the Finally block still runs.
            oBooks = GetObject(txtDiretorio.Text)
            lvAcao.Items.Clear()
            Call AtualizarAcao("Início do processamento;")

            'Apaga os registro já importados desta planilha
            oSheet = oBooks.Worksheets(1)
            ' Only the sheet whose name equals gstrModeloOrdem is processed, and any other sheets
            ' are ignored. Excel sheet names are unique, so at most one sheet matches and
            ' LinhaPlanilha never carries over between sheets.
            For Each oPlanilha As Object In oBooks.Worksheets
                If oPlanilha.name = gstrModeloOrdem Then
                    Call AtualizarAcao("Excluindo os custos já importados desta planilha...")
                    ' The For Each only bounds the loop. The current row is addressed through
                    ' LinhaPlanilha, and the loop ends at the first row whose column B is blank. A
                    ' blank order cell in the middle of the data therefore stops processing of
                    ' every row below it.
                    For Each oLinha As Object In oPlanilha.Rows
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        If oRow.Cells(2).Text.ToString = "" Then Exit For
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strOrdem = oRow.Cells(2).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strSubOrdem = oRow.Cells(3).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strConta = oRow.Cells(4).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strData = oRow.Cells(5).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strComplemento = oRow.Cells(6).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        ' Column G text is converted implicitly to Double using the current
                        ' culture, and column H is converted to Integer. Text that cannot be
                        ' converted throws and aborts the whole import.
                        dblValor = oRow.Cells(7).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        lngTipoCusto = oRow.Cells(8).Text.ToString

                        ' Every column read from the row must match, so only an identical entry is
                        ' removed, and lancto_manual = 0 leaves manual entries alone. The value is
                        ' written through Replace, which turns the culture's decimal comma into a
                        ' dot: 1234,5 becomes 1234.5. Double quotes are stripped from the
                        ' complement exactly as in the insert, so the stored and compared texts
                        ' agree.
                        pstrSQL = "DELETE FROM lan_custo " & _
                                "WHERE cod_ordem = """ & EscaparSQL(strOrdem) & """ " & _
                                "  AND sub_ordem = """ & EscaparSQL(strSubOrdem) & """ " & _
                                "  AND conta = """ & EscaparSQL(strConta) & """ " & _
                                "  AND data = """ & EscaparSQL(TratarData(strData)) & """ " & _
                                "  AND compl_hp = """ & EscaparSQL(strComplemento.Replace("""", "")) & """ " & _
                                "  AND valor = """ & Replace(dblValor, ",", ".") & """ " & _
                                "  AND cod_tipo_custo = """ & lngTipoCusto & """ " & _
                                "  AND lancto_manual = 0"
                        Call Executar(pstrSQL, True, 0, "")

                        LinhaPlanilha = LinhaPlanilha + 1
                    Next
                End If
            Next

            ' Reset so the import pass rereads the same rows from row 3 that the delete pass
            ' walked through.
            LinhaPlanilha = 3

            'Inicia a importação
            oSheet = oBooks.Worksheets(1)
            For Each oPlanilha As Object In oBooks.Worksheets
                If oPlanilha.name = gstrModeloOrdem Then
                    Call AtualizarAcao("Importando os custos...")
                    For Each oLinha As Object In oPlanilha.Rows
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        If oRow.Cells(2).Text.ToString = "" Then Exit For
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strOrdem = oRow.Cells(2).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strSubOrdem = oRow.Cells(3).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strConta = oRow.Cells(4).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strData = oRow.Cells(5).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        strComplemento = oRow.Cells(6).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        dblValor = oRow.Cells(7).Text.ToString
                        oRow = oPlanilha.Rows(LinhaPlanilha)
                        lngTipoCusto = oRow.Cells(8).Text.ToString
                        ' Reset for each row. Each check below runs only while this is still
                        ' False, so the first failure skips the remaining checks and the insert
                        ' for that row. The loop then continues with the next row.
                        strErro = False

                        'Contas
                        pstrSQL = "SELECT descricao " & _
                                "FROM cad_ordem " & _
                                "WHERE cod_ordem = """ & EscaparSQL(strOrdem) & """ " & _
                                "  AND sub_ordem = """ & EscaparSQL(strSubOrdem) & """ " & _
                                "  AND cod_conta = """ & EscaparSQL(strConta) & """ " & _
                                "  AND modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ "
                        ' rst1 is reused by all three queries, so each block closes it when it is
                        ' open before the next Consultar call.
                        Call Consultar(pstrSQL, rst1, True, False)
                        If rst1.RecordCount > 0 Then
                            ' The cad_ordem description becomes the title of the inserted entry.
                            ' When no order matches, the row is reported as not opened and is
                            ' skipped.
                            strTitulo = IIf(String.IsNullOrEmpty(rst1.Fields("descricao").Value.ToString), "", rst1.Fields("descricao").Value.ToString)
                        Else
                            Call AtualizarAcao("Ordem: " & strOrdem & " Sub-Ordem: " & strSubOrdem & " Conta: " & strConta & " não foi aberto. Verifique!")
                            strErro = True
                        End If
                        If rst1.State = ADODB.ObjectStateEnum.adStateOpen Then
                            rst1.Close()
                        End If

                        'Contas Classificação
                        If strErro = False Then
                            ' The row passes only if some classification for this order, sub-order
                            ' and model has an item listing this account. Otherwise it is reported
                            ' as not classified.
                            pstrSQL = "SELECT c.id_classificacao " & _
                                    "FROM cad_classificacao AS c, cad_classificacao_item AS i " & _
                                    "WHERE i.id_classificacao = c.id_classificacao " & _
                                    "  AND c.cod_ordem = """ & EscaparSQL(strOrdem) & """ " & _
                                    "  AND c.sub_ordem = """ & EscaparSQL(strSubOrdem) & """ " & _
                                    "  AND i.cod_conta = """ & EscaparSQL(strConta) & """ " & _
                                    "  AND c.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ "
                            Call Consultar(pstrSQL, rst1, True, False)
                            If rst1.RecordCount = 0 Then
                                Call AtualizarAcao("Ordem: " & strOrdem & " Sub-Ordem: " & strSubOrdem & " Conta: " & strConta & " não foi classificado. Verifique!")
                                strErro = True
                            End If
                            If rst1.State = ADODB.ObjectStateEnum.adStateOpen Then
                                rst1.Close()
                            End If
                        End If

                        'Tipo da Ordem
                        If strErro = False Then
                            ' The order code is matched against cod_tipo_ordem. A missing match
                            ' does not reject the row; it stores order type 0.
                            pstrSQL = "SELECT id_tipo_ordem " & _
                                    "FROM cad_tipo_ordem " & _
                                    "WHERE cod_tipo_ordem = """ & EscaparSQL(strOrdem) & """ " & _
                                    "  AND cod_conta = """ & EscaparSQL(strConta) & """ " & _
                                    "  AND modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ "
                            Call Consultar(pstrSQL, rst1, True, False)
                            If rst1.RecordCount > 0 Then
                                ' IIf returns Object, which is converted implicitly to Integer: a
                                ' text of "12" becomes 12, and an empty field gives 0.
                                lngTipoOrdem = IIf(String.IsNullOrEmpty(rst1.Fields("id_tipo_ordem").Value.ToString), 0, rst1.Fields("id_tipo_ordem").Value.ToString)
                            Else
                                lngTipoOrdem = 0
                            End If
                            If rst1.State = ADODB.ObjectStateEnum.adStateOpen Then
                                rst1.Close()
                            End If
                        End If

                        If strErro = False Then
                            ' Uses the INSERT ... SET form, with every value in a double-quoted
                            ' literal escaped by EscaparSQL. The value and complement are written
                            ' the same way as in the delete, so a later re-import can find and
                            ' remove this entry.
                            pstrSQL = "INSERT INTO lan_custo " & _
                            "SET id_tipo_ordem = """ & lngTipoOrdem & """, " & _
                            "cod_ordem = """ & EscaparSQL(strOrdem) & """, " & _
                            "sub_ordem = """ & EscaparSQL(strSubOrdem) & """, " & _
                            "conta = """ & EscaparSQL(strConta) & """, " & _
                            "titulo = """ & EscaparSQL(strTitulo) & """, " & _
                            "cod_tipo_custo = """ & lngTipoCusto & """, " & _
                            "data = """ & EscaparSQL(TratarData(strData)) & """, " & _
                            "valor = """ & Replace(dblValor, ",", ".") & """, " & _
                            "compl_hp = """ & EscaparSQL(strComplemento.Replace("""", "")) & """, " & _
                            "lancto_contab_custo = 0, " & _
                            "modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ "
                            Call Executar(pstrSQL, True, 0, "")
                            ' Counts only rows that passed all checks and were inserted; rows
                            ' reported as errors are not included.
                            strImportados = strImportados + 1
                        End If

                        LinhaPlanilha = LinhaPlanilha + 1
                    Next
                End If
            Next

            Call AtualizarAcao("Fim do processamento. Foi importado " & strImportados & " registro(s)!")
        Finally
            ' Closes the workbook without saving, so the spreadsheet file is left unchanged. It
            ' then quits the Excel application object created at the start, even after an
            ' exception.
            If oBooks IsNot Nothing Then oBooks.Close(False)
            oExcel.Quit()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares text for a string literal delimited by double quotes. Backslashes are doubled and
    ''' each double quote is doubled, so a"b\c becomes a""b\\c. Nothing yields an empty string.
    ''' </summary>
    Private Function EscaparSQL(ByVal Valor As String) As String
        If Valor Is Nothing Then Return ""
        Return Valor.Replace("\", "\\").Replace("""", """""")
    End Function

    Private Sub btImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportar.Click
        ' Runs the import synchronously on the UI thread, so the form does not respond to input
        ' until Importar returns.
        Call Importar()
    End Sub

    Private Sub AtualizarAcao(ByVal Texto As String)
        ' Adds one message line per call, in the order the steps happen.
        lvAcao.Items.Add(Texto)
        ' Forces a repaint so each message shows while the long import is still running and no
        ' window messages are being processed.
        lvAcao.Refresh()
    End Sub

End Class
