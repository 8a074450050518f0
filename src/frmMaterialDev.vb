''' <summary>
''' A modal dialog that records a material return in frmMaterial's list. On load it centres itself
''' on its owner and disables the owner, and on close it re-enables the owner and has frmMaterial
''' call MontarListSaldo. The OK handler nets the quantities of every lvMaterial row with the typed
''' material code. If the return fits within that balance, it appends a "Devolvido" row built from
''' the selected lvMaterial row.
''' </summary>
Public Class frmMaterialDev

    Private Sub frmMaterialDev_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Owner.Enabled = True
        Owner.BringToFront()
        ' This runs on every close, whether from Cancel or after a return was added.
        frmMaterial.MontarListSaldo()

    End Sub

    Private Sub frmMaterialDev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        centerFormByOwner(Me, Owner)
        Owner.Enabled = False

    End Sub

    Private Sub ctCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctCancelar.Click

        Close()

    End Sub

    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click

        Dim lDblSaldo As Double = 0

        Dim lstrMaterial, lstrUnidade As String
        Dim lDblPreco, lDblPercentual As Double

        For intcount As Integer = 0 To frmMaterial.lvMaterial.Items.Count - 1

            ' The codes are compared as integers, so non-numeric text in either one raises an
            ' error.
            If CInt(frmMaterial.lvMaterial.Items(intcount).SubItems(0).Text) = CInt(txtCodMaterial.Text) Then
                ' A status starting with "A" adds the row's quantity and any other status
                ' subtracts it. Rows of 10 with "A" and 3 otherwise give a balance of 7.
                If Microsoft.VisualBasic.Left(frmMaterial.lvMaterial.Items(intcount).SubItems(5).Text, 1) = "A" Then
                    lDblSaldo = lDblSaldo + frmMaterial.lvMaterial.Items(intcount).SubItems(2).Text
                Else
                    lDblSaldo = lDblSaldo - frmMaterial.lvMaterial.Items(intcount).SubItems(2).Text
                End If
            End If

        Next

        'Se a quantidade de devolução for menor ou igual à quantidade retirada, faça
        If lDblSaldo >= txtQuantidade.Text Then

            ' This needs a selected row in lvMaterial, or SelectedItems(0) raises an error.
            lstrMaterial = frmMaterial.lvMaterial.SelectedItems(0).SubItems(0).Text
            lstrUnidade = frmMaterial.lvMaterial.SelectedItems(0).SubItems(1).Text
            lDblPreco = frmMaterial.lvMaterial.SelectedItems(0).SubItems(3).Text
            lDblPercentual = frmMaterial.lvMaterial.SelectedItems(0).SubItems(4).Text

            'Atualiza o objeto ListView com a devolução do Material
            frmMaterial.lvMaterialItem = frmMaterial.lvMaterial.Items.Add(lstrMaterial, 0)
            frmMaterial.lvMaterialItem.SubItems.Add(lstrUnidade)
            frmMaterial.lvMaterialItem.SubItems.Add(Format(txtQuantidade.Text, "standard"))
            frmMaterial.lvMaterialItem.SubItems.Add(Format(lDblPreco, "standard"))
            ' The total is quantity times price, so 2 × 5.50 gives 11.00.
            frmMaterial.lvMaterialItem.SubItems.Add(Format(txtQuantidade.Text * lDblPreco, "standard"))

            'Status
            frmMaterial.lvMaterialItem.SubItems.Add("Devolvido")

        Else

            MsgBox("Quantidade devolvida é maior que a quantidade aplicada. Verifique!", MsgBoxStyle.Exclamation, gstrTituloMensagem)
            ' Leaving before Close keeps the dialog open so the quantity can be corrected.
            Exit Sub

        End If

        Close()

    End Sub

    Private Sub txtQuantidade_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantidade.GotFocus

        txtQuantidade.SelectAll()

    End Sub

    Private Sub txtQuantidade_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantidade.LostFocus

        ' The quantity is normalised through FormatarDecimal before btOk_Click compares and
        ' multiplies it.
        txtQuantidade.Text = FormatarDecimal(txtQuantidade.Text)

    End Sub
End Class
