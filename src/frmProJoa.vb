''' <summary>
''' Lets the user enter an annual JOA rate and, after confirmation, posts a monthly JOA charge for
''' the accounting month held in configuration. The Process button and Ctrl+P both go through
''' ValidarForm, which runs Processar only when the required-field check passes. Processar first
''' deletes the month's earlier JOA cost entries. Then, for each order with costs up to the month's
''' last day, it nets debits against credits, removes the financed share and applies the monthly
''' rate. Each positive charge becomes one lan_custo row, plus one lan_contabil row per matching
''' accounting item, linked through the last inserted id.
''' </summary>
Public Class frmProJoa

    ''' <summary>
    ''' Shared SQL text buffer that Processar overwrites before each Executar or Consultar call, so
    ''' it only ever holds the most recent statement.
    ''' </summary>
    Private pstrSQL As String = ""

#Region "Métodos"

#Region "Eventos"

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Processing is reached only through ValidarForm, so the Ctrl+P shortcut, which clicks this
    ''' button, is validated too.
    ''' </summary>
    Private Sub btnProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click

        ValidarForm()


    End Sub

#End Region

#Region "Métodos Locais"


    ''' <summary>
    ''' Valida os dados informados pelo usuário.
    ''' Chama o método para efetuar o processamento se 
    ''' a validação ter sido bem sucedida.
    ''' </summary>
    ''' <returns>Booleano informando se a validação foi realizada
    ''' com sucesso.</returns>
    Private Function ValidarForm()

        ValidarCampoObrigatorio(txtValor, "Valor deve ser informado", "0,.")

        Dim lstrCamposObrigatorios = MostrarCamposNaoPreenchidos()

        ' Processar runs only when this result is true; the value is also returned, although the
        ' button handler ignores it.
        If lstrCamposObrigatorios Then
            Processar()
        End If

        Return lstrCamposObrigatorios

    End Function


    ''' <summary>
    ''' Limpa todos os campos do formulário.
    ''' </summary>
    Private Sub LimparCamposLocal()

        LimparCamposDoForm(Me, txtValor)

    End Sub

    ''' <summary>
    ''' Form-level shortcuts: Escape closes the form, Ctrl+P goes through the button so validation
    ''' still runs, and Enter is turned into Tab to move to the next field.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btProcessar.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValor.GotFocus
        Dim lobjCampo As Object = sender
        ' Selecting the whole text on focus makes typing replace the current value; the call is
        ' late bound because the sender is held as Object.
        lobjCampo.SelectAll()
    End Sub

    Private Sub FormatarValor_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtValor.LostFocus
        Dim lobjCampo As Object = sender
        ' Reformats the typed text through FormatarDecimal on leaving the field, so the value
        ' Processar later reads has already passed through it.
        lobjCampo.Text = FormatarDecimal(lobjCampo.Text)
    End Sub


    Private Sub frmProJoa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Month and year are joined with no separator; the same two settings drive every statement
        ' built in Processar.
        txtMesAno.Text = getConfig("MES_CONTABIL", "") + getConfig("ANO_CONTABIL", "")
    End Sub


    Private Sub Processar()

        Dim lrsOrdens, lrsLancamento, lrsTipoCusto As New ADODB.Recordset
        Dim lusIdTipoOrdem, lusCodTipoRecurso As Integer
        Dim lusCod_conta As String
        Dim ldblTotalDebito, ldblTotalCredito, ldblPorcFinanciamento, ldblAjusteOrdem, ldblJoa As Double
        Dim lusCodContaContab, lusTipo As String
        Dim lusId_custo As Integer

        ' Nothing is deleted or inserted unless the user answers Yes.
        If MsgBox("Confirma o processamento do JOA referente ao mês " & txtMesAno.Text, vbQuestion + vbYesNo, gstrTituloMensagem) = vbYes Then

            ' Turns the annual percentage into an equivalent monthly rate by compounding: 12 gives
            ' 1.12^(1/12) - 1 ≈ 0.009489, about 0.95% a month; the text goes through Format
            ' "standard" before CDbl parses it.
            ldblJoa = (CDbl(Format(txtValor.Text, "standard")) / 100 + 1) ^ (1 / 12) - 1

            ' The cost type code for JOA entries depends on the order model; any other model
            ' leaves it at 0.
            If gstrModeloOrdem = "ODI" Then
                lusCodTipoRecurso = 8
            ElseIf gstrModeloOrdem = "ODC" Then
                lusCodTipoRecurso = 10
            End If

            'Excluir os lançamentos do tipo JOA do mês/ano da projeção.
            pstrSQL = "DELETE FROM lan_custo " & _
                      "WHERE cod_tipo_custo = """ & lusCodTipoRecurso & """ " & _
                      "  AND num_doc = """ & getConfig("MES_CONTABIL", "") & "/" & getConfig("ANO_CONTABIL", "") & """ "

            ' Deleting the month's earlier JOA rows first makes a rerun replace them rather than
            ' duplicate them; it also keeps old charges, dated on the month's last day, out of the
            ' totals summed below.
            Executar(pstrSQL, True, 0, "")

            ' Custos até o último dia do mês contábil.
            Dim strDataLimite As String = getConfig("ANO_CONTABIL", "") & "-" & getConfig("MES_CONTABIL", "") & "-" & UltimoDiaMes(getConfig("MES_CONTABIL", ""), getConfig("ANO_CONTABIL", ""))
            ' Yields one row per order of the current model that has any cost dated up to the
            ' cutoff, together with its financed percentage and its order type's account; the
            ' cutoff is year-month-lastday text compared against c.data.
            pstrSQL = "SELECT DISTINCT c.id_ordem, o.id_tipo_ordem, o.perc_financiado, t.cod_conta " & _
                      "FROM lan_custo AS c, cad_ordem AS o, cad_tipo_ordem AS t " & _
                      "WHERE c.data <= """ & strDataLimite & """ " & _
                      "  AND c.id_ordem = o.id_ordem " & _
                      "  AND t.id_tipo_ordem = o.id_tipo_ordem " & _
                      "  AND o.modelo_ordem = """ & gstrModeloOrdem & """ "
            If Consultar(pstrSQL, lrsOrdens, True, False) Then
                With lrsOrdens
                    If .RecordCount > 0 Then
                        Do While Not .EOF()
                            ' Despite its name, lusIdTipoOrdem holds the order id from id_ordem;
                            ' it filters the totals query and becomes id_ordem on the inserted
                            ' cost row.
                            lusIdTipoOrdem = IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString), "", .Fields("id_ordem").Value.ToString)
                            lusCod_conta = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)

                            ' Totals this order's costs up to the cutoff, one row per cost kind
                            ' among the model's cost types.
                            pstrSQL = "SELECT SUM(c.valor) AS total, t.tipo " & _
                                      "FROM lan_custo AS c, cad_tipo_custo AS t " & _
                                      "WHERE c.data <= """ & strDataLimite & """ " & _
                                      "  AND t.modelo_ordem = """ & gstrModeloOrdem & """ " & _
                                      "  AND c.cod_tipo_custo = t.cod_tipo_custo " & _
                                      "  AND c.id_ordem = """ & lusIdTipoOrdem & """ " & _
                                      "GROUP BY t.tipo "

                            If Consultar(pstrSQL, lrsTipoCusto, True, False) Then
                                ldblTotalCredito = 0
                                ldblTotalDebito = 0

                                If lrsTipoCusto.RecordCount > 0 Then
                                    Do While Not lrsTipoCusto.EOF()
                                        ' Kind "D" counts as debit, and any other kind value adds
                                        ' to credit.
                                        If lrsTipoCusto.Fields("tipo").Value = "D" Then
                                            ldblTotalDebito = ldblTotalDebito + CDbl(lrsTipoCusto.Fields("total").Value)
                                        Else
                                            ldblTotalCredito = ldblTotalCredito + CDbl(lrsTipoCusto.Fields("total").Value)
                                        End If
                                        lrsTipoCusto.MoveNext()
                                    Loop

                                    ldblAjusteOrdem = ldblTotalDebito - ldblTotalCredito

                                    ldblPorcFinanciamento = IIf(String.IsNullOrEmpty(.Fields("perc_financiado").Value.ToString), "0", .Fields("perc_financiado").Value.ToString)

                                    ' Worked example: debits of 1000 and credits of 200 give 800;
                                    ' with perc_financiado 25 this becomes 800 - 200 = 600. A null
                                    ' percentage is read as 0, so nothing is removed.
                                    ldblAjusteOrdem = ldblAjusteOrdem - (ldblAjusteOrdem * (ldblPorcFinanciamento / 100))

                                    Dim ldblJoaOrdem As Double = 0

                                    ' A charge is posted only when the net balance and the rate
                                    ' are both positive, so a zero or negative rate, or an order
                                    ' with more credits than debits, produces no rows; with 600
                                    ' and 0.009489 the charge is about 5.69.
                                    If ldblAjusteOrdem > 0 And (ldblAjusteOrdem * ldblJoa) > 0 Then

                                        ldblJoaOrdem = ldblAjusteOrdem * ldblJoa

                                        'Aplicar o JOA sobre o ajuste das contas
                                        pstrSQL = "INSERT INTO lan_custo " & _
                                                  "SET id_ordem = """ & lusIdTipoOrdem & """, " & _
                                                  "conta_contabil = NULL , " & _
                                                  "cod_tipo_custo = """ & lusCodTipoRecurso & """, " & _
                                                  "data = """ & getConfig("ANO_CONTABIL", "") & "-" & getConfig("MES_CONTABIL", "") & "-" & UltimoDiaMes(getConfig("MES_CONTABIL", ""), getConfig("ANO_CONTABIL", "")) & """, " & _
                                                  "num_doc = """ & getConfig("MES_CONTABIL", "") & "/" & getConfig("ANO_CONTABIL", "") & """, " & _
                                                  "valor = """ & Replace(ldblJoaOrdem, ",", ".") & """, " & _
                                                  "compl_hp = ""VLR REF. JOA MÊS " & getConfig("MES_CONTABIL", "") & "/" & getConfig("ANO_CONTABIL", "") & """ , " & _
                                                  "id_hp = NULL, " & _
                                                  "lancto_contab_custo = 0, " & _
                                                  "verificar_data = 0 "

                                        ' In the statement above, Replace swaps a comma decimal
                                        ' separator for a dot, so the value text stays valid SQL
                                        ' under a comma-decimal culture.
                                        Executar(pstrSQL, True, 0, "")

                                        '1º Buscar qual é o ID do Ultimo lançamento efetuado.
                                        lusId_custo = getLastInsertID("lan_custo")

                                        '2º Buscar o tipo de custo de acordo com o modelo ordem.
                                        pstrSQL = "SELECT i.tipo, i.conta AS cod_conta_contab " & _
                                                  "FROM cad_custo_contab AS c, cad_custo_contab_item AS i, cad_tipo_ordem AS t " & _
                                                  "WHERE t.id_tipo_ordem = c.id_tipo_ordem AND i.id_custo_contab = c.id " & _
                                                  "  AND c.modelo_ordem = """ & gstrModeloOrdem & """ " & _
                                                  "  AND c.cod_tipo_custo = """ & lusCodTipoRecurso & """ " & _
                                                  "  AND t.cod_conta = """ & lusCod_conta & """ "

                                        ' Looks up the accounting items set up for this model,
                                        ' cost type and order type account; each item yields one
                                        ' lan_contabil row carrying the full charge, linked to the
                                        ' cost row through lusId_custo. If none match, the cost
                                        ' row has no accounting rows.
                                        If Consultar(pstrSQL, lrsLancamento, True, False) Then
                                            If lrsLancamento.RecordCount > 0 Then
                                                Do While Not lrsLancamento.EOF()

                                                    lusCodContaContab = IIf(String.IsNullOrEmpty(lrsLancamento.Fields("cod_conta_contab").Value.ToString), "", lrsLancamento.Fields("cod_conta_contab").Value.ToString)
                                                    lusTipo = IIf(String.IsNullOrEmpty(lrsLancamento.Fields("tipo").Value.ToString), "", lrsLancamento.Fields("tipo").Value.ToString)

                                                    ' An item with no account falls back to the order
                                                    ' type's account when it is a debit, or to a fixed
                                                    ' account when it is a credit; any other tipo keeps
                                                    ' an empty account.
                                                    If lusCodContaContab = "" Then
                                                        If lusTipo = "D" Then
                                                            lusCodContaContab = lusCod_conta
                                                        ElseIf lusTipo = "C" Then
                                                            lusCodContaContab = "2402.7.02"
                                                        End If
                                                    End If

                                                    'Efetuar a gravação do lançamento contábil
                                                    pstrSQL = "INSERT INTO lan_contabil " & _
                                                              "SET   id_custo = """ & lusId_custo & """, " & _
                                                              "  conta = """ & lusCodContaContab & """, " & _
                                                              "  valor = """ & Replace(ldblJoaOrdem, ",", ".") & """, " & _
                                                              "  complemento = ""VLR REF. JOA MÊS " & getConfig("MES_CONTABIL", "") & "/" & getConfig("ANO_CONTABIL", "") & """ , " & _
                                                              "  tipo = """ & lusTipo & """, " & _
                                                              "  id_tipo_custo = """ & lusCodTipoRecurso & """ "

                                                    Executar(pstrSQL, True, 0, "")

                                                    lrsLancamento.MoveNext()
                                                Loop
                                            End If
                                        End If
                                        ' Recordsets are closed for each order so that Consultar
                                        ' can reopen them for the next order.
                                        If lrsLancamento.State = ADODB.ObjectStateEnum.adStateOpen Then
                                            lrsLancamento.Close()
                                        End If

                                    End If
                                End If
                                If lrsTipoCusto.State = ADODB.ObjectStateEnum.adStateOpen Then
                                    lrsTipoCusto.Close()
                                End If
                                ' Advances to the next order; this step sits inside the success
                                ' branch of the totals query.
                                .MoveNext()
                            End If
                        Loop
                    End If
                    ' Closed once all orders have been read.
                    If lrsOrdens.State = ADODB.ObjectStateEnum.adStateOpen Then
                        lrsOrdens.Close()
                    End If
                End With
            End If

            ' Shown after every confirmed run, whether or not any order produced a charge.
            MsgBox("Operação realizada com sucesso!", vbInformation, gstrTituloMensagem)
        End If
    End Sub

#End Region

#End Region

End Class
