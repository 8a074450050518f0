''' <summary>
''' Janela "Aguarde" mostrada (Show, não modal) enquanto uma rotina longa roda na mesma thread.
''' AbrirFormAguarde usa a instância padrão e lblMensagem; outros criam a sua com New.
''' </summary>
Public Class frmAguarde

    Private Sub frmAguarde_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Quem a abre segue trabalhando sem devolver o controle ao laço de mensagens, então a
        ' janela é desenhada aqui mesmo.
        If Me.Visible Then Me.Refresh()
    End Sub

End Class
