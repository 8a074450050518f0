''' <summary>
''' Form closed by its close button or Escape, with Ctrl+P and Ctrl+N reusing the print and new
''' buttons' click handlers.
''' </summary>
Public Class frmRelOrdemAberta

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRelOrdemAberta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            Me.btImprimir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            Me.btNovo.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter is sent on as a Tab keystroke, so focus moves to the next control in tab
            ' order.
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
