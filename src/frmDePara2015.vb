''' <summary>
''' Rewrites account codes across a set of database tables using a mapping file of old;new pairs,
''' and logs each step to a timestamped text file. A click on Button1 runs ExecutarDePara, which
''' loads the mapping lines once and passes them to the DePara overloads, one call per table and
''' column, in a fixed order, then applies fixed corrections for one company id. Each DePara call
''' selects the distinct codes in use, takes the first mapping line whose left side matches, and
''' issues UPDATEs between START TRANSACTION and COMMIT, rolling back and rethrowing on an
''' exception. AddLog and EscaparSql are helpers shared by all of them.
''' </summary>
Public Class frmDePara2015
    ''' <summary>
    ''' Both DePara overloads pass this field to Executar to receive the failure text of a single
    ''' UPDATE, which they then write to the log.
    ''' </summary>
    Dim mensagem_erro As String

    ''' <summary>
    ''' Holds one parsed mapping line: the code to look for and the code that replaces it.
    ''' </summary>
    Private Structure StructDePara
        Dim de As String
        Dim para As String
    End Structure

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExecutarDePara()
    End Sub

    Private Sub ExecutarDePara()
        Dim loFormAguarde As New frmAguarde

        ' The wait form is shown modelessly, and Button1 is disabled so the DoEvents calls inside
        ' DePara cannot start a second run while one is in progress.
        loFormAguarde.Show(Me)
        Button1.Enabled = False
        Try

            Dim lsCaminhoArquivoLog As String
            ' The path has no folder part, so the log file lands in the current directory, with a
            ' name such as log_yyyyMMdd_HHmmss.txt built from the start time of the run.
            lsCaminhoArquivoLog = "log_" & Format(Now, "yyyyMMdd") & "_" & Format(Now, "HHmmss") & ".txt"

            AddLog("Início da conversão", lsCaminhoArquivoLog)

            If IO.File.Exists(My.Application.Info.DirectoryPath & "\ctbdp\dp_" & LCase(strNomeEmpresa) & "_2015.dat") Then
                AddLog("Arquivo \ctbdp\dp_" & LCase(strNomeEmpresa) & "_2015.dat encontrado", lsCaminhoArquivoLog)

                Dim lsSql As String = ""
                Dim loRsConsultaAux As New ADODB.Recordset

                ' The file is read once here, and the same array is scanned again for every
                ' distinct code in every table below.
                Dim lsCsvLinhasDePara() As String = IO.File.ReadAllLines(My.Application.Info.DirectoryPath & "\ctbdp\dp_" & LCase(strNomeEmpresa) & "_2015.dat")

                AddLog("Arquivo dp_" & LCase(strNomeEmpresa) & "_2015.dat carregado com sucesso", lsCaminhoArquivoLog)

                ' The calls run in this order and each one commits before the next starts, so an
                ' exception in a later table leaves the earlier tables already converted.
                DePara("baixas_odd", "conta", "data", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("cad_classificacao_item", "cod_conta", "", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                ' This runs before cad_tipo_ordem is converted, so cad_conta rows are kept only if
                ' their code is still one that cad_tipo_ordem uses before conversion.
                Executar(("DELETE FROM cad_conta WHERE cod_conta NOT IN (SELECT cod_conta FROM cad_tipo_ordem GROUP BY cod_conta ORDER BY cod_conta) "))
                ' This is the only call that passes False, so foreign key checks are turned off
                ' only while cad_conta is being rewritten.
                DePara("cad_conta", "cod_conta", "", lsCsvLinhasDePara, lsCaminhoArquivoLog, "", False)
                DePara("cad_custo_contab", "cod_conta", "", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("cad_custo_contab_item", "conta", "", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("cad_material_unitizado", "conta", "data_imobilizacao", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("cad_material_unitizado", "conta_debito", "data_imobilizacao", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("cad_material_unitizado", "conta_credito", "data_imobilizacao", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("cad_ordem", "cod_conta", "dt_inicio", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("cad_tipo_ordem", "cod_conta", "", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                ' The extra criterion goes into both the SELECT and every UPDATE, so only plan
                ' rows with tipo 'S' and status 'ATIVA' are remapped.
                DePara("ctb_plano_contas", "conta", "", lsCsvLinhasDePara, lsCaminhoArquivoLog, "`tipo` = 'S' AND `status` = 'ATIVA'")
                DePara("lan_custo", "conta", "", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                ' The overload without a table name handles lan_custo_item, updating row by row by
                ' id instead of by code.
                DePara(lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("material_mov", "conta", "data", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("material_mov", "conta_debito", "data", lsCsvLinhasDePara, lsCaminhoArquivoLog)
                DePara("material_mov", "conta_credito", "data", lsCsvLinhasDePara, lsCaminhoArquivoLog)

                ' These assignments run after cad_ordem has already been remapped, so for company
                ' 204 they override whatever the mapping file produced for these order ids.
                Select Case intIdEmpresa

                    Case "204"
                        lsSql = "UPDATE `cad_ordem` "
                        lsSql &= "SET `cod_conta` = '1232.3.03.04' "
                        lsSql &= "WHERE `id_ordem` IN(3175) "

                        Executar(lsSql)

                        lsSql = "UPDATE `cad_ordem` "
                        lsSql &= "SET `cod_conta` = '1232.3.03.09' "
                        lsSql &= "WHERE `id_ordem` IN(3174, 3282, 3045, 3178) "

                        Executar(lsSql)

                        lsSql = "UPDATE `cad_ordem` "
                        lsSql &= "SET `cod_conta` = '1119.2.01' "
                        lsSql &= "WHERE `id_ordem` IN(2423) "

                        Executar(lsSql)
                End Select

                AddLog("Fim da conversão", lsCaminhoArquivoLog)

                MsgBox("Processo concluído!", MsgBoxStyle.Information)
            Else
                AddLog("Arquivo \ctbdp\dp_" & LCase(strNomeEmpresa) & "_2015.dat não encontrado", lsCaminhoArquivoLog)
                AddLog("Fim da conversão", lsCaminhoArquivoLog)
                MsgBox("O arquivo de/para não pôde ser localizado!", MsgBoxStyle.Exclamation)
            End If

        Finally
            ' The Finally block closes the wait form and turns Button1 back on even when a DePara
            ' call rethrows, while the exception itself still leaves this method.
            loFormAguarde.Close()
            Button1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' pColunaData is optional: when it is empty, each distinct code gets one UPDATE across the
    ''' whole table, and when it is set, each distinct code and date pair gets its own UPDATE
    ''' limited to that day.
    ''' </summary>
    Private Sub DePara(ByVal pTabela As String, ByVal pColunaConta As String, ByVal pColunaData As String, ByVal pCsvDePara() As String, ByVal pCaminhoArquivoLog As String, Optional pCriterioOpcional As String = "", Optional FOREIGN_KEY_CHECKS As Boolean = True)
        Dim lsSql As String = ""
        Dim loRs As New ADODB.Recordset

        AddLog("Iniciando de/para da tabela `" & pTabela & "` (Coluna `" & pColunaConta & "`)", pCaminhoArquivoLog)
        Executar("START TRANSACTION;")
        If FOREIGN_KEY_CHECKS = False Then
            AddLog("Desabilitando checagem de chaves estrangeiras para a tabela `" & pTabela & "`", pCaminhoArquivoLog)
            Executar("SET FOREIGN_KEY_CHECKS = 0;")
        End If

        ' Example with pColunaData = "data": SELECT `conta`, `data` FROM `t` WHERE `conta` <> ''
        ' AND `conta` IS NOT NULL GROUP BY 1, `data` ORDER BY 1.
        lsSql = "SELECT `" & pColunaConta & "`"
        If pColunaData <> "" Then
            lsSql &= ", `" & pColunaData & "`"
        End If
        lsSql &= " FROM `" & pTabela & "` "
        lsSql &= "WHERE `" & pColunaConta & "` <> '' "
        lsSql &= "AND `" & pColunaConta & "` IS NOT NULL "
        If pCriterioOpcional <> "" Then
            lsSql &= "AND " & pCriterioOpcional & " "
        End If
        lsSql &= "GROUP BY 1"
        If pColunaData <> "" Then
            lsSql &= ", `" & pColunaData & "` "
        End If
        lsSql &= " ORDER BY 1 "

        Try
            If Consultar(lsSql, loRs) Then
                While Not loRs.EOF
                    Dim lbEncontrou As Boolean = False
                    ' Empty and NULL codes were filtered out by the query, so ToString always has
                    ' a value to work with here.
                    Dim lsContaConvertida As String = loRs.Fields(0).Value.ToString

                    Dim de_para As StructDePara
                    ' Blank lines are skipped. A non-blank line with no ';' makes the index (1)
                    ' throw, which goes to the Catch and rolls back this table.
                    For Each lsLinha As String In pCsvDePara
                        If Trim(lsLinha) <> "" Then
                            de_para = New StructDePara
                            de_para.de = Split(lsLinha, ";")(0)
                            de_para.para = Split(lsLinha, ";")(1)

                            ' The match is exact and case-sensitive, and Exit For stops at the
                            ' first hit, so when a code appears twice on the left side, the
                            ' earlier line wins.
                            If lsContaConvertida = de_para.de Then
                                lbEncontrou = True
                                lsSql = "UPDATE `" & pTabela & "` SET "
                                lsSql &= "`" & pColunaConta & "` = '" & EscaparSql(de_para.para) & "' "
                                lsSql &= "WHERE `" & pColunaConta & "` = '" & EscaparSql(lsContaConvertida) & "' "
                                If pCriterioOpcional <> "" Then
                                    lsSql &= "AND " & pCriterioOpcional & " "
                                End If
                                If pColunaData <> "" Then
                                    ' Limits the UPDATE to the day of the current pair, written as
                                    ' yyyy-MM-dd, or to NULL dates when the pair has none.
                                    If IsDBNull(loRs.Fields(pColunaData).Value) Then
                                        lsSql &= "AND `" & pColunaData & "` IS NULL "
                                    Else
                                        lsSql &= "AND DATE(`" & pColunaData & "`) = '" & Format(loRs.Fields(pColunaData).Value, "yyyy-MM-dd") & "' "
                                    End If
                                End If

                                ' Mid is 1-based: for "1232.3.03.04" the fifth character is '.',
                                ' so the UPDATE is not sent at all, while for "1.1.01" it is '0'
                                ' and the UPDATE runs.
                                If Mid(lsContaConvertida, 5, 1) = "." Then
                                    ' Ignorar erro caso já tenha sido feito o De/Para de uma conta classificadora
                                Else
                                    If Not Executar(lsSql, False, , mensagem_erro) Then
                                        AddLog("Erro ao atualizar a conta '" & lsContaConvertida & "': " & mensagem_erro, pCaminhoArquivoLog)
                                    End If
                                End If

                                Exit For
                            End If
                        End If
                    Next
                    ' The same fifth-character test also keeps codes shaped like that out of the
                    ' not-found log.
                    If Mid(lsContaConvertida, 5, 1) = "." Then
                        ' Ignorar erro caso já tenha sido feito o De/Para de uma conta classificadora
                    Else
                        If Not lbEncontrou Then
                            AddLog("A conta correspondente à conta '" & lsContaConvertida & "' não foi encontrada", pCaminhoArquivoLog)
                        End If
                    End If
                    loRs.MoveNext()
                    ' DoEvents keeps the wait form painting during long tables. Re-entry is
                    ' blocked by Button1 being disabled.
                    My.Application.DoEvents()
                End While
                loRs.Close()
            End If
        Catch
            ' On failure the transaction is rolled back first, foreign key checks are restored if
            ' this call turned them off, and then the original exception is rethrown to
            ' ExecutarDePara.
            Executar("ROLLBACK;")
            If FOREIGN_KEY_CHECKS = False Then
                Executar("SET FOREIGN_KEY_CHECKS = 1;")
            End If
            Throw
        End Try

        ' On the normal path, foreign key checks are restored before the COMMIT. When Consultar
        ' returns False, the transaction is still committed with no changes.
        If FOREIGN_KEY_CHECKS = False Then
            AddLog("Habilitando checagem de chaves estrangeiras para a tabela `" & pTabela & "`", pCaminhoArquivoLog)
            Executar("SET FOREIGN_KEY_CHECKS = 1;")
        End If

        Executar("COMMIT;")
    End Sub

    ''' <summary>
    ''' Unlike the general overload, this one selects each item's id along with its code and updates
    ''' one lan_custo_item row per result row.
    ''' </summary>
    Private Sub DePara(ByVal pCsvDePara() As String, ByVal pCaminhoArquivoLog As String)
        Dim lsSql As String = ""
        Dim loRs As New ADODB.Recordset

        AddLog("Iniciando de/para da tabela `lan_custo_item` (Coluna `cod_conta_contab`)", pCaminhoArquivoLog)

        Executar("START TRANSACTION;")

        ' The WHERE on lci discards the unmatched rows of the LEFT JOIN, so only items that belong
        ' to an existing lan_custo header are visited.
        lsSql = "SELECT `lci`.`cod_conta_contab`, `lci`.`id_lan_custo_item` "
        lsSql &= "FROM `lan_custo` `lc` LEFT JOIN `lan_custo_item` `lci` ON (`lc`.`id_lan_custo` = `lci`.`id_lan_custo`) "
        lsSql &= "WHERE `lci`.`cod_conta_contab` IS NOT NULL "
        lsSql &= "GROUP BY 1, 2 "
        lsSql &= "ORDER BY 1, 2 "

        Try
            If Consultar(lsSql, loRs) Then
                While Not loRs.EOF
                    Dim lbEncontrou As Boolean = False
                    Dim lsContaConvertida As String = loRs.Fields(0).Value.ToString

                    Dim de_para As StructDePara
                    For Each lsLinha As String In pCsvDePara
                        If Trim(lsLinha) <> "" Then
                            de_para = New StructDePara
                            de_para.de = Split(lsLinha, ";")(0)
                            de_para.para = Split(lsLinha, ";")(1)

                            If lsContaConvertida = de_para.de Then
                                lbEncontrou = True
                                lsSql = "UPDATE `lan_custo_item` SET "
                                lsSql &= "`cod_conta_contab` = '" & EscaparSql(de_para.para) & "' "
                                ' The id comes straight from the recordset and is written as a
                                ' quoted literal.
                                lsSql &= "WHERE `id_lan_custo_item` = '" & loRs.Fields("id_lan_custo_item").Value & "' "

                                If Mid(lsContaConvertida, 5, 1) = "." Then
                                    ' Ignorar erro caso já tenha sido feito o De/Para de uma conta classificadora
                                Else
                                    If Not Executar(lsSql, False, , mensagem_erro) Then
                                        AddLog("Erro ao atualizar a conta '" & lsContaConvertida & "': " & mensagem_erro, pCaminhoArquivoLog)
                                    End If
                                End If

                                Exit For
                            End If
                        End If
                    Next
                    If Mid(lsContaConvertida, 5, 1) = "." Then
                        ' Ignorar erro caso já tenha sido feito o De/Para de uma conta classificadora
                    Else
                        If Not lbEncontrou Then
                            AddLog("A conta correspondente à conta '" & lsContaConvertida & "' não foi encontrada", pCaminhoArquivoLog)
                        End If
                    End If

                    loRs.MoveNext()
                    My.Application.DoEvents()
                End While
                loRs.Close()
            End If
        Catch
            ' Foreign key checks are never changed in this overload, so rollback and rethrow are
            ' the only cleanup needed.
            Executar("ROLLBACK;")
            Throw
        End Try

        Executar("COMMIT;")
    End Sub

    ''' <summary>
    ''' A Nothing input gives an empty string. Backslashes are doubled before quotes, so "a\'b"
    ''' becomes "a\\''b" and the added backslashes are not doubled a second time.
    ''' </summary>
    Private Function EscaparSql(ByVal pValor As String) As String
        If pValor Is Nothing Then Return ""
        Return pValor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' The debugger steps over this helper, because it is called for every log message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub AddLog(ByVal pMensagem As String, ByVal pCaminhoArquivo As String)
        ' AppendAllText creates the file on first use and opens and closes it on every call, and
        ' each message gets an HH:mm:ss prefix and a CRLF ending.
        IO.File.AppendAllText(pCaminhoArquivo, "[" & Format(Now, "HH:mm:ss") & "] " & pMensagem & vbCrLf)
    End Sub
End Class
