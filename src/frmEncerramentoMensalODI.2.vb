Partial Public Class frmEncerramentoMensalODI
    Inherits System.Windows.Forms.Form

#Region "Private Methods"
    Private Sub lvMaterial_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ClassificarMaterial()
    End Sub

    Private Sub ClassificarMaterial()
        frmCadMaterial.Show(Me)
        frmCadMaterial.quem_chama = "frmEncerramentoMensal"
        ' Finds the id_auxiliar column by name, so column order doesn't matter, then loads the
        ' material whose id is in the current row.
        frmCadMaterial.BuscaDados(CInt(dtgProdutos.Item(dtgProdutos.Columns("id_auxiliar").Index, dtgProdutos.CurrentRow.Index).Value))
    End Sub
#End Region
    Private Sub btClassificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClassificar.Click
        ' Classifies only when at least one grid row is selected.
        If dtgProdutos.SelectedRows.Count > 0 Then
            ClassificarMaterial()
        End If
    End Sub
End Class
