' Queries every order type joined with its account, loads the rows into a Crystal report with a
' standard header subreport, and opens it in a viewer form. Keyboard shortcuts let Escape close
' the form, Ctrl+P print, Ctrl+N press the new button and Enter act as Tab.
Imports CrystalDecisions.CrystalReports.Engine
Imports ADODB
Public Class frmRelTipoOrdem

    Private pstrSQL As String = ""
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Dim report As ReportDocument = New ReportDocument
        Dim pstrSQL As String = ""
        Dim rs As Recordset = New Recordset
        Dim contr As String = ""

        Dim paramPar As String = ""

        ' This method closes the progress bar itself only in the no-rows branch.
        setProgressBar(pgbStatus)

        ' The join in the WHERE clause leaves out order types whose account has no match in
        ' cad_conta; rows come sorted by order type code.
        pstrSQL = "SELECT a.cod_tipo_ordem, a.descricao, a.cod_conta, b.descricao as desc_conta " + _
                    "FROM cad_tipo_ordem a, cad_conta b WHERE a.cod_conta = b.cod_conta order by a.cod_tipo_ordem"

        If Consultar(pstrSQL, rs, True, False) Then

            If rs.RecordCount > 0 Then

                'carrega o relatório
                report.Load(Application.StartupPath & "\rel\relTipoOrdem.rpt")
                'alimenta o relatório com o Recordset
                report.SetDataSource(rs)
                ' The header subreport takes its own data source, separate from the main
                ' recordset.
                report.Subreports("relCabecPadraoR.rpt").SetDataSource(getCabecalhoRelatorio)
                'seta os parametro que devem ser apresentado no relatório

                report.SetParameterValue("p_titulo", "Relatório de Tipo de Ordem")
                report.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                report.SetParameterValue("p_descricao", "")

                Dim relatorio As New frmRelatorio
                ' The report goes to the viewer, so it is disposed only when nothing was found.
                relatorio.cryRpt = report
                relatorio.Show(Me)

            Else

                closeProgressBar()
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
                report.Dispose()

            End If

        End If

        rs.Close()

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRelTipoOrdem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub frmRelTipoOrdem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
