' Lists materials from the Almox database that have no matching id in the local material table, so
' the user can classify them in frmCadMaterial. Visualizar fills lvItem, and selecting a row
' enables btClassificar. That button copies the row's four columns into frmCadMaterial and
' disables this form. When the form is enabled again, the list reloads, so a material saved
' locally no longer appears.
Imports ADODB
Public Class frmImportarMatAlmox
    ''' <summary>
    ''' The database name comes from configuration, with an empty default, and is put in front of
    ''' the Almox table names in the query.
    ''' </summary>
    Dim banco_almox As String = getConfig("integracao.bd.almox", "")
    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub Visualizar()
        Dim rst As New Recordset, itmx As New ListViewItem, sql As String
        lvItem.Items.Clear()

        AbrirFormAguarde("Buscando materiais do Almox...", Nothing)

        sql = "SELECT almox.id, almox.descricao, almox.unidade, almox.uc "
        sql &= "FROM " & Me.banco_almox & ".material AS almox, " & Me.banco_almox & ".familia "
        ' The unqualified material table is in the current connection's database, so ids already
        ' there are left out.
        sql &= "WHERE NOT EXISTS (SELECT id FROM material AS vida WHERE id = almox.id) "
        ' The family is the first two digits of the id padded to five: id 1203 becomes "01203",
        ' whose prefix "01" matches familia id 1.
        sql &= "  AND MID(LPAD(almox.id,5,'0'),1,2)=LPAD(familia.id,2,'0')"
        sql &= "  AND saldo_fisico = 1 "
        sql &= "ORDER BY id "
        If Consultar(sql, rst, True, False) Then
            If rst.RecordCount > 0 Then
                Do Until rst.EOF

                    Dim uc As Integer = IIf(String.IsNullOrEmpty(rst.Fields("uc").Value.ToString()), "0", rst.Fields("uc").Value.ToString())

                    itmx = lvItem.Items.Add(IIf(String.IsNullOrEmpty(rst.Fields("id").Value.ToString()), "", rst.Fields("id").Value.ToString()))
                    itmx.SubItems.Add(IIf(String.IsNullOrEmpty(rst.Fields("descricao").Value.ToString()), "", rst.Fields("descricao").Value.ToString()))
                    itmx.SubItems.Add(IIf(String.IsNullOrEmpty(rst.Fields("unidade").Value.ToString()), "", rst.Fields("unidade").Value.ToString()))
                    itmx.SubItems.Add(IIf(uc = 0, "COM", "UC"))

                    ' Every second row gets a light background.
                    If lvItem.Items.Count Mod 2 = 0 Then
                        lvItem.Items.Item(lvItem.Items.Count - 1).BackColor = Color.WhiteSmoke
                    End If

                    rst.MoveNext()
                Loop
            Else
                MsgBox("Nenhum registro encontrado!", MsgBoxStyle.Information, gstrTituloMensagem)
            End If
        End If
        ' The recordset may not be open if Consultar failed, so it is closed only when open.
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then
            rst.Close()
        End If
        frmAguarde.Dispose()
        ' Clearing the list also cleared the selection, so the button waits for a new one.
        Me.btClassificar.Enabled = False
    End Sub

    Private Sub btVisualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVisualizar.Click
        Call Visualizar()
    End Sub

    Private Sub btClassificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClassificar.Click
        ' Disabling the form here makes the reload in EnabledChanged fire once it is enabled
        ' again.
        Me.Enabled = False

        frmCadMaterial.quem_chama = Me.Name
        ' A selection is assumed, because btClassificar is enabled only while one exists.
        frmCadMaterial.txtId_material.Text = Me.lvItem.SelectedItems(0).SubItems(0).Text
        frmCadMaterial.txtDescricao.Text = Me.lvItem.SelectedItems(0).SubItems(1).Text
        frmCadMaterial.txtUnidade.Text = Me.lvItem.SelectedItems(0).SubItems(2).Text
        frmCadMaterial.tipo_almox = Me.lvItem.SelectedItems(0).SubItems(3).Text

        frmCadMaterial.Show(Me)

    End Sub

    Private Sub lvItem_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvItem.DoubleClick
        If Me.btClassificar.Enabled = True Then
            Me.btClassificar.PerformClick()
        End If
    End Sub

    Private Sub lvItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvItem.SelectedIndexChanged
        If Me.lvItem.SelectedItems.Count > 0 Then
            Me.btClassificar.Enabled = True
        Else
            Me.btClassificar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The list reloads whenever the form is enabled again (after frmCadMaterial closes).
    ''' </summary>
    Private Sub frmImportarMatAlmox_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then Me.btVisualizar.PerformClick()
    End Sub

    Private Sub frmImportarMatAlmox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.btClassificar.Enabled = False
    End Sub

End Class
