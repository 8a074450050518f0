''' <summary>
''' Lets the user pick a sort column and direction, then prints up to 25 rows of cad_hp through a
''' Crystal Reports document shown in a frmRelatorio window. Keyboard shortcuts route Escape,
''' Ctrl+P, Ctrl+N and Enter to closing, printing, the new button and tab-style focus moves.
''' </summary>
Public Class frmRelHP

    Private Sub btnFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
        Me.DestroyHandle()
    End Sub

    Private Sub frmRelHP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            ' PerformClick runs the same handler as a mouse click on the print button.
            btImprimir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()

        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelHP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting index 0 gives both combos text, so the print handler's first-letter checks
        ' always see a value.
        cbxOrdCampo.SelectedIndex = 0
        cbxClassifCampo.SelectedIndex = 0
    End Sub
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim tabela As String = ""


        Dim sql As String
        Dim Rst As New ADODB.Recordset
        Dim where As String = ""
        Dim Order_by As String = ""


        Me.Enabled = False
        AbrirFormAguarde("", Nothing)


        Order_by = " "

        ' Only the first character counts: "D" sorts by descricao, anything else by id_hp.
        If Esquerda(cbxOrdCampo.Text, 1) = "D" Then
            Order_by = " ORDER BY descricao "
        Else
            Order_by = " ORDER BY id_hp"
        End If


        Dim strCrescente As String = ""
        strCrescente = " "
        ' With both combos starting with "D", the query ends "ORDER BY descricao  DESC  limit 25".
        If Esquerda(cbxClassifCampo.Text, 1) = "D" Then
            strCrescente = " DESC "
        Else
            strCrescente = " ASC"
        End If

        sql = "SELECT id_hp, descricao "
        sql &= "FROM cad_hp" & Order_by & strCrescente & " limit 25 "

        If Consultar(sql, Rst, True, False) Then
            If Rst.RecordCount > 0 Then
                cryRpt.Load(Application.StartupPath & "\rel\exemplo.rpt")
                cryRpt.SetDataSource(Rst)
                Dim tela As New frmRelatorio
                tela.cryRpt = cryRpt
                tela.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If
        End If
        Rst.Close()

        ' Runs after the query whether or not rows came back, restoring the form and dismissing
        ' the wait window.
        Me.Enabled = True
        frmAguarde.Close()

    End Sub

End Class
