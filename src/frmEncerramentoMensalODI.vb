Partial Public Class frmEncerramentoMensalODI
    Inherits System.Windows.Forms.Form

#Region "Private Methods"
    Private Sub lvMaterial_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtgProdutos.MouseDoubleClick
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

    Private Sub frmEncerramentoMensalODI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListarMateriaisNaoClassificados()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview está ligado: Esc fecha e Ctrl+U encerra, com o foco em qualquer controle.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.U Then
            btEncerrar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Materiais sem tipo de UC, que o frmCadMaterial exige. Chamado também por ele depois de salvar.
    ''' </summary>
    Public Sub ListarMateriaisNaoClassificados()
        Dim rec As New ADODB.Recordset
        dtgProdutos.Rows.Clear()
        If Consultar("SELECT id_auxiliar, id, descricao, unidade, uc FROM material WHERE COALESCE(tipo_uc, '') = '' ORDER BY id", rec, True, False) Then
            While Not rec.EOF
                ' uc 1 é unidade de cadastro (UC); os demais, componente menor (COM).
                dtgProdutos.Rows.Add(rec("id_auxiliar").Value.ToString, rec("id").Value.ToString, rec("descricao").Value.ToString, rec("unidade").Value.ToString, IIf(rec("uc").Value.ToString = "1", "UC", "COM"))
                rec.MoveNext()
            End While
        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()
    End Sub

    Private Sub AtualizarAcao(ByVal Texto As String, ByVal Imagem As System.Drawing.Image)
        dtgAcao.Rows.Add(Texto, Imagem)
        dtgAcao.FirstDisplayedScrollingRowIndex = dtgAcao.Rows.Count - 1
        dtgAcao.Refresh()
    End Sub

    ''' <summary>
    ''' Unitiza o saldo de cada obra do modelo com ACOC emitida no mês/ano contábil (tipo de custo 12),
    ''' como o frmEncerramentoMensalODA faz com perdas e lucros. Os materiais precisam estar classificados.
    ''' </summary>
    Private Sub btEncerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEncerrar.Click
        Dim rec As New ADODB.Recordset

        If MsgBox("Deseja processar o encerramento mensal da ODI?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) <> MsgBoxResult.Yes Then Exit Sub

        erro_processamento = False
        AtualizarAcao("Início do processamento;", imgOK)

        ListarMateriaisNaoClassificados()
        If dtgProdutos.Rows.Count > 0 Then
            AtualizarAcao("Existem materiais para serem classificados;", imgErro)
            erro_processamento = True
        ElseIf ConsultarParametros("SELECT cod_ordem, sub_ordem, cod_conta, id_tipo_ordem, descricao FROM cad_ordem " & _
                                   "WHERE MONTH(acoc_dt_emissao) = ? AND YEAR(acoc_dt_emissao) = ? AND modelo_ordem = ?", _
                                   rec, mes_contabil, ano_contabil, gstrModeloOrdem) Then
            If rec.RecordCount = 0 Then AtualizarAcao("Não existe obras encerradas no mês e ano contábil;", imgOK)
            While Not rec.EOF
                Try
                    UnitizarObra(rec("cod_ordem").Value.ToString, rec("sub_ordem").Value.ToString, rec("cod_conta").Value.ToString, _
                                 rec("id_tipo_ordem").Value, rec("descricao").Value.ToString)
                Catch ex As Exception
                    AtualizarAcao("Erro na obra: Ordem: " & rec("cod_ordem").Value.ToString & " SubOrdem: " & rec("sub_ordem").Value.ToString & ": " & ex.Message, imgErro)
                    erro_processamento = True
                End Try
                rec.MoveNext()
            End While
        Else
            erro_processamento = True
        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()

        If erro_processamento Then
            AtualizarAcao("Fim do processamento com erros;", imgErro)
        Else
            AtualizarAcao("Fim do processamento;", imgOK)
        End If
    End Sub

    ''' <summary>
    ''' Refaz o lançamento automático de unitização da obra no mês: apaga o anterior (lancto_manual = 0),
    ''' apura o saldo (custos D menos C até o fim do mês) e lança-o com os itens de débito e crédito.
    ''' </summary>
    Private Sub UnitizarObra(ByVal strOrdem As String, ByVal strSubOrdem As String, ByVal strConta As String, ByVal objIdTipoOrdem As Object, ByVal strTitulo As String)
        Dim rec As New ADODB.Recordset
        Dim dblSaldo As Double = 0
        Dim strData As String = Format(DateSerial(ano_contabil, mes_contabil, UltimoDiaMes(mes_contabil, ano_contabil)), "yyyy-MM-dd")
        Dim strObra As String = "Ordem: " & strOrdem & " SubOrdem: " & strSubOrdem
        Dim strFiltro As String = "cod_tipo_custo = 12 AND lancto_manual = 0 AND modelo_ordem = ? AND MONTH(data) = ? AND YEAR(data) = ? " & _
                                  "AND cod_ordem = ? AND sub_ordem = ? AND conta = ?"

        ExecutarParametros("DELETE FROM lan_custo_item WHERE id_lan_custo IN (SELECT id_lan_custo FROM lan_custo WHERE " & strFiltro & ")", _
                           gstrModeloOrdem, mes_contabil, ano_contabil, strOrdem, strSubOrdem, strConta)
        ExecutarParametros("DELETE FROM lan_custo WHERE " & strFiltro, gstrModeloOrdem, mes_contabil, ano_contabil, strOrdem, strSubOrdem, strConta)

        If ConsultarParametros("SELECT COALESCE(SUM(IF(t.tipo = 'D', c.valor, -c.valor)), 0) AS saldo FROM lan_custo AS c, cad_tipo_custo AS t " & _
                               "WHERE t.cod_tipo_custo = c.cod_tipo_custo AND t.modelo_ordem = c.modelo_ordem AND c.modelo_ordem = ? " & _
                               "AND c.cod_ordem = ? AND c.sub_ordem = ? AND c.conta = ? AND c.data <= ?", _
                               rec, gstrModeloOrdem, strOrdem, strSubOrdem, strConta, strData) Then
            dblSaldo = CDbl(rec("saldo").Value)
        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()

        If dblSaldo = 0 Then
            AtualizarAcao("Obra sem saldo a unitizar: " & strObra & ";", imgOK)
            Exit Sub
        ElseIf dblSaldo < 0 Then
            AtualizarAcao("Saldo negativo na obra: " & strObra & ";", imgErro)
            erro_processamento = True
            Exit Sub
        End If

        Dim strContaD As String = BuscarConta(strOrdem, strConta, "D")
        Dim strContaC As String = BuscarConta(strOrdem, strConta, "C")
        If strContaD = "" Or strContaC = "" Then
            AtualizarAcao("Contas da unitização não cadastradas na contabilização: " & strObra & ";", imgErro)
            erro_processamento = True
            Exit Sub
        End If

        ExecutarParametros("INSERT INTO lan_custo SET id_tipo_ordem = ?, cod_ordem = ?, sub_ordem = ?, conta = ?, titulo = ?, cod_tipo_custo = 12, " & _
                           "data = ?, num_doc = ?, valor = ?, compl_hp = ?, lancto_contab_custo = 1, lancto_manual = 0, modelo_ordem = ?, " & _
                           "data_hora_usuario = NOW(), id_usuario = ?", _
                           objIdTipoOrdem, strOrdem, strSubOrdem, strConta, strTitulo, strData, mes_contabil & "/" & ano_contabil, dblSaldo, _
                           "VALOR REFERENTE A UNITIZAÇÃO DO MÊS/ANO: " & mes_contabil & "/" & ano_contabil & " ORDEM: " & strOrdem & " SUBORDEM: " & strSubOrdem, _
                           gstrModeloOrdem, usuario.id)
        Dim idLanCusto As Integer = getLastInsertID("lan_custo")
        For Each strItem As String() In {New String() {"D", strContaD}, New String() {"C", strContaC}}
            ExecutarParametros("INSERT INTO lan_custo_item SET id_lan_custo = ?, cod_conta_contab = ?, tipo = ?, valor = ?, modelo_ordem = ?", _
                               idLanCusto, strItem(1), strItem(0), dblSaldo, gstrModeloOrdem)
        Next

        AtualizarAcao("Unitizada a obra: " & strObra & ";", imgOK)
    End Sub

    ''' <summary>
    ''' Conta do lado pedido ("D" ou "C") para o tipo de custo 12 da obra em cad_custo_contab; "" se não houver.
    ''' </summary>
    Private Function BuscarConta(ByVal strOrdem As String, ByVal strConta As String, ByVal strTipo As String) As String
        Dim rec As New ADODB.Recordset
        BuscarConta = ""
        If ConsultarParametros("SELECT i.conta FROM cad_custo_contab AS c, cad_custo_contab_item AS i WHERE c.id = i.id_custo_contab " & _
                               "AND c.modelo_ordem = ? AND c.cod_tipo_ordem = ? AND c.cod_conta = ? AND i.tipo = ? AND c.cod_tipo_custo = 12", _
                               rec, gstrModeloOrdem, strOrdem, strConta, strTipo) Then
            If Not rec.EOF Then BuscarConta = rec("conta").Value.ToString
        End If
        If rec.State = ADODB.ObjectStateEnum.adStateOpen Then rec.Close()
    End Function
End Class
