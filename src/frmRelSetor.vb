''' <summary>
''' Lets the user pick a sector and print a sector report. The sector button opens the shared search
''' form on cad_setor. Whenever this form becomes enabled, if that search form's first table is
''' cad_setor and a row is selected, the row's first column goes to BuscaDadosSetor, which fills the
''' id and description boxes. Printing queries cad_setor, filtered by the id box when it is not
''' empty, and hands the loaded report to a viewer form.
''' </summary>
Public Class frmRelSetor

    Dim pstrSQL As String = ""

    Private Sub ExecutarEnabledChanged(ByVal sender As Object, _
           ByVal e As EventArgs) Handles Me.EnabledChanged
        Dim lstrTabelaOrigem As Object
        If Me.Enabled = True Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                lstrTabelaOrigem = frmCadPesquisa.BuscarPrimeiraTabela
                If lstrTabelaOrigem = "cad_setor" Then
                    ' The subitem text is converted to the Integer parameter of BuscaDadosSetor.
                    BuscaDadosSetor(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                End If
            End If
        End If
    End Sub

    Private Sub btnSetor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSetor.Click
        frmCadPesquisa.SetarDadosPesquisa("cad_setor", "", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Every returned row is written to the boxes in turn, so the last row's values remain. With no
    ''' rows, only the description is cleared and the id box keeps its text.
    ''' </summary>
    Public Sub BuscaDadosSetor(ByVal astrParam As Integer)
        Dim rcsConsulta As New ADODB.Recordset
        Dim rcsDados As ADODB.Recordset

        pstrSQL = "SELECT * FROM cad_setor WHERE id_setor = " & astrParam
        Consultar(pstrSQL, rcsConsulta, True, False)
        rcsDados = rcsConsulta
        If rcsDados.RecordCount > 0 Then
            Do While Not rcsDados.EOF
                ' DBNull.ToString gives an empty string, so a null column shows as an empty box.
                txtId_setor.Text = IIf(String.IsNullOrEmpty(rcsDados.Fields("id_setor").Value.ToString), _
                                    "", _
                                    rcsDados.Fields("id_setor").Value.ToString)


                txtDescr_setor.Text = IIf(String.IsNullOrEmpty(rcsDados.Fields("descricao").Value.ToString), _
                                    "", _
                                    rcsDados.Fields("descricao").Value.ToString)
                rcsDados.MoveNext()
            Loop
        Else
            txtDescr_setor.Text = ""
        End If
        ' The recordset is closed only if it is still open, then released.
        If rcsDados.State = ADODB.ObjectStateEnum.adStateOpen Then rcsDados.Close()
        rcsDados = Nothing
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rptFicha As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim lstrSQL As String = ""
        Dim rsSetor As New ADODB.Recordset
        Dim lstrParamFormula As String = ""
        Dim lstrFiltroFormula As String = ""

        setProgressBar(pgbStatus)

        lstrSQL = "SELECT id_setor, descricao, sigla FROM cad_setor"

        If txtId_setor.Text <> "" Then
            Dim lintIdSetor As Integer = 0
            ' TryParse leaves 0 when the text is not a number. For example, "abc" yields "where
            ' id_setor = 0" instead of listing every sector.
            Integer.TryParse(txtId_setor.Text.Trim, lintIdSetor)
            lstrSQL &= " where id_setor = " & lintIdSetor
        End If

        lstrSQL &= " order by id_setor"

        ' Nothing is shown when Consultar returns False.
        If Consultar(lstrSQL, rsSetor, True, False) Then
            If rsSetor.RecordCount > 0 Then
                rptFicha.Load(Application.StartupPath & "\rel\relSetor.rpt")
                rptFicha.SetDataSource(rsSetor)
                ' The header subreport gets its own data source, separate from the sector rows.
                rptFicha.Subreports.Item("relCabecPadraoR.rpt").SetDataSource(getCabecalhoRelatorio())
                rptFicha.SetParameterValue("p_titulo", "Relatório de Setor")
                rptFicha.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                rptFicha.SetParameterValue("p_descricao", "")
                Dim frm As New frmRelatorio
                frm.cryRpt = rptFicha
                frm.Show(Me)
            Else
                closeProgressBar()
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If
        End If
        rsSetor.Close()
    End Sub

    Private Sub btLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparCamposDoForm(Me, txtId_setor)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRelSetor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, as Tab would.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelSetor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without KeyPreview, the keys would go to the focused control and never reach the form's
        ' KeyDown handler.
        Me.KeyPreview = True
    End Sub
End Class
