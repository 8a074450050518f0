' Prints a Crystal Reports listing of the cad_nat_custo rows and adds keyboard shortcuts to the
' form. The print button queries the table, binds the recordset to the report and its header
' subreport, sets the report parameters and hands the document to a frmRelatorio viewer.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelNatCusto
    Dim pstrSQL As String = ""

    Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Dim rptDocumento As ReportDocument = New ReportDocument
        Dim pstrSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim ls_id_nat_custo As String = ""

        Dim ls_descricao As String = ""

        setProgressBar(pgbStatus)

        ' Sorting by id_nat_custo fixes the row order of the printed listing.
        pstrSQL = "SELECT id_nat_custo, descricao FROM cad_nat_custo"

        pstrSQL &= " order by id_nat_custo"

        If Consultar(pstrSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                rptDocumento.Load(Application.StartupPath & "\rel\relNatCusto.rpt")
                rptDocumento.SetDataSource(rs)

                ' The subreport name must match the one embedded in relNatCusto.rpt, or the lookup
                ' fails.
                rptDocumento.Subreports("relCabecPadraoR.rpt").SetDataSource(getCabecalhoRelatorio)

                rptDocumento.SetParameterValue("p_titulo", "Relatório de Natureza de Custo")
                ' The label is built from two globals, joined by " - ".
                rptDocumento.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                rptDocumento.SetParameterValue("p_descricao", "")

                Dim t As New frmRelatorio
                t.cryRpt = rptDocumento
                t.Show(Me)
            Else
                closeProgressBar()
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If
        End If
        ' Runs whether or not Consultar succeeded.
        rs.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRelNatCusto_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub frmRelNatCusto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
