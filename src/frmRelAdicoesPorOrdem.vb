''' <summary>
''' A Windows form that prints a per-order report for one accounting month, either of additions or
''' of write-offs, chosen by pstrTipoDeRelatorio. The caller must set pstrTipoDeRelatorio before the
''' form loads, because Load uses it for the window title and the print button uses it to pick the
''' source table, the query and the report titles. Optional order, sub-order and material filters
''' are added to the query's WHERE clause. The material code comes from a search form that calls
''' back LocalizarMaterial, or from pressing Enter in the code box. Results are bound to a Crystal
''' report and shown in frmRelatorio.
''' </summary>
Public Class frmRelAdicoesPorOrdem

    Dim pstrSQL As String
    ''' <summary>
    ''' These are read when the form is created and converted with CInt in Load, so both settings
    ''' must hold numbers or Load throws.
    ''' </summary>
    Dim pstrMesContabil As String = getConfig("MES_CONTABIL", "")
    Dim pstrAnoContabil As String = getConfig("ANO_CONTABIL", "")

    ''' <summary>
    ''' "Adição" selects additions; any other value, Nothing included, selects write-offs.
    ''' </summary>
    Public pstrTipoDeRelatorio As String

    Private Sub frmRelAdicoesPorOrdem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        End If
    End Sub

    Private Sub frmRelAdicoesPorOrdem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the year and month of this date are used later, so the day is fixed at 1.
        dtpMesAnoInicio.Value = DateSerial(CInt(pstrAnoContabil), CInt(pstrMesContabil), 1)
        If pstrTipoDeRelatorio = "Adição" Then
            Me.Text = "Relatório de adições por ordem"
        Else
            Me.Text = "Relatório de baixas por ordem"
        End If
    End Sub

    ''' <summary>
    ''' Doubles backslashes and double quotes so the text can sit inside a double-quoted SQL
    ''' literal; for example ab"c becomes ab""c.
    ''' </summary>
    Private Function EscaparTexto(ByVal texto As String) As String
        Return texto.Replace("\", "\\").Replace("""", """""")
    End Function

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs, rsm As New ADODB.Recordset
        Dim rel As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strOrdem As String = ""
        ' The form stays disabled while the query runs, and is re-enabled both in the report-load
        ' Catch and at the end.
        Me.Enabled = False

        AbrirFormAguarde("", Nothing)
        ' The trimmed text only decides whether to filter; the untrimmed text is what gets
        ' compared.
        If Len(Trim(txtCod_ordem.Text)) > 0 Then
            strOrdem = strOrdem & " AND u.cod_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ "
        End If
        If Len(Trim(txtSubOrdem.Text)) > 0 Then
            strOrdem = strOrdem & " AND u.sub_ordem = """ & EscaparTexto(txtSubOrdem.Text) & """ "
        End If
        If txtCodigoMaterial.Text.Length > 0 Then
            ' Val and Fix turn the text into a whole number, so "12a" becomes 12 and text with no
            ' leading digits becomes 0.
            strOrdem &= " AND id_material=" & Fix(Val(txtCodigoMaterial.Text))
        End If
        If pstrTipoDeRelatorio = "Adição" Then
            pstrSQL = "SELECT u.cod_ordem, u.sub_ordem, m.id AS id_material, m.descricao, u.qtdade, "
            pstrSQL = pstrSQL & "u.nome_uc, u.tipo_uc, u.id_tipo_instalacao "
            pstrSQL = pstrSQL & "FROM cad_material_unitizado AS u, material AS m "
            pstrSQL = pstrSQL & "WHERE u.id_material = m.id "
            pstrSQL = pstrSQL & "  AND YEAR(u.data_imobilizacao) = " & Year(CDate(dtpMesAnoInicio.Text)) & " "
            ' strOrdem is appended right after the month condition, so the optional filters stay
            ' inside WHERE, before ORDER BY or GROUP BY.
            pstrSQL = pstrSQL & "  AND MONTH(u.data_imobilizacao) = " & Month(CDate(dtpMesAnoInicio.Text)) & strOrdem & " "
            pstrSQL = pstrSQL & "  AND u.`forma_cadastro`=m.`forma_cadast`"
            pstrSQL = pstrSQL & "  ORDER BY u.cod_ordem, u.sub_ordem, m.id "
        Else
            pstrSQL = "SELECT u.cod_ordem, u.sub_ordem, m.id AS id_material, m.descricao, u.qtdade, "
            pstrSQL = pstrSQL & "u.descricao_uc AS nome_uc, u.tipo_uc, u.id_tipo_instalacao "
            pstrSQL = pstrSQL & "FROM baixas_odd AS u, material AS m "
            pstrSQL = pstrSQL & "WHERE u.id_material = m.id "
            pstrSQL = pstrSQL & "  AND u.ano = " & Year(CDate(dtpMesAnoInicio.Text)) & " "
            pstrSQL = pstrSQL & "  AND u.mes = " & Month(CDate(dtpMesAnoInicio.Text)) & strOrdem & " "
            ' Identical write-off rows over these columns collapse into one line.
            pstrSQL = pstrSQL & "  GROUP BY u.cod_ordem, u.sub_ordem, id_material, m.descricao, qtdade, u.descricao_uc, u.tipo_uc, u.id_tipo_instalacao"
            pstrSQL = pstrSQL & "  ORDER BY u.cod_ordem, u.sub_ordem, m.id "
        End If

        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    Try
                        ' Both report types use the same .rpt file; only the parameters set below
                        ' differ.
                        rel.Load(Application.StartupPath & "\rel\relAdicaoPorOrdem.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo!" & Application.StartupPath & "\rel\relAdicaoPorOrdem.rpt", MsgBoxStyle.Critical)
                        ' The cleanup is repeated here because Exit Sub skips the cleanup at the
                        ' end of the method.
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
                        Me.Enabled = True
                        frmAguarde.Close()
                        Exit Sub
                    End Try

                    rel.SetDataSource(rs)
                    ' The header subreport is bound to its own data, separate from the main
                    ' recordset.
                    rel.Subreports("relCabecPadraoR.rpt").SetDataSource(getCabecalhoRelatorio())
                    If pstrTipoDeRelatorio = "Adição" Then
                        rel.SetParameterValue("p_titulo", "Adições por Ordem")
                        rel.SetParameterValue("p_descricao", "Mês/Ano: " & dtpMesAnoInicio.Text)
                    Else
                        rel.SetParameterValue("p_titulo", "Baixas por Ordem")
                        rel.SetParameterValue("p_descricao", "Mês/Ano: " & dtpMesAnoInicio.Text)
                    End If
                    rel.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                    Dim f As New frmRelatorio
                    ' The viewer form receives the loaded report and opens without blocking, owned
                    ' by this form.
                    f.cryRpt = rel : f.Show(Me)
                Else
                    MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimpar.Click
        ' Only the material filter is cleared; the order and sub-order boxes keep their values.
        txtCodigoMaterial.Text = ""
        txtDescricaoMaterial.Text = ""
    End Sub

    Private Sub btPesq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesq.Click
        Dim formPesquisa As New frmPesquisaSimples
        With formPesquisa
            .p1FormOrigem = Me
            ' This method name is handed to the search form along with the chosen id; it is Public
            ' so the search form can reach it.
            .p2MetodoOrigem = "LocalizarMaterial"
            .p3Tabela = "material"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id"
            .p6Colunas = p6MaterialSimples
            .p7ColunasLista = p7MaterialSimples
            .p8ColunasFiltro = p8MaterialSimples
            .p9RetornarResultado = True
            .Show(Me)
        End With
    End Sub

    Public Sub LocalizarMaterial(ByVal id As Double)
        ' This local variable hides the form-level pstrSQL, so a lookup does not overwrite the
        ' last report query.
        Dim pstrSQL As String
        Dim rsConsulta As New ADODB.Recordset

        pstrSQL = "select descricao from material where id=" & id
        ' Both boxes are cleared first, so an id with no match leaves them empty. A match shows
        ' the id padded to five digits, so 42 becomes "00042".
        txtCodigoMaterial.Text = ""
        txtDescricaoMaterial.Text = ""

        If Consultar(pstrSQL, rsConsulta, True, False) Then
            With rsConsulta
                If .RecordCount > 0 Then
                    txtCodigoMaterial.Text = Format(id, "00000")
                    txtDescricaoMaterial.Text = .Fields("descricao").Value.ToString
                End If
            End With
        End If
    End Sub

    Private Sub txtCodigoMaterial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoMaterial.KeyDown
        If e.KeyCode = Keys.Enter And txtCodigoMaterial.Text.Length > 0 Then
            ' CDbl relies on the KeyPress filter below to keep the box numeric.
            LocalizarMaterial(CDbl(txtCodigoMaterial.Text))
        End If
    End Sub

    Private Sub txtCodigoMaterial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoMaterial.KeyPress
        ' Each keystroke is passed to somenteInteger, which decides what may be typed into the
        ' code box.
        somenteInteger(e.KeyChar, txtCodigoMaterial, False)
    End Sub
End Class
