' Maintains a classification record for one order of the current order model (gstrModeloOrdem),
' together with the set of accounts checked for it. An order is chosen either through
' frmPesquisaSimples or by typing its code and sub-code, and BuscaDadosOrdem then loads it.
' BuscaDadosOrdem rebuilds the account list from the order type and, if the order already has a
' classification, hands it to BuscaDados to load it. Saving writes the header row first, then adds
' or removes item rows so that they match the checked accounts. The module-level sql string is
' reused by every query in turn.
Imports ADODB
Public Class frmCadClassificacao
    Dim sql As String = ""
    ''' <summary>
    ''' Holds only the most recently added list item; MontarListViewContas uses it to attach the
    ''' description sub-item right after each Add.
    ''' </summary>
    Dim lvItensContas As New ListViewItem
    ' -------------------------------------------
    '  FORM
    ' -------------------------------------------
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                Select Case frmCadPesquisa.BuscarPrimeiraTabela
                    Case Is = "cad_classificacao"
                        BuscaDados(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                    Case Is = "cad_ordem"
                        BuscaDadosOrdem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(2).Text)
                    Case Else : MsgBox("Pesquisa não econtrada", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the form so a new classification can be entered.
    ''' </summary>
    Private Sub btovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparCamposLocal()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ValidarForm()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Excluir()
    End Sub

    ''' <summary>
    ''' The origin form and the method name "BuscaDados" are handed to frmPesquisaSimples as
    ''' strings, and the criterion limits the list to classifications of the current order model,
    ''' newest id first.
    ''' </summary>
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "BuscaDados"
        frm.p3Tabela = "cad_classificacao"
        frm.p4CriterioOpcional = " modelo_ordem = """ & EscaparSql(gstrModeloOrdem) & """ "
        frm.p5OrdemListagem = "id_classificacao DESC"
        frm.p6Colunas = p6Classificacao
        frm.p7ColunasLista = p7Classificacao
        frm.p8ColunasFiltro = p8Classificacao
        frm.Show(Me)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Replaces each typed character with its upper-case form.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)
    End Sub
    ' -------------------------------------------
    '  CODIGO
    ' -------------------------------------------
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), """", """""")
    End Function
    ''' <summary>
    ''' Returns whether the record may be saved, and saves it when it may. The result starts as
    ''' whatever MostrarCamposNaoPreenchidos reports after txtId_ordem is registered as required.
    ''' For a new record, which has an empty txtId_classificacao, it is also forced to False when a
    ''' classification already exists for the same order code, sub-code and model. This keeps each
    ''' order in at most one classification.
    ''' </summary>
    Private Function ValidarForm()
        Dim result As Object
        Dim rs As New Recordset

        ValidarCampoObrigatorio(txtId_ordem, "Selecione uma ordem", "")

        result = MostrarCamposNaoPreenchidos()

        If Len(Trim(txtId_classificacao.Text)) = 0 Then
            '--Validação para que todas as ordens sejam incluidas apenas uma vez em alguma classificação
            sql = "SELECT * FROM cad_classificacao " & _
                  "WHERE cod_ordem = """ & EscaparSql(txtCod_tipo_ordem.Text) & """ " & _
                  "  AND sub_ordem = """ & EscaparSql(txtSub_ordem.Text) & """ " & _
                  "  AND modelo_ordem = """ & EscaparSql(gstrModeloOrdem) & """ "
            If Consultar(sql, rs, True, False) Then
                With rs
                    If .RecordCount > 0 Then
                        MsgBox("Não é possível salvar a ordem, ela já foi relacionada em outra classificação!", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                        result = False
                    End If
                    ' The recordset is closed only while it is open, so a query that left it
                    ' closed does not raise here.
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
                End With
            End If
        End If

        If result Then Salvar()
        Return result
    End Function
    ''' <summary>
    ''' Writes the header and then synchronises its items. One SET list serves both the INSERT and
    ''' the UPDATE; only the UPDATE gets a WHERE on the current id. The timestamp is written as
    ''' text, e.g. "2024-03-05 14:07:09", and the current user's id is stored with it.
    ''' </summary>
    Private Sub Salvar()
        Dim rs As New Recordset
        Dim intPK As Integer, i As Integer, blnExisteDetalheBanco As Boolean
        '--Include da cad_classificacao
        If Len(Trim(txtId_classificacao.Text)) = 0 Then
            sql = "INSERT INTO cad_classificacao SET "
        Else
            sql = "UPDATE cad_classificacao SET "
        End If
        sql &= "id_ordem     = """ & EscaparSql(txtId_ordem.Text) & """, "
        sql &= "cod_ordem    = """ & EscaparSql(txtCod_tipo_ordem.Text) & """, "
        sql &= "sub_ordem    = """ & EscaparSql(txtSub_ordem.Text) & """, "
        sql &= "titulo       = """ & EscaparSql(txtTitulo.Text) & """, "
        sql &= "modelo_ordem = """ & EscaparSql(gstrModeloOrdem) & """, "
        sql &= "data_hora_usuario = """ & Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, "
        sql &= "id_usuario   = """ & usuario.id & """ "
        If Len(Trim(txtId_classificacao.Text)) > 0 Then
            sql &= "WHERE id_classificacao = " & txtId_classificacao.Text
        End If
        ' The header must be written before the loop below, because a new record needs its
        ' generated id (intPK) for the item rows.
        Executar(sql, True, 0, "")

        '--Recuperando a PK para salvar as contas
        If Len(Trim(txtId_classificacao.Text)) = 0 Then
            ' The new key is the id generated by the insert just above.
            intPK = getLastInsertID("cad_classificacao")
        Else
            intPK = txtId_classificacao.Text
        End If

        '--Include/Update/Delete das cad_classificacao_item
        For i = 0 To lvContas.Items.Count - 1
            sql = "SELECT * FROM cad_classificacao_item " & _
                  "WHERE cod_conta = """ & EscaparSql(lvContas.Items(i).Text) & """ " & _
                  "  AND id_classificacao   = " & intPK
            If Consultar(sql, rs, True, False) Then
                With rs
                    If .RecordCount > 0 Then
                        ' Both branches assign the flag, so a value left over from the previous
                        ' account never carries into this one.
                        blnExisteDetalheBanco = True
                    Else
                        blnExisteDetalheBanco = False
                    End If
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
                    'Include
                    If lvContas.Items(i).Checked And Not blnExisteDetalheBanco Then
                        sql = "INSERT INTO cad_classificacao_item SET "
                        sql &= "    id_classificacao   = " & intPK & ", "
                        sql &= "    cod_conta          = """ & EscaparSql(lvContas.Items(i).Text) & """, "
                        ' dt_sit takes the date from BuscarDataBD, passed through TratarData,
                        ' rather than the local clock used for the header.
                        sql &= "    dt_sit             = """ & TratarData(BuscarDataBD()) & """ "
                        Executar(sql, True, 0, "")
                        'Delete
                    ElseIf Not lvContas.Items(i).Checked And blnExisteDetalheBanco Then
                        sql = "DELETE FROM cad_classificacao_item " & _
                              "WHERE cod_conta = """ & EscaparSql(lvContas.Items(i).Text) & """ " & _
                              "  AND id_classificacao   = " & intPK
                        Executar(sql, True, 0, "")
                    End If
                End With
            End If
        Next

        '--Importando os dados da ODC da cad_ordem para o cad_classificacao_item
        'a linha abaixo preenche as contas do ODC programaticamente
        If gstrModeloOrdem = "ODI" And Len(Trim(txtId_classificacao.Text)) = 0 Then
            frmImportarCustosODC.txtCod_ordem.Text = txtCod_tipo_ordem.Text
            frmImportarCustosODC.txtSubOrdem.Text = txtSub_ordem.Text
            frmImportarCustosODC.txtDt_inicio.Text = "01/01/1950"
            frmImportarCustosODC.txtDt_fim.Text = "01/01/2050"
            frmImportarCustosODC.Show(Me)
            frmImportarCustosODC.btVisualizar.PerformClick()
            If frmImportarCustosODC.btImportar.Enabled Then
                frmImportarCustosODC.btImportar.PerformClick()
                frmImportarCustosODC.Close()
            End If
        End If
        ' Clearing after saving means the just-saved record is no longer shown; it must be
        ' searched for again to be edited.
        LimparCamposLocal()
    End Sub
    ''' <summary>
    ''' LimparCamposDoForm clears the form's fields, and the account list is emptied as well.
    ''' btPesOrdem is re-enabled because loading a classification in BuscaDados disables it.
    ''' </summary>
    Private Sub LimparCamposLocal()
        LimparCamposDoForm(Me, txtId_ordem)
        lvContas.Items.Clear()
        btPesOrdem.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads classification aintId in three steps. First the header fields; then the order type id
    ''' (read from cad_ordem through a parameterized query) and its description; then
    ''' MontarListViewContas, which rebuilds the account list from txtCod_tipo_ordem. After that,
    ''' every account stored in cad_classificacao_item is checked in the list.
    ''' </summary>
    Public Sub BuscaDados(ByVal aintId As Integer)
        Dim rs As New Recordset, intCont As Integer, strCodConta As String
        Dim rsDesc As New Recordset

        sql = "SELECT * FROM cad_classificacao WHERE id_classificacao = " & aintId
        If Consultar(sql, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    ' A NULL field's ToString gives an empty string, so each field falls back to
                    ' "" rather than failing; the id is also formatted with a six-place mask.
                    txtId_classificacao.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_classificacao").Value.ToString), "", .Fields("id_classificacao").Value.ToString), "######", True)
                    txtId_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString), "", .Fields("id_ordem").Value.ToString)
                    txtCod_tipo_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString), "", .Fields("cod_ordem").Value.ToString)
                    txtSub_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString), "", .Fields("sub_ordem").Value.ToString)
                    txtTitulo.Text = IIf(String.IsNullOrEmpty(.Fields("titulo").Value.ToString), "", .Fields("titulo").Value.ToString)
                    txtId_tipo_ordem.Text = ""
                    If ConsultarParametros("SELECT id_tipo_ordem FROM cad_ordem WHERE id_ordem = ?", rsDesc, txtId_ordem.Text) Then
                        If rsDesc.RecordCount > 0 Then txtId_tipo_ordem.Text = Formatar(IIf(String.IsNullOrEmpty(rsDesc.Fields("id_tipo_ordem").Value.ToString), "0", rsDesc.Fields("id_tipo_ordem").Value.ToString), "#####", True)
                        If rsDesc.State = ADODB.ObjectStateEnum.adStateOpen Then rsDesc.Close()
                    End If
                    'Buscando descrição da cad_tipo_ordem
                    sql = "SELECT * FROM cad_tipo_ordem WHERE id_tipo_ordem = """ & EscaparSql(txtId_tipo_ordem.Text) & """ "
                    Consultar(sql, rsDesc, True, False)
                    If rsDesc.RecordCount > 0 Then
                        txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(rsDesc.Fields("descricao").Value.ToString), "", rsDesc.Fields("descricao").Value.ToString)
                    Else
                        txtDescr_ordem.Text = ""
                    End If
                    If rsDesc.State = ADODB.ObjectStateEnum.adStateOpen Then rsDesc.Close()

                    MontarListViewContas()
                Else
                    ' When no classification has this id, the form is cleared. The item query
                    ' below still runs, but with an empty list there is nothing to check.
                    LimparCamposLocal()
                    lvContas.Items.Clear()
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        sql = "SELECT * FROM cad_classificacao_item WHERE id_classificacao = " & aintId
        '--Checando as contas já relacionadas
        If Consultar(sql, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    ' For each stored account, the whole list is scanned and every item with the
                    ' same code is checked. A stored code that is no longer among the order type's
                    ' accounts matches nothing and is silently skipped.
                    Do While Not .EOF
                        For intCont = 0 To lvContas.Items.Count - 1
                            strCodConta = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)
                            If lvContas.Items(intCont).Text = strCodConta Then
                                lvContas.Items(intCont).Checked = True
                            End If
                        Next
                        .MoveNext()
                    Loop
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
        ' Disables picking another order while an existing classification is loaded;
        ' LimparCamposLocal turns it back on.
        btPesOrdem.Enabled = False
    End Sub
    ''' <summary>
    ''' Does nothing without a loaded id. After the user confirms, the item rows are deleted before
    ''' the header row, so no items are left behind pointing at a header that is gone.
    ''' </summary>
    Private Sub Excluir()
        If Len(Trim(txtId_classificacao.Text)) <> 0 Then
            If MsgBox("Tem certeza de que deseja excluir a Classificação `" & txtTitulo.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.Yes Then
                sql = "DELETE FROM cad_classificacao_item WHERE id_classificacao = " & txtId_classificacao.Text
                Executar(sql, True, 0, "")
                sql = "DELETE FROM cad_classificacao WHERE id_classificacao = " & txtId_classificacao.Text
                Executar(sql, True, 0, "")
                LimparCamposLocal()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the account list from the rows of cad_tipo_ordem for the current order code and
    ''' model, one item per row's cod_conta, with the description from cad_conta. The list is
    ''' cleared only when the type query succeeds. If the description query for an account fails,
    ''' that account is left out. If that query succeeds but finds nothing, the account is added
    ''' with an empty description.
    ''' </summary>
    Private Sub MontarListViewContas()
        Dim rs As New Recordset, strCodConta As String
        Dim rsDesc As New Recordset, strDescricao As String = ""

        sql = "SELECT * " & _
              "FROM cad_tipo_ordem " & _
              "WHERE cod_tipo_ordem = """ & EscaparSql(txtCod_tipo_ordem.Text) & """ " & _
              "  AND modelo_ordem = """ & EscaparSql(gstrModeloOrdem) & """ "
        If Consultar(sql, rs, True, False) Then
            lvContas.Items.Clear()
            With rs
                If .RecordCount > 0 Then
                    Do While Not .EOF
                        strCodConta = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)
                        sql = "SELECT * FROM cad_conta WHERE cod_conta = """ & EscaparSql(strCodConta) & """ "
                        If Consultar(sql, rsDesc, True, False) Then
                            If rsDesc.RecordCount > 0 Then
                                strDescricao = IIf(String.IsNullOrEmpty(rsDesc.Fields("descricao").Value.ToString), "", rsDesc.Fields("descricao").Value.ToString)
                            Else
                                strDescricao = ""
                            End If
                            If rsDesc.State = ADODB.ObjectStateEnum.adStateOpen Then rsDesc.Close()

                            ' Each item is added with image index 0 and starts unchecked;
                            ' BuscaDados checks the stored ones afterwards.
                            lvItensContas = lvContas.Items.Add(strCodConta, 0)
                            lvItensContas.SubItems.Add(strDescricao)
                        End If
                        .MoveNext()
                    Loop
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Search for an order: p10ColunasRetorno "1,2" names the two columns returned, which match the
    ''' two string parameters of BuscaDadosOrdem.
    ''' </summary>
    Private Sub btPesOrdem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPesOrdem.Click
        Dim frm As New frmPesquisaSimples
        frm.p1FormOrigem = Me
        frm.p2MetodoOrigem = "BuscaDadosOrdem"
        frm.p3Tabela = "cad_ordem"
        frm.p4CriterioOpcional = " modelo_ordem = """ & EscaparSql(gstrModeloOrdem) & """ "
        frm.p5OrdemListagem = "id_ordem DESC"
        frm.p6Colunas = p6EspelhoSimplesComACOC
        frm.p7ColunasLista = p7EspelhoSimplesComACOC
        frm.p8ColunasFiltro = p8EspelhoSimplesComACOC
        frm.p10ColunasRetorno = "1,2"
        frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Loads an order by code, sub-code and current model, and fills the order fields and the type
    ''' description. It then rebuilds the account list. If a classification already exists for this
    ''' order, it is loaded through BuscaDados, so picking an order that is already classified opens
    ''' that classification for editing instead of starting a new one.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal ordem As String, ByVal subordem As String)
        Dim rs As New Recordset, rsDesc As New Recordset, rsPK As New Recordset

        sql = "SELECT * FROM cad_ordem " & _
              "WHERE cod_ordem = """ & EscaparSql(ordem) & """ " & _
              "  AND sub_ordem = """ & EscaparSql(subordem) & """ " & _
              "  AND modelo_ordem = """ & EscaparSql(gstrModeloOrdem) & """ "
        If Consultar(sql, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    txtId_ordem.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString), "", .Fields("id_ordem").Value.ToString), "######", True)
                    txtId_tipo_ordem.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString), "0", .Fields("id_tipo_ordem").Value.ToString), "#####", True)
                    ' A missing order code becomes "0". A code shorter than five characters, once
                    ' trimmed, is run through Formatar with a five-place mask, while longer codes
                    ' are kept as they are.
                    txtCod_tipo_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString), "0", .Fields("cod_ordem").Value.ToString)
                    If txtCod_tipo_ordem.Text.Trim.Length < 5 Then
                        txtCod_tipo_ordem.Text = Formatar(txtCod_tipo_ordem.Text, "#####", True)
                    End If
                    txtSub_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString), "", .Fields("sub_ordem").Value.ToString)
                    txtTitulo.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    'Buscando descrição da cad_tipo_ordem
                    sql = "SELECT * FROM cad_tipo_ordem WHERE id_tipo_ordem = """ & EscaparSql(txtId_tipo_ordem.Text) & """ "
                    Consultar(sql, rsDesc, True, False)
                    If rsDesc.RecordCount > 0 Then
                        txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(rsDesc.Fields("descricao").Value.ToString), "", rsDesc.Fields("descricao").Value.ToString)
                    Else
                        txtDescr_ordem.Text = ""
                    End If
                    If rsDesc.State = ADODB.ObjectStateEnum.adStateOpen Then rsDesc.Close()
                    MontarListViewContas()

                    '-- Busca a possível Classificação já existente para esta Ordem
                    sql = "SELECT id_classificacao FROM cad_classificacao " & _
                          "WHERE cod_ordem = """ & EscaparSql(ordem) & """ " & _
                          "  AND sub_ordem = """ & EscaparSql(subordem) & """ " & _
                          "  AND modelo_ordem = """ & EscaparSql(gstrModeloOrdem) & """ "
                    Consultar(sql, rsPK, True, False)
                    If rsPK.RecordCount > 0 Then
                        ' The id arrives as text and is converted implicitly to the Integer
                        ' parameter of BuscaDados.
                        BuscaDados(rsPK.Fields("id_classificacao").Value.ToString)
                    End If
                    If rsPK.State = ADODB.ObjectStateEnum.adStateOpen Then rsPK.Close()
                Else
                    ' An unknown order clears the whole form, including any classification shown
                    ' before.
                    LimparCamposLocal()
                    lvContas.Items.Clear()
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts. Escape closes the form, and Ctrl with N, S, E or L presses New, Save,
    ''' Delete or Search, so a shortcut goes through the same handler as clicking the button.
    ''' </summary>
    Private Sub frmCadClassificacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            btSalvar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.E Then
            btExcluir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Labels take the current model name, e.g. a model "ODI" shows "ODI:" and "Sub ODI:".
    ''' </summary>
    Private Sub frmCadClassificacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblOrdem.Text = gstrModeloOrdem & ":"
        lblSub_ordem.Text = "Sub " & gstrModeloOrdem & ":"
    End Sub
    ''' <summary>
    ''' Leaving either the code field or the sub-code field loads the order once both contain
    ''' non-blank text, so the two fields can be filled in either order.
    ''' </summary>
    Private Sub txtCod_tipo_ordem_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCod_tipo_ordem.LostFocus
        If Len(Trim(txtCod_tipo_ordem.Text)) > 0 And Len(Trim(txtSub_ordem.Text)) > 0 Then
            BuscaDadosOrdem(txtCod_tipo_ordem.Text, txtSub_ordem.Text)
        End If
    End Sub
    ''' <summary>
    ''' Same trigger as for the code field, so whichever of the two fields is filled last starts the
    ''' lookup.
    ''' </summary>
    Private Sub txtSub_ordem_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSub_ordem.LostFocus
        If Len(Trim(txtCod_tipo_ordem.Text)) > 0 And Len(Trim(txtSub_ordem.Text)) > 0 Then
            BuscaDadosOrdem(txtCod_tipo_ordem.Text, txtSub_ordem.Text)
        End If
    End Sub
End Class
