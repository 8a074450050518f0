''' <summary>
''' Builds a monthly allocation of an administrative amount over work orders and writes it to the
''' database. The preview button validates the month/year, expense and units boxes, then Visualizar
''' sums each order's cost entries for that month into lvOrdens. It takes the lesser of the expense
''' share and 10% of the order total as the amount to allocate, and splits that amount across the
''' orders. Separately, leaving any of the 26 expense value boxes retotals them and refreshes each
''' matching per label. Processar can run only after a preview has filled lvOrdens, since
''' btnProcessar starts disabled; it reads the list and the per labels to insert a cost entry and
''' its ledger entries for each order.
''' </summary>
Public Class frmLanRateio

    ''' <summary>
    ''' Shared buffer for the SQL text; Visualizar and each step of Processar overwrite it before
    ''' running it.
    ''' </summary>
    Private pstrSQL As String

    Private Sub btnVisualizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVisualizar.Click

        ValidarForm("V")

    End Sub

    Private Sub btnFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Replaces every typed character with its uppercase form before it reaches the focused
    ''' control.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        e.KeyChar = e.KeyChar.ToString.ToUpper

    End Sub

    ''' <summary>
    ''' Marks the three required boxes through ValidarCampoObrigatorio, then asks
    ''' MostrarCamposNaoPreenchidos for the verdict. Only a truthy verdict runs the action: "V" runs
    ''' the preview, and any other code runs the posting. The verdict is also the return value.
    ''' </summary>
    Private Function ValidarForm(ByVal astrTipo As String)

        ValidarCampoObrigatorio(txtMesAno, "Data deve ser informada", "/")
        ValidarCampoObrigatorio(txtDespesas, "Valor de Despesas deve ser informado", ",0")
        ValidarCampoObrigatorio(txtUnidades, "Valor de Unidades deve ser informado", ",0")

        ValidarForm = MostrarCamposNaoPreenchidos()

        If ValidarForm Then

            If astrTipo = "V" Then

                Me.Visualizar()

            Else

                Me.Processar()

            End If

        End If

    End Function

    Private Sub LimparCamposLocal()

        LimparCamposDoForm(Me, txtMesAno)

    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then

            Me.Close()

        ElseIf e.KeyCode = Keys.Enter Then

            ' Enter moves focus to the next control by simulating a Tab key press.
            SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMesAno.GotFocus, txtDespesas.GotFocus, txtUnidades.GotFocus, txtValor00.GotFocus, txtValor01.GotFocus, txtValor02.GotFocus, txtValor03.GotFocus, txtValor04.GotFocus, txtValor05.GotFocus, txtValor06.GotFocus, txtValor07.GotFocus, txtValor08.GotFocus, txtValor09.GotFocus, txtValor10.GotFocus, txtValor11.GotFocus, txtValor12.GotFocus, txtValor13.GotFocus, txtValor14.GotFocus, txtValor15.GotFocus, txtValor16.GotFocus, txtValor17.GotFocus, txtValor18.GotFocus, txtValor19.GotFocus, txtValor20.GotFocus, txtValor21.GotFocus, txtValor22.GotFocus, txtValor23.GotFocus, txtValor24.GotFocus, txtValor25.GotFocus

        ' Late-bound call on the focused text box, so typing a new value replaces the whole old
        ' one.
        sender.SelectAll()

    End Sub

    Private Sub Visualizar()

        Dim rsAux As New ADODB.Recordset
        Dim strTipoCusto As String
        Dim strModelo, strOrdem, strSubOrdem, strConta, strTot As String
        Dim lviItem As New ListViewItem
        Dim dblTotOrdem As Double, intIndex As Integer
        Dim dblValor As Double, intLinha As Integer, intId As Integer

        ' Chooses the cost type codes summed in the preview from gstrModeloOrdem: "ODD" gives
        ' (5,6), "ODA" gives (4,5), and any other value gives (3,4). The text is pasted straight
        ' into the IN clause.
        If gstrModeloOrdem = "ODD" Then
            strTipoCusto = "(5,6)"
        ElseIf gstrModeloOrdem = "ODA" Then
            strTipoCusto = "(4,5)"
        Else
            strTipoCusto = "(3,4)"
        End If

        ' Sums l.valor for each order over the chosen cost types. The month and year filters are
        ' quoted strings taken from txtMesAno through Esquerda and Direita.
        pstrSQL = "SELECT o.id_ordem, " & _
                "o.modelo_ordem, " & _
                "o.cod_tipo_ordem, " & _
                "o.sub_ordem, " & _
                "i.cod_conta, " & _
                "sum(l.valor) AS total " & _
                "FROM cad_classificacao_item AS i, " & _
                "     cad_classificacao AS c, " & _
                "     cad_ordem AS o, " & _
                "     lan_custo AS l " & _
                "WHERE i.id_classificacao = c.id_classificacao " & _
                "  AND o.id_ordem = c.id_ordem " & _
                "  AND o.id_ordem = l.id_ordem " & _
                "  AND l.cod_tipo_custo IN " & strTipoCusto & " " & _
                "  AND MONTH(l.data) = """ & Esquerda(Me.txtMesAno.Text, 2) & """ " & _
                "  AND YEAR(l.data) = """ & Direita(Me.txtMesAno.Text, 4) & """ " & _
                "GROUP BY o.id_ordem"

        If Consultar(pstrSQL, rsAux, True) Then

            ' The running order total must restart at zero, because it feeds every percentage
            ' below.
            dblTotOrdem = 0

            lvOrdens.Items.Clear()

            With rsAux

                If .RecordCount > 0 Then

                    Do While Not .EOF

                        ' Turns each column into text, using "" for empty values, before it goes
                        ' into the list.
                        strModelo = IIf(String.IsNullOrEmpty(.Fields("modelo_ordem").Value.ToString()), "", .Fields("modelo_ordem").Value.ToString())
                        strOrdem = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString()), "", .Fields("cod_tipo_ordem").Value.ToString())
                        strSubOrdem = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString()), "", .Fields("sub_ordem").Value.ToString())
                        strConta = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", .Fields("cod_conta").Value.ToString())
                        strTot = IIf(String.IsNullOrEmpty(.Fields("total").Value.ToString()), "", .Fields("total").Value.ToString())
                        intId = IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString()), "", .Fields("id_ordem").Value.ToString())


                        ' Column layout the rest of the form relies on: 0 model, 1 order type, 2
                        ' sub order, 3 account, 4 total, 5 percent, 6 allocated value, 7 order id.
                        ' Processar reads columns 0, 3, 6 and 7 by position.
                        lviItem = lvOrdens.Items.Add(strModelo, 0)
                        lviItem.SubItems.Add(strOrdem)
                        lviItem.SubItems.Add(strSubOrdem)
                        lviItem.SubItems.Add(strConta)
                        lviItem.SubItems.Add(Format(strTot, "standard"))
                        lviItem.SubItems.Add("")
                        lviItem.SubItems.Add("")
                        lviItem.SubItems.Add(intId)

                        dblTotOrdem += CDbl(strTot)

                        ListViewZebrada(lvOrdens)

                        .MoveNext()

                    Loop

                End If

                ' Closes the recordset once every row has been read, before the summary is
                ' computed.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()

                ' Shows the order total as the third-party figure. The overall total is that
                ' figure plus the units value, e.g. 1000 + 1000 = 2000.
                txtTotOrdem.Text = Format(dblTotOrdem, "standard")
                txtPessoalTerceiros.Text = txtTotOrdem.Text
                txtUnidOperativa.Text = txtUnidades.Text
                txtTotal.Text = Format(dblTotOrdem + CDbl(txtUnidOperativa.Text), "standard")

                ' Each share is a percentage of the overall total. In the example both are 50, and
                ' their sum gives the 100 shown in txtPercTotal.
                txtPercPessoalTerceiros.Text = Format(dblTotOrdem / CDbl(txtTotal.Text) * 100, "standard")
                txtPercUnidOperativa.Text = Format(CDbl(txtUnidOperativa.Text) / CDbl(txtTotal.Text) * 100, "standard")
                txtPercTotal.Text = Format(CDbl(txtPercPessoalTerceiros.Text) + CDbl(txtPercUnidOperativa.Text), "standard")
                ' Two caps are computed: expenses times the third-party percentage, and 10% of the
                ' order total. With expenses 3000 and 50%, the first cap is 1500; the second is
                ' 1000 × 10 / 100 = 100.
                txtMaxDespesa.Text = Format(CDbl(txtDespesas.Text) * CDbl(txtPercPessoalTerceiros.Text) / 100, "standard")
                txtMax10.Text = Format(dblTotOrdem * 10 / 100, "standard")

                ' The lesser cap becomes the amount to allocate, so 100 in the example. When the
                ' caps are equal, the else branch gives the same value.
                If CDbl(txtMaxDespesa.Text) < CDbl(txtMax10.Text) Then

                    txtValorRateio.Text = Format(CDbl(txtMaxDespesa.Text), "standard")

                Else

                    txtValorRateio.Text = Format(CDbl(txtMax10.Text), "standard")

                End If

                ' Each order's percentage of dblTotOrdem is computed from the formatted total text
                ' read back. For totals 600 and 400 out of 1000, this gives 60.00 and 40.00.
                For intIndex = 0 To lvOrdens.Items.Count - 1

                    lvOrdens.Items(intIndex).SubItems(5).Text = Format(CDbl(lvOrdens.Items(intIndex).SubItems(4).Text) / dblTotOrdem * 100, "standard")

                Next

                dblValor = 0

                ' Each order receives its percentage of the allocated amount, rounded to two
                ' decimals by the "standard" format, e.g. 60% of 100 = 60.00. The rounded values
                ' are summed for the check below.
                For intIndex = 0 To lvOrdens.Items.Count - 1

                    lvOrdens.Items(intIndex).SubItems(6).Text = Format(CDbl(lvOrdens.Items(intIndex).SubItems(5).Text) * CDbl(txtValorRateio.Text) / 100, "standard")
                    dblValor = dblValor + CDbl(lvOrdens.Items(intIndex).SubItems(6).Text)

                Next

                ' Rounding can leave the sum short or over. For three orders at 33.33% of 100, the
                ' shares sum to 99.99, so the 0.01 difference is added to the first order, which
                ' becomes 33.34.
                Dim dblDiferenca As Double = CDbl(txtValorRateio.Text) - dblValor

                If dblDiferenca <> 0 AndAlso lvOrdens.Items.Count > 0 Then
                    lvOrdens.Items(0).SubItems(6).Text = CDbl(lvOrdens.Items(0).SubItems(6).Text) + dblDiferenca
                End If

                ' Posting is allowed only when the preview produced rows; otherwise the button
                ' stays disabled.
                If lvOrdens.Items.Count > 0 Then

                    btnProcessar.Enabled = True

                Else

                    btnProcessar.Enabled = False

                End If

            End With

        End If

    End Sub

    Private Sub txtMesAno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMesAno.LostFocus

        ' Normalises the month/year text through FormatarData each time the box loses focus.
        txtMesAno.Text = FormatarData(txtMesAno, 1)

    End Sub

    ''' <summary>
    ''' Reformats the value that was just left as a decimal, then recomputes the expense total and
    ''' the per labels.
    ''' </summary>
    Private Sub Executar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDespesas.LostFocus, txtUnidades.LostFocus, txtValor00.LostFocus, txtValor01.LostFocus, txtValor02.LostFocus, txtValor03.LostFocus, txtValor04.LostFocus, txtValor05.LostFocus, txtValor06.LostFocus, txtValor07.LostFocus, txtValor08.LostFocus, txtValor09.LostFocus, txtValor10.LostFocus, txtValor11.LostFocus, txtValor12.LostFocus, txtValor13.LostFocus, txtValor14.LostFocus, txtValor15.LostFocus, txtValor16.LostFocus, txtValor17.LostFocus, txtValor18.LostFocus, txtValor19.LostFocus, txtValor20.LostFocus, txtValor21.LostFocus, txtValor22.LostFocus, txtValor23.LostFocus, txtValor24.LostFocus, txtValor25.LostFocus

        sender.Text = FormatarDecimal(sender.Text)

        TotalizarDespesas()

    End Sub

    ''' <summary>
    ''' Adds up the 26 txt boxes found by BuscarValorDespesas for indexes 0 to 25. The total box's
    ''' own Text serves as the running total between iterations. After the loop, the sum is
    ''' formatted and the percentages are refreshed.
    ''' </summary>
    Private Sub TotalizarDespesas()

        Dim intIndex As Integer

        txtTotalDespesas.Text = 0

        For intIndex = 0 To 25

            txtTotalDespesas.Text = CDbl(txtTotalDespesas.Text) + CDbl(BuscarValorDespesas("txt", Formatar(intIndex, "##", True)))

        Next

        txtTotalDespesas.Text = Format(txtTotalDespesas.Text, "standard")

        RepresentacaoTotal()

    End Sub

    ''' <summary>
    ''' Each per label shows its value's share of the total. The * 100 and / 100 cancel out, leaving
    ''' value/total for the "percent" format, e.g. 250 of 1000 shows as 25.00%. A total of zero or
    ''' less skips the division and writes "0,00%" directly.
    ''' </summary>
    Private Sub RepresentacaoTotal()

        If CDbl(txtTotalDespesas.Text) > 0 Then

            per00.Text = Format(CDbl(txtValor00.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per01.Text = Format(CDbl(txtValor01.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per02.Text = Format(CDbl(txtValor02.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per03.Text = Format(CDbl(txtValor03.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per04.Text = Format(CDbl(txtValor04.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per05.Text = Format(CDbl(txtValor05.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per06.Text = Format(CDbl(txtValor06.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per07.Text = Format(CDbl(txtValor07.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per08.Text = Format(CDbl(txtValor08.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per09.Text = Format(CDbl(txtValor09.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per10.Text = Format(CDbl(txtValor10.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per11.Text = Format(CDbl(txtValor11.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per12.Text = Format(CDbl(txtValor12.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per13.Text = Format(CDbl(txtValor13.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per14.Text = Format(CDbl(txtValor14.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per15.Text = Format(CDbl(txtValor15.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per16.Text = Format(CDbl(txtValor16.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per17.Text = Format(CDbl(txtValor17.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per18.Text = Format(CDbl(txtValor18.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per19.Text = Format(CDbl(txtValor19.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per20.Text = Format(CDbl(txtValor20.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per21.Text = Format(CDbl(txtValor21.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per22.Text = Format(CDbl(txtValor22.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per23.Text = Format(CDbl(txtValor23.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per24.Text = Format(CDbl(txtValor24.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")
            per25.Text = Format(CDbl(txtValor25.Text) * 100 / CDbl(txtTotalDespesas.Text) / 100, "percent")


        Else

            per00.Text = "0,00%"
            per01.Text = "0,00%"
            per02.Text = "0,00%"
            per03.Text = "0,00%"
            per04.Text = "0,00%"
            per05.Text = "0,00%"
            per06.Text = "0,00%"
            per07.Text = "0,00%"
            per08.Text = "0,00%"
            per09.Text = "0,00%"
            per10.Text = "0,00%"
            per11.Text = "0,00%"
            per12.Text = "0,00%"
            per13.Text = "0,00%"
            per14.Text = "0,00%"
            per15.Text = "0,00%"
            per16.Text = "0,00%"
            per17.Text = "0,00%"
            per18.Text = "0,00%"
            per19.Text = "0,00%"
            per20.Text = "0,00%"
            per21.Text = "0,00%"
            per22.Text = "0,00%"
            per23.Text = "0,00%"
            per24.Text = "0,00%"
            per25.Text = "0,00%"

        End If

    End Sub

    ''' <summary>
    ''' Returns the Text of the first control in tabDespesas whose name starts with astrTipo and
    ''' contains astrIndex, or "" when none matches. The search follows the collection's order and
    ''' stops at the first hit.
    ''' </summary>
    Private Function BuscarValorDespesas(ByVal astrTipo As String, ByVal astrIndex As String)

        Dim objObject As Object

        BuscarValorDespesas = ""

        For Each objObject In tabDespesas.Controls

            If InStr(objObject.Name, astrIndex) And Esquerda(objObject.Name, 3) = astrTipo Then

                BuscarValorDespesas = objObject.Text

                Exit For

            End If

        Next

    End Function

    Private Sub frmLanRateio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Stays disabled until a preview fills lvOrdens, because Processar reads the list's
        ' columns.
        btnProcessar.Enabled = False

    End Sub

    Private Sub btnProcessar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcessar.Click

        ValidarForm("P")

    End Sub

    Private Sub Processar()

        Dim intIndex As Integer, intDespesa As Integer, intCustoId As Integer, dblValor As Double
        Dim intConta As Integer, dblValorRateio As Double
        Dim strData As String
        Dim dblTotRateio As Double, dblValorRateado(25) As Double, dblValorDif As Double

        For intIndex = 0 To lvOrdens.Items.Count - 1

            ' The row's model chooses the cost type written: 8 for "ODD", 7 for "ODA", 6
            ' otherwise.
            If lvOrdens.Items(intIndex).SubItems(0).Text = "ODD" Then
                intConta = 8
            ElseIf lvOrdens.Items(intIndex).SubItems(0).Text = "ODA" Then
                intConta = 7
            Else
                intConta = 6
            End If

            ' The posting date is the first day of the entered month, converted by TratarData.
            strData = "01/" & txtMesAno.Text

            ' Inserts the order's allocated value as a cost entry tagged 'RATEIO'. The Replace
            ' turns a comma decimal separator from CDbl's string form into a point.
            pstrSQL = "INSERT INTO lan_custo " & _
                    "SET id_ordem = """ & _
                      lvOrdens.Items(intIndex).SubItems(7).Text & _
                     """, " & _
            "conta_contabil = NULL, " & _
            "cod_tipo_custo = """ & _
                     intConta & _
                     """, " & _
            "data = """ & _
                     TratarData(strData) & _
                     """, " & _
            "num_doc = 'RATEIO', " & _
            "valor = """ & _
                Replace(CDbl(lvOrdens.Items(intIndex).SubItems(6).Text), ",", ".") & _
            """, " & _
            "id_hp = NULL, " & _
            "compl_hp = 'VLR REF. RATEIO ADMINISTRAÇÃO CENTRAL', " & _
            "lancto_contab_custo = 0, " & _
            "verificar_data = 0 "

            Executar(pstrSQL)

            ' The new cost entry's id links the ledger entries below to it.
            intCustoId = getLastInsertID("lan_custo")

            ' A debit entry ('D') for the full allocated value, booked to the order's account from
            ' column 3.
            pstrSQL = "INSERT INTO lan_contabil " & _
            "SET id_custo = """ & _
                intCustoId & _
                """, " & _
            "conta = """ & _
                lvOrdens.Items(intIndex).SubItems(3).Text & _
            """, " & _
            "valor = """ & _
                Replace(CDbl(lvOrdens.Items(intIndex).SubItems(6).Text), ",", ".") & _
            """, " & _
            "complemento = 'VLR REF. RATEIO ADMINISTRAÇÃO CENTRAL', " & _
            "tipo = 'D', " & _
            "id_tipo_custo = """ & _
                intConta & _
            """ "

            Executar(pstrSQL)

            dblTotRateio = 0

            ' Splits the order's value across each expense category whose per label is above zero,
            ' rounding each part to two decimals. For a value of 100 and three categories at
            ' 33.33%, the parts are 33.33 each, summing to 99.99.
            For intDespesa = 0 To 25

                If CDbl(Replace(BuscarValorDespesas("per", Formatar(intDespesa, "##", True)), "%", "")) > CDbl("0,00") Then

                    dblValorRateado(intDespesa) = Format(CDbl(lvOrdens.Items(intIndex).SubItems(6).Text) * (CDbl(Replace(BuscarValorDespesas("per", Formatar(intDespesa, "##", True)), "%", "")) / 100), "standard")

                    dblTotRateio = dblTotRateio + dblValorRateado(intDespesa)

                End If

            Next

            ' When the rounded parts miss the order's value, the whole difference goes to the
            ' first category with a positive part. In the example, 33.33 becomes 33.34, so the
            ' credits equal the debit.
            If CDbl(lvOrdens.Items(intIndex).SubItems(6).Text) <> dblTotRateio Then

                dblValorDif = CDbl(lvOrdens.Items(intIndex).SubItems(6).Text) - dblTotRateio

                For intDespesa = 0 To 25

                    If dblValorRateado(intDespesa) > 0 Then

                        dblValorRateado(intDespesa) = dblValorRateado(intDespesa) + dblValorDif

                        Exit For

                    End If

                Next


            End If

            ' A credit entry ('C') is written for each category with a positive percentage. Its
            ' account is the lbl label text with ":" removed, followed by ".00.001".
            For intDespesa = 0 To 25

                If CDbl(Replace(BuscarValorDespesas("per", Formatar(intDespesa, "##", True)), "%", "")) > CDbl("0,00") Then

                    pstrSQL = "INSERT INTO lan_contabil " & _
                "SET id_custo = """ & _
                    intCustoId & _
                    """, " & _
                "conta = """ & _
                    Replace(BuscarValorDespesas("lbl", Formatar(intDespesa, "##", True)), ":", "") & _
                    ".00.001" & _
                """, " & _
                "valor = """ & _
                    Replace(dblValorRateado(intDespesa), ",", ".") & _
                """, " & _
                "complemento = 'VLR REF. RATEIO ADMINISTRAÇÃO CENTRAL', " & _
                "tipo = 'C', " & _
                "id_tipo_custo = """ & _
                    intConta & _
                """ "

                    Executar(pstrSQL)

                End If

            Next

        Next

        ' Reported once, after every row in lvOrdens has been posted.
        MsgBox("Processamento concluído.", vbInformation, gstrTituloMensagem)

    End Sub

End Class
