''' <summary>
''' Importa para a ordem do modelo atual (gstrModeloOrdem) os custos lançados na ODC de mesmo
''' código e sub-ordem, no período informado. Visualizar lista os custos e habilita Importar; o
''' frmCadClassificacao preenche os campos e clica nos dois botões ao classificar uma ODI nova.
''' </summary>
Public Class frmImportarCustosODC

    Private Sub btVisualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVisualizar.Click
        Dim rs As New ADODB.Recordset
        Dim item As ListViewItem
        Dim strSQL As String

        ' Import is disabled and the list cleared before validating, so a failed validation or
        ' query leaves nothing importable on screen.
        btImportar.Enabled = False
        lvCustos.Items.Clear()
        lblTotal.Text = ""
        If Not ValidarCampos() Then Exit Sub

        ' The LEFT JOIN keeps costs whose type has no entry for the ODC model; their description
        ' is DBNull, so the line shows "code - ". BETWEEN includes both the start and end dates.
        strSQL = "SELECT c.id_lan_custo, c.data, c.cod_tipo_custo, t.descricao, c.num_doc, c.compl_hp, c.valor " & _
                 "FROM lan_custo AS c LEFT JOIN cad_tipo_custo AS t " & _
                 "  ON (t.cod_tipo_custo = c.cod_tipo_custo AND t.modelo_ordem = c.modelo_ordem) " & _
                 "WHERE c.modelo_ordem = 'ODC' AND c.cod_ordem = ? AND c.sub_ordem = ? " & _
                 "  AND c.data BETWEEN ? AND ? " & _
                 "ORDER BY c.data, c.id_lan_custo"
        ' Parameters go in placeholder order: order code, sub-order, start date, end date.
        If ConsultarParametros(strSQL, rs, txtCod_ordem.Text, txtSubOrdem.Text, _
                               TratarData(txtDt_inicio.Text), TratarData(txtDt_fim.Text)) Then
            Dim dblTotal As Double = 0
            With rs
                Do Until .EOF
                    item = lvCustos.Items.Add(.Fields("id_lan_custo").Value.ToString)
                    item.SubItems.Add(Format(.Fields("data").Value, "dd/MM/yyyy"))
                    item.SubItems.Add(.Fields("cod_tipo_custo").Value.ToString & " - " & .Fields("descricao").Value.ToString)
                    item.SubItems.Add(.Fields("num_doc").Value.ToString)
                    item.SubItems.Add(.Fields("compl_hp").Value.ToString)
                    item.SubItems.Add(Format(.Fields("valor").Value, "standard"))
                    dblTotal += CDbl(.Fields("valor").Value)
                    .MoveNext()
                Loop
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
            ListViewZebrada(lvCustos)
            ' E.g. three costs of 10, 20.5 and 5 give "3 custo(s) - Total: " followed by 35.5 in
            ' the "standard" format (two decimals).
            lblTotal.Text = lvCustos.Items.Count & " custo(s) - Total: " & Format(dblTotal, "standard")
        End If

        ' Import is enabled only when at least one cost is listed, which also keeps it off when
        ' the query fails.
        btImportar.Enabled = (lvCustos.Items.Count > 0)
    End Sub

    ''' <summary>
    ''' Copia os custos listados para a ordem do modelo atual, com a conta, o título e o tipo de
    ''' ordem dela. Um custo já copiado (mesma data, tipo, valor, documento e complemento) não é
    ''' copiado de novo.
    ''' </summary>
    Private Sub btImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportar.Click
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim intImportados As Integer = 0

        ' Import reads the text boxes again and copies from the database, not from the listed
        ' rows, so edits made after Visualizar change what is copied.
        If Not ValidarCampos() Then Exit Sub

        ' The destination is the order with the same code and sub-order in the current model; its
        ' first row supplies id, order type, account and title.
        strSQL = "SELECT id_ordem, id_tipo_ordem, cod_conta, descricao FROM cad_ordem " & _
                 "WHERE cod_ordem = ? AND sub_ordem = ? AND modelo_ordem = ?"
        If Not ConsultarParametros(strSQL, rs, txtCod_ordem.Text, txtSubOrdem.Text, gstrModeloOrdem) Then Exit Sub
        ' Without a destination order nothing is copied; the open recordset is left here and not
        ' closed.
        If rs.RecordCount = 0 Then
            MsgBox("Ordem " & txtCod_ordem.Text & " / " & txtSubOrdem.Text & " não cadastrada como " & gstrModeloOrdem & ". Verifique!", _
                   MsgBoxStyle.Exclamation, gstrTituloMensagem)
            Exit Sub
        End If

        ' Copies every ODC cost of the period in one statement, marking lancto_contab_custo 0 and
        ' stamping the current user and time. NOT EXISTS skips a cost already present in the
        ' current model with the same order, date, type and value; <=> is MySQL's null-safe
        ' equality, so two NULL documents or complements count as equal. A second run over the
        ' same period therefore inserts 0 rows.
        strSQL = "INSERT INTO lan_custo (id_ordem, id_tipo_ordem, cod_ordem, sub_ordem, conta, titulo, cod_tipo_custo, id_hp, " & _
                 "  data, valor, num_doc, compl_hp, lancto_contab_custo, modelo_ordem, data_hora_usuario, id_usuario) " & _
                 "SELECT ?, ?, c.cod_ordem, c.sub_ordem, ?, ?, c.cod_tipo_custo, c.id_hp, " & _
                 "  c.data, c.valor, c.num_doc, c.compl_hp, 0, ?, NOW(), ? " & _
                 "FROM lan_custo AS c " & _
                 "WHERE c.modelo_ordem = 'ODC' AND c.cod_ordem = ? AND c.sub_ordem = ? " & _
                 "  AND c.data BETWEEN ? AND ? " & _
                 "  AND NOT EXISTS (SELECT 1 FROM lan_custo AS d " & _
                 "                  WHERE d.modelo_ordem = ? AND d.cod_ordem = c.cod_ordem AND d.sub_ordem = c.sub_ordem " & _
                 "                    AND d.data = c.data AND d.cod_tipo_custo = c.cod_tipo_custo AND d.valor = c.valor " & _
                 "                    AND d.num_doc <=> c.num_doc AND d.compl_hp <=> c.compl_hp)"
        Try
            ' The eleven values follow the placeholders: four from the destination order, model,
            ' user, code, sub-order, the two dates, and the model again for NOT EXISTS. The
            ' returned number is reported as the count imported.
            intImportados = ExecutarParametros(strSQL, _
                                               rs.Fields("id_ordem").Value, rs.Fields("id_tipo_ordem").Value, _
                                               rs.Fields("cod_conta").Value, rs.Fields("descricao").Value, _
                                               gstrModeloOrdem, usuario.id, _
                                               txtCod_ordem.Text, txtSubOrdem.Text, _
                                               TratarData(txtDt_inicio.Text), TratarData(txtDt_fim.Text), _
                                               gstrModeloOrdem)
            MsgBox(intImportados & " custo(s) da ODC importado(s) para a " & gstrModeloOrdem & ".", _
                   MsgBoxStyle.Information, gstrTituloMensagem)
            ' After a successful run, importing again needs a new Visualizar.
            btImportar.Enabled = False
        Catch ex As Exception
            ' On failure, Import stays enabled for a retry and the SQL text is logged with the
            ' message.
            MsgBox("Erro ao importar os custos da ODC: " & ex.Message, MsgBoxStyle.Critical, gstrTituloMensagem)
            GravaErro("Erro em frmImportarCustosODC.btImportar: " & ex.Message, strSQL)
        End Try
        ' The order recordset is closed only here because its fields feed the insert parameters.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub

    Private Function ValidarCampos() As Boolean
        ' Only the order code is required; an empty sub-order is passed as is.
        ValidarCampoObrigatorio(txtCod_ordem, "Ordem deve ser informada", "")
        If Not MostrarCamposNaoPreenchidos() Then Return False
        ' IsDate only checks that each date parses; a start after the end passes and simply
        ' matches no cost.
        If Not IsDate(txtDt_inicio.Text) Or Not IsDate(txtDt_fim.Text) Then
            MsgBox("Informe o período no formato dd/mm/aaaa.", MsgBoxStyle.Exclamation, gstrTituloMensagem)
            Return False
        End If
        Return True
    End Function

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape anywhere on the form closes it.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
