Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Report viewer: the caller loads the .rpt, hands it data and parameters, sets cryRpt
''' and opens this form with Show(Me).
''' </summary>
Public Class frmRelatorio

    Public cryRpt As ReportDocument

    Private Sub frmRelatorio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmRelatorio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        crvRelatorio.ReportSource = cryRpt
    End Sub

End Class
