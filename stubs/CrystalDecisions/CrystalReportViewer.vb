' Stand-in for the Crystal Reports WinForms viewer (CrystalDecisions.Windows.Forms.CrystalReportViewer).
' The layout can't be drawn, so it shows what the report was given: the file name and the parameter
' values on top, and the data rows in a grid below.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private mReportSource As Object
        Private lblCabecalho As New Label
        Private dgvDados As New DataGridView

        Public Sub New()
            lblCabecalho.Dock = DockStyle.Top
            lblCabecalho.AutoSize = True
            lblCabecalho.Padding = New Padding(4)
            dgvDados.Dock = DockStyle.Fill
            dgvDados.ReadOnly = True
            dgvDados.AllowUserToAddRows = False
            dgvDados.AllowUserToDeleteRows = False
            Controls.Add(dgvDados)
            Controls.Add(lblCabecalho)
        End Sub

        ''' <summary>The ReportDocument to show.</summary>
        Public Property ReportSource As Object
            Get
                Return mReportSource
            End Get
            Set(ByVal value As Object)
                mReportSource = value
                Exibir(TryCast(value, ReportDocument))
            End Set
        End Property

        Private Sub Exibir(ByVal rpt As ReportDocument)
            If rpt Is Nothing Then
                lblCabecalho.Text = ""
                dgvDados.DataSource = Nothing
                Return
            End If
            Dim texto As String = "Relatório: " & rpt.FileName
            For Each par As KeyValuePair(Of String, Object) In rpt.Parametros
                texto &= vbCrLf & par.Key & ": " & Convert.ToString(par.Value)
            Next
            lblCabecalho.Text = texto
            dgvDados.DataSource = rpt.Dados
        End Sub
    End Class

End Namespace
