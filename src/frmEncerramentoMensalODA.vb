''' <summary>
''' Runs the monthly closing for work orders of the current order model: for each order issued in
''' the configured accounting month and year, it books the order's remaining cost balance as a loss
''' or a profit entry. btEncerrar_Click selects the orders and calls LancarCusto once per row.
''' LancarCusto first deletes this month's automatic type 11 and 12 entries for the order, then asks
''' SaldoObra for the debit-minus-credit balance. If that balance is non-zero, it inserts one
''' lan_custo header plus debit and credit items whose accounts come from BuscarConta. Every method
''' builds its SQL in the shared pstrSQL field, and progress lines are appended to lvAcao through
''' AtualizarAcao while the loop runs.
''' </summary>
Public Class frmEncerramentoMensalODA

    ''' <summary>
    ''' Read once when the form instance is created, so a change to the accounting month or year in
    ''' the configuration only takes effect after the form is reopened; both values are used as text
    ''' in WHERE clauses and in the booking date, document number and complement.
    ''' </summary>
    Private pstrMesContabil As String = modPrincipal.getConfig("mes_contabil", "")
    Private pstrAnoContabil As String = modPrincipal.getConfig("ano_contabil", "")
    ''' <summary>
    ''' Scratch buffer shared by LancarCusto, BuscarConta and SaldoObra; since LancarCusto calls the
    ''' other two between its own statements, each statement is built starting with a fresh
    ''' assignment and its text is only valid until the next helper call.
    ''' </summary>
    Private pstrSQL As String

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Escape closes the form, and Ctrl+U raises btEncerrar's click exactly as
    ''' a mouse click would, including its confirmation prompt.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.Escape Then

            Me.Close()

        ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.U Then

            btEncerrar.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Appends one progress line to lvAcao; the Refresh forces a repaint so lines appear while the
    ''' closing loop is still running on the UI thread instead of only when it ends.
    ''' </summary>
    Private Sub AtualizarAcao(ByVal Texto As String)

        lvAcao.Items.Add(Texto)
        lvAcao.Refresh()

    End Sub

    ''' <summary>
    ''' Escapes a value for use inside a double-quoted SQL string literal: backslashes are doubled
    ''' and each double quote becomes two, so ab"c\d becomes ab""c\\d; Nothing yields an empty
    ''' string.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String

        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("""", """""")

    End Function

    ''' <summary>
    ''' Asks for confirmation, then books the balance of every order of the current model whose
    ''' emission date falls in the accounting month and year, one order at a time through
    ''' LancarCusto; answering No does nothing.
    ''' </summary>
    Private Sub btEncerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEncerrar.Click

        Dim strSQL As String = ""
        Dim rec As New ADODB.Recordset

        Dim strOrdem As String = ""
        Dim strSubOrdem As String = ""
        Dim strConta As String = ""


        If MsgBox("Deseja processar o encerramento mensal da ODA?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.Yes Then

            AtualizarAcao("Início do processamento;")

            strSQL = "SELECT cod_ordem, sub_ordem, cod_conta FROM cad_ordem "
            strSQL = strSQL & "WHERE MONTH(acoc_dt_emissao) = """ & TextoSql(pstrMesContabil) & """ "
            strSQL = strSQL & "  AND YEAR(acoc_dt_emissao) = """ & TextoSql(pstrAnoContabil) & """ "
            strSQL = strSQL & "  AND modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ "

            If Consultar(strSQL, rec, True, False) Then
                If rec.RecordCount > 0 Then
                    While rec.EOF = False

                        ' A NULL column's Value is DBNull, whose ToString is an empty string, so
                        ' missing codes reach LancarCusto as empty text.
                        strOrdem = IIf(String.IsNullOrEmpty(rec.Fields("cod_ordem").Value.ToString), "", rec.Fields("cod_ordem").Value.ToString)
                        strSubOrdem = IIf(String.IsNullOrEmpty(rec.Fields("sub_ordem").Value.ToString), "", rec.Fields("sub_ordem").Value.ToString)
                        strConta = IIf(String.IsNullOrEmpty(rec.Fields("cod_conta").Value.ToString), "", rec.Fields("cod_conta").Value.ToString)

                        AtualizarAcao("Unitizando obra:  Ordem: " & strOrdem & " SubOrdem: " & strSubOrdem & ";")

                        ' Each order is processed in turn with no exception handling here, so an
                        ' error raised while booking one order ends the loop and the remaining
                        ' orders are not processed.
                        LancarCusto(strOrdem, strSubOrdem, strConta)

                        rec.MoveNext()
                    End While
                    AtualizarAcao("Fim do processamento;")
                Else
                    ' Reached when the query succeeds but returns no orders; if Consultar itself
                    ' fails nothing is logged at all.
                    AtualizarAcao("Não existe obras encerradas no mês e ano contábil;")
                End If
            End If

            ' Closes the recordset only when Consultar left it open, which covers both the empty
            ' result and the failed query.
            If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the automatic closing entry of one order, sub-order and account for the accounting
    ''' month: delete the previous one, look up title and contract, compute the balance, then insert
    ''' the header and its debit and credit items. The delete comes first so a rerun does not
    ''' duplicate the entry and an earlier entry of this month cannot be counted in the total
    ''' SaldoObra sums when its cost type is classed D or C.
    ''' </summary>
    Private Sub LancarCusto(ByVal astrOrdem As String, ByVal astrSubOrdem As String, ByVal astrConta As String)

        Dim rec As New ADODB.Recordset
        Dim strOrdem As String
        Dim strDescricao As String
        Dim idContrato As Integer
        Dim dblSaldoObra As Double
        Dim strTipoCusto As String
        Dim strComplemento As String
        Dim idLanCusto As Integer
        Dim strContaD As String
        Dim strContaC As String

        '-------------------------------------------------------------------------------------------------------------------------------------
        'LIMPAR ANTES DE FAZER O LANCAMENTO
        '-------------------------------------------------------------------------------------------------------------------------------------
        pstrSQL = "DELETE FROM lan_custo " & _
                  "WHERE (cod_tipo_custo = 12 OR cod_tipo_custo = 11) " & _
                  "  AND modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "  AND MONTH(data) = """ & TextoSql(pstrMesContabil) & """ " & _
                  "  AND YEAR(data) = """ & TextoSql(pstrAnoContabil) & """ " & _
                  "  AND cod_ordem = """ & TextoSql(astrOrdem) & """ " & _
                  "  AND sub_ordem = """ & TextoSql(astrSubOrdem) & """ " & _
                  "  AND conta = """ & TextoSql(astrConta) & """ " & _
                  "  AND lancto_manual = 0 "
        ' Only rows with lancto_manual = 0 are removed, so manually booked type 11 or 12 costs for
        ' the month survive; the delete runs even when the balance later turns out to be zero, in
        ' which case the order ends the month with no automatic entry.
        Executar(pstrSQL, True, 0, "")
        '-------------------------------------------------------------------------------------------------------------------------------------

        '-------------------------------------------------------------------------------------------------------------------------------------
        'BUSCAR HP PARA LANCAMENTO (ODA)
        '-------------------------------------------------------------------------------------------------------------------------------------
        pstrSQL = "SELECT cod_ordem, descricao FROM cad_ordem " & _
                  "WHERE cod_ordem = """ & TextoSql(astrOrdem) & """ " & _
                  "  AND sub_ordem = """ & TextoSql(astrSubOrdem) & """ " & _
                  "  AND modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "  AND cod_conta = """ & TextoSql(astrConta) & """ "
        ' strOrdem and strDescricao fall back to empty text when the order row is missing or the
        ' query fails; strDescricao becomes the entry's title and strOrdem appears in the
        ' complement text.
        If Consultar(pstrSQL, rec, True, False) Then
            If rec.RecordCount > 0 Then
                strOrdem = IIf(String.IsNullOrEmpty(rec.Fields("cod_ordem").Value.ToString), "", rec.Fields("cod_ordem").Value.ToString)
                strDescricao = IIf(String.IsNullOrEmpty(rec.Fields("descricao").Value.ToString), "", rec.Fields("descricao").Value.ToString)
            Else
                strOrdem = ""
                strDescricao = ""
            End If
        Else
            strOrdem = ""
            strDescricao = ""
        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()

        '-------------------------------------------------------------------------------------------------------------------------------------
        'BUSCAR ID DO CONTRATO
        '-------------------------------------------------------------------------------------------------------------------------------------
        pstrSQL = "SELECT id_tipo_ordem FROM cad_tipo_ordem " & _
                  "WHERE cod_tipo_ordem =  """ & TextoSql(astrOrdem) & """ " & _
                  "  AND modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "  AND cod_conta = """ & TextoSql(astrConta) & """ "
        ' The contract id is matched by using the order code as cod_tipo_ordem; if no row is found
        ' idContrato keeps its Integer default of 0, and that is what gets inserted.
        If Consultar(pstrSQL, rec, True, False) Then
            If rec.RecordCount > 0 Then
                idContrato = IIf(String.IsNullOrEmpty(rec.Fields("id_tipo_ordem").Value.ToString), "", rec.Fields("id_tipo_ordem").Value.ToString)
            End If
        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()

        '-------------------------------------------------------------------------------------------------------------------------------------
        'BUSCAR SALDO DA OBRA PARA VERIFICAR SE TEM CUSTOS LANCADOS
        '-------------------------------------------------------------------------------------------------------------------------------------
        dblSaldoObra = SaldoObra(astrOrdem, astrSubOrdem, astrConta)

        ' The sign of the balance chooses the cost type: with debits of 1500 and credits of 1000
        ' the balance is 500 and a type 12 loss of 500 is booked; with debits of 800 and credits
        ' of 1000 it is -200, booked as a type 11 profit of 200.
        If dblSaldoObra <> 0 Then

            If dblSaldoObra > 0 Then

                ' The integer is stored as the text "12" through implicit conversion, which is the
                ' form TextoSql and BuscarConta receive.
                strTipoCusto = 12
                strComplemento = "VALOR REFERENTE A PERDAS NO MÊS/ANO: " & pstrMesContabil & "/" & pstrAnoContabil & " ORDEM: " & strOrdem & " SUBORDEM: " & astrSubOrdem
                AtualizarAcao("Lançado valor de perdas na obra: Ordem: " & astrOrdem & " SubOrdem: " & astrSubOrdem & ";")

            Else

                ' The amount is made positive so the stored value is never negative and the cost
                ' type alone carries the direction.
                dblSaldoObra = dblSaldoObra * -1
                strTipoCusto = 11
                strComplemento = "VALOR REFERENTE A LUCRO NO MÊS/ANO: " & pstrMesContabil & "/" & pstrAnoContabil & " ORDEM: " & strOrdem & " SUBORDEM: " & astrSubOrdem
                AtualizarAcao("Lançado valor de lucro na obra: Ordem: " & astrOrdem & " SubOrdem: " & astrSubOrdem & ";")

            End If

        Else

            ' With a zero balance, the type and complement stay empty and nothing is booked.
            strTipoCusto = ""
            strComplemento = ""
            Exit Sub

        End If

        '---------------------------------------------------------------------------------------------------------------------------------
        ' FAZENDO LANÇAMENTO
        '---------------------------------------------------------------------------------------------------------------------------------
        pstrSQL = "INSERT INTO lan_custo SET "

        pstrSQL = pstrSQL & "id_tipo_ordem       = """ & idContrato & """, "
        pstrSQL = pstrSQL & "cod_ordem           = """ & TextoSql(astrOrdem) & """, "
        pstrSQL = pstrSQL & "sub_ordem           = """ & TextoSql(astrSubOrdem) & """, "
        pstrSQL = pstrSQL & "conta               = """ & TextoSql(astrConta) & """, "
        pstrSQL = pstrSQL & "titulo              = """ & TextoSql(strDescricao) & """, "
        pstrSQL = pstrSQL & "cod_tipo_custo      = """ & TextoSql(strTipoCusto) & """, "
        ' The entry is dated ano-mes-day, with the day supplied by UltimoDiaMes for the accounting
        ' month and year, while num_doc holds mes/ano.
        pstrSQL = pstrSQL & "data                = """ & TextoSql(pstrAnoContabil & "-" & pstrMesContabil & "-" & UltimoDiaMes(pstrMesContabil, pstrAnoContabil)) & """, "
        pstrSQL = pstrSQL & "num_doc             = """ & TextoSql(pstrMesContabil & "/" & pstrAnoContabil) & """, "
        ' The Double is turned into text with the current culture, so under a comma-decimal locale
        ' 1234,5 becomes 1234.5 after the replace, giving the dot the SQL literal needs.
        pstrSQL = pstrSQL & "valor               = """ & Replace(dblSaldoObra, ",", ".") & """, "
        pstrSQL = pstrSQL & "compl_hp            = """ & TextoSql(strComplemento) & """, "
        pstrSQL = pstrSQL & "lancto_contab_custo = 1, "
        pstrSQL = pstrSQL & "modelo_ordem        = """ & TextoSql(gstrModeloOrdem) & """, "
        pstrSQL = pstrSQL & "data_hora_usuario   = """ & Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL = pstrSQL & "id_usuario          = """ & usuario.id & """ "
        ' Uses the MySQL INSERT ... SET form; the header id is read right after this statement,
        ' before any other statement runs.
        Executar(pstrSQL, True, 0, "")

        '-------------------------------------------------------------------------------------------------------------------------------------
        'BUSCAR ID_LAN_CUSTO
        '-------------------------------------------------------------------------------------------------------------------------------------
        idLanCusto = getLastInsertID("lan_custo")
        ' Without a header id no items are written, so the header stays without debit or credit
        ' lines.
        If idLanCusto = 0 Then Exit Sub

        ' Both accounts are looked up for the same cost type; each item is inserted only if its
        ' account is configured, and both carry the same positive amount, so a full configuration
        ' yields a matching debit and credit pair.
        strContaD = BuscarConta(astrOrdem, astrConta, "D", strTipoCusto)

        strContaC = BuscarConta(astrOrdem, astrConta, "C", strTipoCusto)

        If Len(strContaD) > 0 Then

            pstrSQL = "INSERT INTO lan_custo_item SET "

            pstrSQL = pstrSQL & "id_lan_custo     = """ & idLanCusto & """, "
            pstrSQL = pstrSQL & "cod_conta_contab = """ & TextoSql(strContaD) & """, "
            pstrSQL = pstrSQL & "tipo             = 'D', "
            pstrSQL = pstrSQL & "valor            = """ & Replace(dblSaldoObra, ",", ".") & """, "
            pstrSQL = pstrSQL & "modelo_ordem     = """ & TextoSql(gstrModeloOrdem) & """ "

            Executar(pstrSQL, True, 0, "")

        End If

        If Len(strContaC) > 0 Then

            pstrSQL = "INSERT INTO lan_custo_item SET "

            pstrSQL = pstrSQL & "id_lan_custo     = """ & idLanCusto & """, "
            pstrSQL = pstrSQL & "cod_conta_contab = """ & TextoSql(strContaC) & """, "
            pstrSQL = pstrSQL & "tipo             = 'C', "
            pstrSQL = pstrSQL & "valor            = """ & Replace(dblSaldoObra, ",", ".") & """, "
            pstrSQL = pstrSQL & "modelo_ordem     = """ & TextoSql(gstrModeloOrdem) & """ "

            Executar(pstrSQL, True, 0, "")

        End If

    End Sub

    ''' <summary>
    ''' Returns the accounting account for the given side (D or C) configured for an order code,
    ''' account and cost type, taking the first matching item row; it returns empty text when
    ''' nothing matches or the query fails.
    ''' </summary>
    Private Function BuscarConta(ByVal astrOrdem As String, ByVal astrConta As String, ByVal astrTipo As String, ByVal astrTipoCusto As String) As String

        Dim rec As New ADODB.Recordset

        pstrSQL = "SELECT i.conta FROM cad_custo_contab AS c, cad_custo_contab_item AS i " & _
                  "WHERE c.id = i.id_custo_contab " & _
                  "  AND c.modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "  AND c.cod_tipo_ordem = """ & TextoSql(astrOrdem) & """ " & _
                  "  AND c.cod_conta = """ & TextoSql(astrConta) & """ " & _
                  "  AND i.tipo = """ & TextoSql(astrTipo) & """ " & _
                  "  AND c.cod_tipo_custo = """ & TextoSql(astrTipoCusto) & """ "
        If Consultar(pstrSQL, rec, True, False) Then
            If rec.RecordCount > 0 Then
                BuscarConta = IIf(String.IsNullOrEmpty(rec.Fields("conta").Value.ToString), "", rec.Fields("conta").Value.ToString)
            Else
                BuscarConta = ""
            End If
        Else
            BuscarConta = ""
        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()

    End Function

    ''' <summary>
    ''' Computes the order's balance over all its lan_custo rows in the current model, regardless of
    ''' date: the sum of values whose cost type is classed D minus the sum classed C, each COALESCEd
    ''' to 0 when absent. The outer query returns one identical row per matching lan_custo row, so
    ''' only the first is read, and an order with no cost rows yields 0.
    ''' </summary>
    Private Function SaldoObra(ByVal astrOrdem As String, ByVal astrSubOrdem As String, ByVal astrConta As String) As Double

        Dim rec As New ADODB.Recordset

        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------
        ' MONTAR SQL
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------
        pstrSQL = "SELECT COALESCE(" & _
                  "(SELECT SUM(custo.valor) " & _
                  "FROM lan_custo AS custo, " & _
                  "cad_tipo_custo AS tipo_custo " & _
                  "WHERE custo.cod_ordem = c.cod_ordem " & _
                  "AND custo.sub_ordem = c.sub_ordem " & _
                  "AND custo.conta = c.conta " & _
                  "AND tipo_custo.modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "AND custo.modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo " & _
                  "AND tipo_custo.tipo = 'D'),0) " & _
                  "- COALESCE(" & _
                  "(SELECT SUM(custo.valor) " & _
                  "FROM lan_custo AS custo, " & _
                  "cad_tipo_custo AS tipo_custo " & _
                  "WHERE custo.cod_ordem = c.cod_ordem " & _
                  "AND custo.sub_ordem = c.sub_ordem " & _
                  "AND custo.conta = c.conta " & _
                  "AND tipo_custo.modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "AND custo.modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "AND custo.cod_tipo_custo = tipo_custo.cod_tipo_custo " & _
                  "AND tipo_custo.tipo = 'C'),0) " & _
                  "as saldo " & _
                  "FROM lan_custo as c " & _
                  "WHERE c.modelo_ordem = """ & TextoSql(gstrModeloOrdem) & """ " & _
                  "  AND c.cod_ordem = """ & TextoSql(astrOrdem) & """ " & _
                  "  AND c.sub_ordem = """ & TextoSql(astrSubOrdem) & """ " & _
                  "  AND c.conta = """ & TextoSql(astrConta) & """ "
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------

        If Consultar(pstrSQL, rec, True, False) Then

            If rec.RecordCount > 0 Then

                ' A NULL saldo becomes 0; otherwise the text is converted back to Double under the
                ' same culture it was formatted with.
                SaldoObra = IIf(String.IsNullOrEmpty(rec.Fields("saldo").Value.ToString), 0, rec.Fields("saldo").Value.ToString)

            Else

                SaldoObra = 0

            End If

        Else

            ' The function's result is never assigned on this path, so it returns 0 and
            ' LancarCusto books nothing for the order after the message.
            MsgBox("Erro ao buscar saldo da Ordem: " & astrOrdem & "  Sub-Ordem: " & astrSubOrdem & ". Verifique!", MsgBoxStyle.Critical, gstrTituloMensagem)

        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()

    End Function

End Class
