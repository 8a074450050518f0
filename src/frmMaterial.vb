''' <summary>
''' Materiais aplicados (cad_material_unitizado) e retirados (baixas_odd) de uma ordem do modelo
''' atual, com o saldo por material. Devolver abre o frmMaterialDev, que lê lvMaterial, acrescenta
''' a linha "Devolvido" e, ao fechar, chama MontarListSaldo.
''' </summary>
Public Class frmMaterial

    ''' <summary>Última linha acrescentada em lvMaterial (o frmMaterialDev também a usa).</summary>
    Public lvMaterialItem As ListViewItem

    Private Sub btPesOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesOrdem.Click
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "BuscaDadosOrdem"
        frm.p3Tabela = "cad_ordem"
        frm.p4CriterioOpcional = " modelo_ordem = """ & Replace(Replace(gstrModeloOrdem, "\", "\\"), """", """""") & """ "
        frm.p5OrdemListagem = "id_ordem DESC"
        frm.p6Colunas = p6EspelhoSimplesComACOC
        frm.p7ColunasLista = p7EspelhoSimplesComACOC
        frm.p8ColunasFiltro = p8EspelhoSimplesComACOC
        frm.p10ColunasRetorno = "1,2"
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Carrega a ordem (código e sub-ordem, no modelo atual) e lista seus materiais.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal ordem As String, ByVal subordem As String)
        Dim rs As New ADODB.Recordset
        Dim intIdOrdem As Integer = 0

        txtCod_ordem.Text = ordem
        txtSub_ordem.Text = subordem
        txtTitulo.Text = ""
        lvMaterial.Items.Clear()
        lvSaldo.Items.Clear()

        If Not ConsultarParametros("SELECT id_ordem, descricao FROM cad_ordem WHERE cod_ordem = ? AND sub_ordem = ? AND modelo_ordem = ?", _
                                   rs, ordem, subordem, gstrModeloOrdem) Then Exit Sub
        If rs.RecordCount = 0 Then
            MsgBox("Ordem " & ordem & " / " & subordem & " não encontrada!", MsgBoxStyle.Exclamation, gstrTituloMensagem)
            Exit Sub
        End If
        intIdOrdem = CInt(rs.Fields("id_ordem").Value)
        txtTitulo.Text = rs.Fields("descricao").Value.ToString
        rs.Close()

        ' Aplicados: material unitizado na ordem; valor é o total das quantidades. Como no relatório de
        ' Adições por Ordem, só as linhas de um material cadastrado (a lista é por código de material).
        If ConsultarParametros("SELECT id_material, unidade, qtdade, valor FROM cad_material_unitizado " & _
                               "WHERE id_ordem = ? AND id_material IN (SELECT id FROM material) ORDER BY id_material, id_material_unitizado", rs, intIdOrdem) Then
            Do Until rs.EOF
                Dim dblQtdade As Double = Val(rs.Fields("qtdade").Value.ToString.Replace(",", "."))
                Dim dblValor As Double = Val(rs.Fields("valor").Value.ToString.Replace(",", "."))
                AdicionarMaterial(rs.Fields("id_material").Value.ToString, rs.Fields("unidade").Value.ToString, _
                                  dblQtdade, IIf(dblQtdade <> 0, dblValor / dblQtdade, 0), dblValor, "Aplicado")
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ' Retirados: baixas da ordem (sem valor), também só as de um material cadastrado.
        If ConsultarParametros("SELECT b.id_material, (SELECT m.unidade FROM material AS m WHERE m.id = b.id_material LIMIT 1) AS unidade, b.qtdade " & _
                               "FROM baixas_odd AS b WHERE b.cod_ordem = ? AND b.sub_ordem = ? AND b.id_material IN (SELECT id FROM material) ORDER BY b.id_material, b.id", _
                               rs, ordem, subordem) Then
            Do Until rs.EOF
                AdicionarMaterial(rs.Fields("id_material").Value.ToString, rs.Fields("unidade").Value.ToString, _
                                  Val(rs.Fields("qtdade").Value.ToString.Replace(",", ".")), 0, 0, "Retirado")
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        ListViewZebrada(lvMaterial)
        Call MontarListSaldo()
    End Sub

    ''' <summary>Linha de lvMaterial: 0 código, 1 unid, 2 qtdade, 3 preço, 4 total, 5 situação.</summary>
    Private Sub AdicionarMaterial(ByVal astrMaterial As String, ByVal astrUnidade As String, ByVal adblQtdade As Double, _
                                  ByVal adblPreco As Double, ByVal adblTotal As Double, ByVal astrSituacao As String)
        lvMaterialItem = lvMaterial.Items.Add(astrMaterial)
        lvMaterialItem.SubItems.Add(astrUnidade)
        lvMaterialItem.SubItems.Add(Format(adblQtdade, "standard"))
        lvMaterialItem.SubItems.Add(Format(adblPreco, "standard"))
        lvMaterialItem.SubItems.Add(Format(adblTotal, "standard"))
        lvMaterialItem.SubItems.Add(astrSituacao)
    End Sub

    ''' <summary>
    ''' Refaz lvSaldo a partir de lvMaterial: por material, soma as linhas cuja situação começa com
    ''' "A" (Aplicado) e subtrai as demais (Retirado, Devolvido), a mesma regra do frmMaterialDev.
    ''' </summary>
    Public Sub MontarListSaldo()
        Dim saldos As New Dictionary(Of Integer, Double)
        Dim unidades As New Dictionary(Of Integer, String)
        Dim intMaterial As Integer

        For Each item As ListViewItem In lvMaterial.Items
            intMaterial = CInt(item.SubItems(0).Text)
            If Not saldos.ContainsKey(intMaterial) Then
                saldos.Add(intMaterial, 0)
                unidades.Add(intMaterial, item.SubItems(1).Text)
            End If
            If Microsoft.VisualBasic.Left(item.SubItems(5).Text, 1) = "A" Then
                saldos(intMaterial) += CDbl(item.SubItems(2).Text)
            Else
                saldos(intMaterial) -= CDbl(item.SubItems(2).Text)
            End If
        Next

        lvSaldo.Items.Clear()
        For Each intChave As Integer In saldos.Keys
            Dim item As ListViewItem = lvSaldo.Items.Add(intChave.ToString)
            item.SubItems.Add(unidades(intChave))
            item.SubItems.Add(Format(saldos(intChave), "standard"))
        Next
        ListViewZebrada(lvSaldo)
    End Sub

    ''' <summary>
    ''' Abre a devolução do material da linha selecionada. Show (não ShowDialog): o OK do
    ''' frmMaterialDev tem DialogResult Cancel e fecharia o diálogo mesmo ao recusar a quantidade.
    ''' </summary>
    Private Sub btDevolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDevolver.Click
        Dim rs As New ADODB.Recordset

        If lvMaterial.SelectedItems.Count = 0 Then
            MsgBox("Selecione o material a devolver.", MsgBoxStyle.Information, gstrTituloMensagem)
            Exit Sub
        End If

        Dim frm As New frmMaterialDev
        frm.txtCodMaterial.Text = lvMaterial.SelectedItems(0).SubItems(0).Text
        If ConsultarParametros("SELECT descricao FROM material WHERE id = ? LIMIT 1", rs, CInt(frm.txtCodMaterial.Text)) Then
            If rs.RecordCount > 0 Then frm.txtParametro.Text = rs.Fields("descricao").Value.ToString
            rs.Close()
        End If
        frm.Show(Me)
    End Sub

    Private Sub lvMaterial_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMaterial.DoubleClick
        btDevolver.PerformClick()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub txtOrdem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCod_ordem.KeyDown, txtSub_ordem.KeyDown
        If e.KeyCode = Keys.Enter And Len(Trim(txtCod_ordem.Text)) > 0 Then
            e.SuppressKeyPress = True
            BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text)
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
