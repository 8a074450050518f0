''' <summary>
''' "ACOC - Aviso de Conclusão": do ACOC, o primeiro commit traz só a impressão
''' (modImpressao.ImprimirAcoc); esta tela escolhe a ordem do modelo atual e a imprime.
''' </summary>
Public Class frmCadAcoc

    ''' <summary>Ordem achada (0: nenhuma).</summary>
    Private mintIdOrdem As Integer = 0

    ''' <summary>
    ''' Opens the generic search over cad_ordem, limited to the current order model, and reports the
    ''' choice back to this form by name: the row's list columns 1 and 2 arrive, in that order, as
    ''' the ordem and subordem arguments of BuscaDadosOrdem.
    ''' </summary>
    Private Sub btPesOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesOrdem.Click
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "BuscaDadosOrdem"
        frm.p3Tabela = "cad_ordem"
        ' Backslashes and double quotes in the model name are doubled so that the name stays
        ' inside the double-quoted literal of this fixed criterion.
        frm.p4CriterioOpcional = " modelo_ordem = """ & Replace(Replace(gstrModeloOrdem, "\", "\\"), """", """""") & """ "
        frm.p5OrdemListagem = "id_ordem DESC"
        frm.p6Colunas = p6EspelhoSimplesComACOC
        frm.p7ColunasLista = p7EspelhoSimplesComACOC
        frm.p8ColunasFiltro = p8EspelhoSimplesComACOC
        frm.p10ColunasRetorno = "1,2"
        frm.Show(Me)
    End Sub

    ''' <summary>Acha a ordem pelo código e sub-ordem, no modelo atual; avisa quando não existe.</summary>
    Public Sub BuscaDadosOrdem(ByVal ordem As String, ByVal subordem As String)
        Dim rs As New ADODB.Recordset

        ' The order id is reset before the lookup, so a failed query or a missing order leaves 0,
        ' and btImprimir reads 0 as "no order".
        mintIdOrdem = 0
        txtCod_ordem.Text = ordem
        txtSub_ordem.Text = subordem
        txtTitulo.Text = ""
        If Not ConsultarParametros("SELECT id_ordem, descricao FROM cad_ordem WHERE cod_ordem = ? AND sub_ordem = ? AND modelo_ordem = ?", _
                                   rs, ordem, subordem, gstrModeloOrdem) Then Exit Sub
        ' Only the first matching row is used; with no rows, the id stays 0 and the title stays
        ' blank.
        If rs.RecordCount = 0 Then
            MsgBox("Ordem " & ordem & " / " & subordem & " não encontrada!", MsgBoxStyle.Exclamation, gstrTituloMensagem)
        Else
            mintIdOrdem = CInt(rs.Fields("id_ordem").Value)
            txtTitulo.Text = rs.Fields("descricao").Value.ToString
        End If
        rs.Close()
    End Sub

    Private Sub txtOrdem_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCod_ordem.LostFocus, txtSub_ordem.LostFocus
        ' Leaving either box looks the order up only when both code and sub-order have non-blank
        ' text.
        If Len(Trim(txtCod_ordem.Text)) > 0 And Len(Trim(txtSub_ordem.Text)) > 0 Then
            BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text)
        End If
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        ' Covers codes typed without leaving the field: one click looks the order up and prints it
        ' if found, and does nothing after the warning if it is not found.
        If mintIdOrdem = 0 Then BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text)
        If mintIdOrdem > 0 Then ImprimirAcoc(Me, mintIdOrdem)
    End Sub

    Private Sub frmCadAcoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The labels follow the current model, e.g. model "ODI" gives "ODI:" and "Sub ODI:".
        lblOrdem.Text = gstrModeloOrdem & ":"
        lblSub_ordem.Text = "Sub " & gstrModeloOrdem & ":"
    End Sub

End Class
