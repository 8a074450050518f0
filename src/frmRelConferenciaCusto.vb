' Builds a cost-entry conference report for the current order model, filtered by order, sub-order,
' account, cost type and a month range. On load, both date pickers start on the configured
' accounting month and the two filter combos are filled. The print button turns the filled-in
' fields into double-quoted SQL literals escaped by EscaparTexto and runs the query. It then loads
' the Crystal report file and opens it in a separate viewer form. The fill routines and the print
' routine reuse the same pstrSQL field.
Imports CrystalDecisions.CrystalReports.Engine
Imports ADODB

Public Class frmRelConferenciaCusto

    Private pstrSQL As String

    ''' <summary>
    ''' Read from config when the form is built; Load passes them through CInt, so an empty or
    ''' non-numeric value throws there.
    ''' </summary>
    Private pstrMesContabil As String = getConfig("MES_CONTABIL", "")
    Private pstrAnoContabil As String = getConfig("ANO_CONTABIL", "")

    Private Sub frmRelConferenciaCusto_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '-------------------------------------
        'Rotina para capturar as teclas de funçao
        '
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelConferenciaCusto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the month and year of each picker are used when printing, so the default range
        ' covers the whole configured accounting month.
        dtpDataInicial.Value = DateSerial(CInt(pstrAnoContabil), CInt(pstrMesContabil), 1)
        dtpDataFinal.Value = DateSerial(CInt(pstrAnoContabil), CInt(pstrMesContabil), 1)

        ' The order textbox is still empty at this point, so the account list is not narrowed by
        ' order.
        PreencherComboBox()
        PreencherComboBoxTipoCusto()
    End Sub

    ''' <summary>
    ''' Backslashes are doubled before quotes are escaped; in the other order, the backslash added
    ''' for a quote would be doubled too. For example, a"b becomes a\"b and a\b becomes a\\b.
    ''' </summary>
    Private Function EscaparTexto(ByVal strTexto As String) As String
        Return Replace(Replace(strTexto, "\", "\\"), """", "\""")
    End Function

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        '-------------------------------------
        'Rotina para imprimir o relatório
        Dim objRelatorio As New ReportDocument
        Dim objRs As New Recordset
        Dim strFiltro As String = ""

        ' The form is disabled and the waiting form is shown until the routine ends or the report
        ' file fails to load; both paths restore them.
        Me.Enabled = False
        AbrirFormAguarde("", Nothing)

        'Se foi digitada a ordem então adiciona ao SQL
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strFiltro = strFiltro & " AND c.cod_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ "
        End If

        'Se foi digitada a subordem então adiciona ao SQL
        If Len(Trim(txtSubOrdem.Text)) > 0 Then
            strFiltro = strFiltro & " AND c.sub_ordem = """ & EscaparTexto(txtSubOrdem.Text) & """ "
        End If

        'Se foi digitada a conta então adiciona ao SQL
        If Len(Trim(cbxConta.Text)) > 0 Then
            strFiltro = strFiltro & " AND c.conta = """ & EscaparTexto(cbxConta.Text) & """ "
        End If

        'Se foi selecionado o tipo de custo então adiciona ao SQL
        If Len(Trim(cbxTipoCusto.Text)) > 0 Then
            ' Filters on the stored value of the selected item rather than on the displayed text.
            strFiltro = strFiltro & " AND c.cod_tipo_custo = """ & EscaparTexto(CStr(CType(cbxTipoCusto.SelectedItem, clsMeuItemData).pobjValor)) & """ "
        End If


        'Monta SQL
        pstrSQL = "SELECT id_lan_custo, cod_ordem, sub_ordem, conta, data, num_doc, valor, compl_hp, "
        ' Code and description are joined into one column each; the LEFT joins keep entries that
        ' have no matching history or cost type row.
        pstrSQL &= "CONCAT(c.cod_tipo_custo, ' ', t.descricao) AS tipo_custo, CONCAT(c.id_hp, ' ', h.descricao) AS hp "
        pstrSQL &= "FROM lan_custo AS c "
        pstrSQL &= "LEFT OUTER JOIN cad_hp AS h ON (c.id_hp = h.id_hp) "
        ' A cost type matches only when both its code and its order model equal the entry's.
        pstrSQL &= "LEFT OUTER JOIN cad_tipo_custo AS t ON (c.cod_tipo_custo = t.cod_tipo_custo AND c.modelo_ordem = t.modelo_ordem) "
        pstrSQL &= "WHERE c.modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ " & strFiltro & " "
        ' Runs from day 1 of the start month to the last day of the end month, so the days chosen
        ' in the pickers are ignored. The month is not zero-padded, so month 3 is written as -3-.
        pstrSQL &= "  AND c.data BETWEEN """ & Year(CDate(dtpDataInicial.Text)) & "-" & Month(CDate(dtpDataInicial.Text)) & "-01"" AND """ & Year(CDate(dtpDataFinal.Text)) & "-" & Month(CDate(dtpDataFinal.Text)) & "-" & UltimoDiaMes(Month(CDate(dtpDataFinal.Text)), Year(CDate(dtpDataFinal.Text))) & """ "
        pstrSQL &= "ORDER BY c.data, c.id_lan_custo "

        'Executa SQL
        If Consultar(pstrSQL, objRs, True, False) Then
            With objRs
                If .RecordCount > 0 Then
                    Try
                        ' The report file is expected in the rel folder next to the executable.
                        objRelatorio.Load(Application.StartupPath & "\rel\relConferenciaCusto.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\relConferenciaCusto.rpt", MsgBoxStyle.Critical)
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            .Close()
                        End If
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End Try

                    objRelatorio.SetDataSource(objRs)
                    ' The header subreport is fed by its own data, separate from the entries.
                    objRelatorio.Subreports.Item("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio())
                    objRelatorio.SetParameterValue("p_titulo", "Conferência de Custos - " & gstrModeloOrdem)
                    objRelatorio.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                    objRelatorio.SetParameterValue("p_descricao", "Período de: " & dtpDataInicial.Text & " a " & dtpDataFinal.Text)

                    Dim objFormRel As New frmRelatorio
                    objFormRel.cryRpt = objRelatorio
                    ' Non-modal and owned by this form, so the user can print again while a report
                    ' is open.
                    objFormRel.Show(Me)
                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If

        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        '-------------------------------------
        'Rotina para fechar o formulário
        '
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists distinct account codes for the model, optionally narrowed by the order text, with a
    ''' blank first entry so the account filter can be left empty.
    ''' </summary>
    Private Sub PreencherComboBox()
        Dim objRsConta As New Recordset
        Dim strFiltro As String = ""

        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strFiltro = " AND cod_tipo_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ "
        Else
            strFiltro = ""
        End If

        cbxConta.Items.Clear()
        pstrSQL = "SELECT cod_conta FROM cad_tipo_ordem " & _
                  "WHERE modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ " & strFiltro & _
                  " GROUP BY cod_conta " & _
                  "ORDER BY cod_conta"
        If Consultar(pstrSQL, objRsConta, True, False) Then
            With objRsConta
                If .RecordCount > 0 Then
                    cbxConta.Items.Add("")
                    Do While Not .EOF
                        ' Null fields turn into empty-string entries.
                        cbxConta.Items.Add(IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString))
                        .MoveNext()
                    Loop
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If
    End Sub

    Private Sub PreencherComboBoxTipoCusto()
        Dim objRs As New Recordset
        Dim strFiltro As String = ""

        cbxTipoCusto.Items.Clear()
        ' Each entry holds the cost type code as its value and the description alongside it; print
        ' reads that value.
        pstrSQL = "SELECT cod_tipo_custo, descricao FROM cad_tipo_custo WHERE modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ ORDER BY cod_tipo_custo "
        If Consultar(pstrSQL, objRs, True, False) Then
            With objRs
                If .RecordCount > 0 Then
                    cbxTipoCusto.Items.Add(New clsMeuItemData("", ""))
                    Do While Not .EOF
                        cbxTipoCusto.Items.Add(New clsMeuItemData(.Fields("cod_tipo_custo").Value.ToString, .Fields("descricao").Value.ToString))
                        .MoveNext()
                    Loop
                    ' The blank item is selected only when at least one cost type exists.
                    cbxTipoCusto.SelectedIndex = 0
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If
    End Sub

End Class
