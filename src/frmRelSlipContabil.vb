''' <summary>
''' Builds a ledger slip report from cost entries and shows it in a report viewer form. On load,
''' both date pickers are set from the configured month and year, and the account and cost-type
''' combo boxes are filled from lookup tables limited to gstrModeloOrdem. Printing, by button or
''' Ctrl+P, turns the non-blank filters into AND clauses and joins entries, their items and optional
''' history text. The rows are then bound to a Crystal report with a header subreport and three
''' parameters. pstrSQL is scratch space that each query method overwrites.
''' </summary>
Public Class frmRelSlipContabil

    Private pstrSQL As String
    ''' <summary>
    ''' Read once when the form is created; if either value is not numeric, Load leaves the date
    ''' pickers at their defaults.
    ''' </summary>
    Private pstrMesContabil As String = getConfig("MES_CONTABIL", "")
    Private pstrAnoContabil As String = getConfig("ANO_CONTABIL", "")

    Private Sub frmRelSlipContabil_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelSlipContabil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If IsNumeric(pstrAnoContabil) AndAlso IsNumeric(pstrMesContabil) Then
            ' Both pickers start on day 1 because the query widens the final date to the end of
            ' its month. For month 3, the range runs from -3-01 to -3-31.
            dtpDataInicial.Value = DateSerial(CInt(pstrAnoContabil), CInt(pstrMesContabil), 1)
            dtpDataFinal.Value = DateSerial(CInt(pstrAnoContabil), CInt(pstrMesContabil), 1)
        End If

        PreencherComboBox()
        PreencherComboBoxTipoCusto()

    End Sub

    ''' <summary>
    ''' Backslashes are doubled before quotes are escaped, because values end up inside
    ''' double-quoted literals. In the other order, the backslash added before a quote would be
    ''' doubled too. For example, a"b becomes a\"b, and Nothing becomes "".
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("""", "\""")
    End Function

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim objRelat As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim adoRs As New ADODB.Recordset
        Dim strFiltro As String
        Dim oFrm As frmRelatorio

        strFiltro = ""

        ' The form stays disabled and the wait form stays open until one of the two exit paths
        ' below reverses both.
        Me.Enabled = False
        AbrirFormAguarde("", Nothing)
        ' A blank (after Trim) textbox adds no restriction, but the untrimmed text is what gets
        ' compared.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strFiltro = strFiltro & " AND c.cod_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ "
        End If
        If Len(Trim(txtSubOrdem.Text)) > 0 Then
            strFiltro = strFiltro & " AND c.sub_ordem = """ & EscaparSQL(txtSubOrdem.Text) & """ "
        End If
        If Len(Trim(cbxConta.Text)) > 0 Then
            strFiltro = strFiltro & " AND c.conta = """ & EscaparSQL(cbxConta.Text) & """ "
        End If
        If Len(Trim(cbxTipoCusto.Text)) > 0 Then
            ' The comparison uses the selected item's stored code, not the shown description. The
            ' leading blank item has empty text, so it adds no filter.
            strFiltro = strFiltro & " AND c.cod_tipo_custo = """ & EscaparSQL(Convert.ToString(CType(cbxTipoCusto.SelectedItem, clsMeuItemData).pobjValor)) & """ "
        End If

        ' Each entry item gives one row, and its value goes to debit or credit according to its
        ' type. The day parts of both pickers are ignored: an initial date in month 4 and a final
        ' date in month 6 give -4-01 to the last day of month 6, taken from UltimoDiaMes.
        pstrSQL = "SELECT c.id_lan_custo, " & _
                  "       i.cod_conta_contab, " & _
                  "       c.data, " & _
                  "       if(h.descricao is not null,concat(h.descricao,' ',c.num_doc, ' ', c.compl_hp),c.compl_hp) AS descricao_hp, " & _
                  "       if(i.tipo = 'D', i.valor, 0) AS debito, " & _
                  "       if(i.tipo = 'C', i.valor, 0) AS credito " & _
                  "FROM lan_custo_item AS i, " & _
                  "lan_custo AS c LEFT OUTER JOIN cad_hp AS h ON (c.id_hp = h.id_hp) " & _
                  "WHERE c.id_lan_custo = i.id_lan_custo " & strFiltro & _
                  "   AND c.modelo_ordem = """ & gstrModeloOrdem & """ " & _
                  "  AND i.modelo_ordem = """ & gstrModeloOrdem & """ " & _
                  "  AND c.data BETWEEN """ & Year(CDate(dtpDataInicial.Text)) & "-" & Month(CDate(dtpDataInicial.Text)) & "-01""" & _
                  " AND """ & Year(CDate(dtpDataFinal.Text)) & "-" & Month(CDate(dtpDataFinal.Text)) & "-" & UltimoDiaMes(Month(CDate(dtpDataFinal.Text)), Year(CDate(dtpDataFinal.Text))) & """ " & _
                  "ORDER BY c.data, c.id_lan_custo "

        ' If the query fails, nothing is shown and only the form state is restored.
        If Consultar(pstrSQL, adoRs, True, False) Then
            With adoRs
                If .RecordCount > 0 Then
                    Try
                        ' If the report file cannot be loaded, this path does its own cleanup and
                        ' exits, because the cleanup at the end of the method would be skipped.
                        objRelat.Load(Application.StartupPath & "\rel\relSlipContabil.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\relSlipContabil.rpt", MsgBoxStyle.Critical)
                        Me.Enabled = True
                        frmAguarde.Close()
                        .Close()
                        objRelat.Dispose()
                        Exit Sub
                    End Try

                    objRelat.SetDataSource(adoRs)        'carregar recordset
                    ' The header subreport gets its own data source, separate from the main
                    ' recordset.
                    objRelat.Subreports("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio()) 'carregar cabeçalho
                    objRelat.SetParameterValue("p_titulo", "SLIP Contábil - " & gstrModeloOrdem)
                    objRelat.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                    objRelat.SetParameterValue("p_descricao", "Período de: " & dtpDataInicial.Text & " a " & dtpDataFinal.Text)

                    ' The viewer form takes the ReportDocument and is shown without blocking, with
                    ' this form as owner, so objRelat is not disposed here.
                    oFrm = New frmRelatorio
                    oFrm.cryRpt = objRelat
                    oFrm.Show(Me)
                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
                    objRelat.Dispose()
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
        Me.Close()
    End Sub

    Private Sub PreencherComboBox()
        Dim adoRs As New ADODB.Recordset
        Dim strFiltro As String = ""

        ' A non-blank order code limits the accounts to matching cod_tipo_ordem rows, and GROUP BY
        ' makes each account appear once.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strFiltro = " AND cod_tipo_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ "
        Else
            strFiltro = ""
        End If

        Me.cbxConta.Items.Clear()

        pstrSQL = "SELECT cod_conta " & _
                  "FROM cad_tipo_ordem " & _
                  "WHERE modelo_ordem = """ & gstrModeloOrdem & """ " & strFiltro & _
                  " GROUP BY cod_conta " & _
                  "ORDER BY cod_conta"

        If Consultar(pstrSQL, adoRs, True, False) Then
            With adoRs
                If .RecordCount > 0 Then
                    ' The leading empty entry lets the user clear the account filter. It is added
                    ' only when accounts exist.
                    Me.cbxConta.Items.Add("")
                    Do While Not .EOF
                        Me.cbxConta.Items.Add(IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", .Fields("cod_conta").Value.ToString()))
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
        Dim adoRs As New ADODB.Recordset
        Dim strFiltro As String = ""

        Me.cbxTipoCusto.Items.Clear()

        pstrSQL = "SELECT cod_tipo_custo, descricao " & _
                  "FROM cad_tipo_custo " & _
                  "WHERE modelo_ordem = """ & gstrModeloOrdem & """ " & _
                  "ORDER BY cod_tipo_custo "

        If Consultar(pstrSQL, adoRs, True, False) Then
            With adoRs
                If .RecordCount > 0 Then
                    Me.cbxTipoCusto.Items.Add(New clsMeuItemData("", ""))

                    Do While Not .EOF
                        Me.cbxTipoCusto.Items.Add(New clsMeuItemData(.Fields("cod_tipo_custo").Value.ToString(), .Fields("descricao").Value.ToString()))
                        .MoveNext()
                    Loop

                    ' Selecting the blank first item makes "no cost-type filter" the default.
                    Me.cbxTipoCusto.SelectedIndex = 0
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If
    End Sub

End Class
