Imports ADODB

''' <summary>
''' Form that edits one accounting-posting rule (a cad_custo_contab row) together with its debit and
''' credit accounts, which are kept in cad_custo_contab_item and shown in lvDebito and lvCredito.
''' </summary>
Public Class frmCadContabilizacao

    ''' <summary>
    ''' Shared SQL buffer. Each query method overwrites it before use, so it only ever holds the
    ''' last statement built.
    ''' </summary>
    Private pstrSQL As String = ""

    ''' <summary>
    ''' When the form becomes enabled again, it takes the first selected row in frmCadPesquisa's
    ''' result list. BuscarPrimeiraTabela names the table, and the matching loader is called with
    ''' the row's first column as the key. If nothing is selected, or the table is not one of the
    ''' three below, nothing is loaded.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        If Me.Enabled Then

            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()
                    Case "cad_custo_contab"
                        BuscaDados(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                    Case "cad_tipo_ordem"
                        BuscaDadosOrdem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                    Case "cad_hp"
                        ' CInt throws if the first column is not numeric text.
                        BuscaDadosHP(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Form-level KeyPress that upper-cases every typed character. In WinForms it only sees keys
    ''' typed into child controls when the form's KeyPreview is on.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        e.KeyChar = CChar(e.KeyChar.ToString().ToUpper())
    End Sub

    ''' <summary>
    ''' Loads one cad_tipo_ordem row into the order fields. The id is concatenated unquoted, so
    ''' astrId is expected to be numeric text.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal astrId As String)

        Dim rs As Recordset = New Recordset

        pstrSQL = "SELECT * FROM cad_tipo_ordem WHERE id_tipo_ordem = " & astrId

        If Consultar(pstrSQL, rs, True, False) Then

            With rs
                ' When no row is found, the code, description and account are cleared, but
                ' txtId_tipo_ordem keeps whatever it held.
                If .RecordCount > 0 Then

                    ' A DBNull field's ToString gives an empty string, so null columns end up as
                    ' "". IIf evaluates both branches, so the field is read twice.
                    txtId_tipo_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString), "", .Fields("id_tipo_ordem").Value.ToString)
                    txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), "", .Fields("cod_tipo_ordem").Value.ToString)

                    ' Codes shorter than five characters go through Formatar with the five-place
                    ' mask. Longer codes stay as stored.
                    If txtCod_ordem.Text.Trim.Length < 5 Then
                        txtCod_ordem.Text = modPrincipal.Formatar(txtCod_ordem.Text, "#####", True)
                    End If

                    txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    txtConta.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)
                Else
                    txtCod_ordem.Text = ""
                    txtDescr_ordem.Text = ""
                    txtConta.Text = ""
                End If

                ' Closes only when open, so a recordset that never opened is not closed again.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the simple search over cad_hp, ordered by id_hp, with no extra criterion.
    ''' p2MetodoOrigem names BuscaDadosHP, this form's public loader for cad_hp rows.
    ''' </summary>
    Private Sub btnPesHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesHP.Click
        Dim objPesquisa As New frmPesquisaSimples

        objPesquisa.p1FormOrigem = Me
        objPesquisa.p2MetodoOrigem = "BuscaDadosHP"
        objPesquisa.p3Tabela = "cad_hp"
        objPesquisa.p4CriterioOpcional = ""
        objPesquisa.p5OrdemListagem = "id_hp "
        objPesquisa.p6Colunas = p6HP
        objPesquisa.p7ColunasLista = p7HP
        objPesquisa.p8ColunasFiltro = p8HP

        objPesquisa.Show(Me)

    End Sub

    ''' <summary>
    ''' Loads the standard history text (cad_hp) for one numeric id into txtId_hp and txtDescr_hp.
    ''' </summary>
    Public Sub BuscaDadosHP(ByVal aintId As Integer)
        Dim rs As Recordset = New Recordset

        pstrSQL = "SELECT * FROM cad_hp WHERE id_hp = " & aintId

        If Consultar(pstrSQL, rs, True, False) Then

            With rs
                If .RecordCount > 0 Then

                    ' A null id_hp becomes 0 (shown as "0") so that the CInt below does not fail
                    ' on an empty string.
                    txtId_hp.Text = IIf(String.IsNullOrEmpty(.Fields("id_hp").Value.ToString), 0, .Fields("id_hp").Value.ToString)
                    txtDescr_hp.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)

                    ' Positive ids are reformatted with the six-place mask. Zero leaves the box
                    ' empty, which the save treats as no history.
                    If CInt(txtId_hp.Text) > 0 Then
                        txtId_hp.Text = modPrincipal.Formatar(txtId_hp.Text, "######", True)
                    Else
                        txtId_hp.Text = ""
                    End If
                Else
                    ' If the id is not found, only the description is cleared, and the typed id
                    ' stays in the box.
                    txtDescr_hp.Text = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' When the user leaves the history id box, a non-blank value is formatted and then looked up.
    ''' A blank value only clears the description. CInt throws if the formatted text is not numeric.
    ''' </summary>
    Private Sub txtId_hp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtId_hp.LostFocus
        If Len(Trim(txtId_hp.Text)) > 0 Then

            txtId_hp.Text = modPrincipal.Formatar(txtId_hp.Text, "######", True)

            BuscaDadosHP(CInt(txtId_hp.Text))
        Else
            txtDescr_hp.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resets the lists and combos to a new-record state. cbxTipo must have at least one item,
    ''' because setting index 0 on an empty combo throws.
    ''' </summary>
    Private Sub IniciarValores()
        If cbxTipo_custo.Items.Count > 0 Then cbxTipo_custo.SelectedIndex = 0
        cbxTipo.SelectedIndex = 0
        btExcluirCredito.Enabled = False
        btExcluirDebito.Enabled = False

        lvDebito.Items.Clear()
        lvCredito.Items.Clear()
        lvFiltro.Items.Clear()

        ' Re-enables the order search and the cost-type combo, which BuscaDados disables when an
        ' existing record is loaded.
        btPesOrdem.Enabled = True
        cbxTipo_custo.Enabled = True
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparCamposLocal()
    End Sub

    ''' <summary>
    ''' ValidarForm both validates and, if validation passes, saves.
    ''' </summary>
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ValidarForm()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Excluir()
    End Sub

    ''' <summary>
    ''' Search over cost rules, left-joined to cad_hp so rules without history still appear, and
    ''' comma-joined to cad_tipo_custo. The criterion keeps both tables on the current
    ''' gstrModeloOrdem and matches the cost-type code. Newest ids are listed first.
    ''' </summary>
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim objPesquisa As New frmPesquisaSimples

        objPesquisa.p1FormOrigem = Me
        objPesquisa.p2MetodoOrigem = "BuscaDados"
        objPesquisa.p3Tabela = "cad_custo_contab AS a LEFT OUTER JOIN cad_hp AS c ON (a.id_hp = c.id_hp), cad_tipo_custo AS b "
        objPesquisa.p4CriterioOpcional = " a.modelo_ordem = """ & gstrModeloOrdem & """ AND b.modelo_ordem = """ & gstrModeloOrdem & """  AND a.cod_tipo_custo = b.cod_tipo_custo"

        objPesquisa.p5OrdemListagem = "id DESC"
        objPesquisa.p6Colunas = p6TipoCusto
        objPesquisa.p7ColunasLista = p7TipoCusto
        objPesquisa.p8ColunasFiltro = p8TipoCusto

        objPesquisa.Show(Me)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks the order code as required and takes MostrarCamposNaoPreenchidos' result as the
    ''' starting outcome. It then rejects a duplicate rule and calls Salvar only if the outcome is
    ''' still true. The Object result is converted to Boolean in the If.
    ''' </summary>
    Private Function ValidarForm() As Object

        ValidarCampoObrigatorio(txtCod_ordem, "Codigo da ordem deve ser informada", "")

        Dim mvarRetorno As Object = MostrarCamposNaoPreenchidos()

        Dim rs As Recordset = New Recordset
        ' A duplicate is another row with the same order type, cost type, history (or no history)
        ' and model. The current id is excluded so that an edited record does not collide with
        ' itself. For a new record txtId is empty.
        Dim SQL As String = "SELECT id FROM cad_custo_contab "

        SQL &= "WHERE id_tipo_ordem = """ & txtId_tipo_ordem.Text & """ "

        ' A cost type must be selected. With no selection, SelectedItem is Nothing and reading
        ' pobjValor throws.
        SQL &= "  AND cod_tipo_custo = """ & CType(cbxTipo_custo.SelectedItem, clsMeuItemData).pobjValor & """ "

        ' A blank history matches rows holding either '' or NULL. Salvar writes NULL for a blank
        ' or all-zero id.
        If Len(Trim(txtId_hp.Text)) = 0 Then
            SQL &= "  AND (id_hp = '' OR id_hp IS NULL) "
        Else
            SQL &= "  AND id_hp = """ & EscaparTexto(txtId_hp.Text) & """ "
        End If

        SQL &= "  AND modelo_ordem = """ & gstrModeloOrdem & """ "
        SQL &= "  AND id <> """ & txtId.Text & """ "

        ' The return value is not checked; RecordCount is read either way.
        Consultar(SQL, rs, True, False)

        If rs.RecordCount > 0 Then
            MsgBox("Essa contabilização já foi cadastrado no sistema! " & vbCr & _
                   "Modelo Ordem: """ & gstrModeloOrdem & """ " & vbCr & _
                   "Código Ordem: """ & txtCod_ordem.Text & """ " & vbCr & _
                   "Histórico Padrão: """ & txtId_hp.Text & """ " & vbCr & _
                   "Tipo Custo: """ & cbxTipo_custo.Text & """ " & vbCr & _
                   "Não foi possível salvar a contabilização." & _
                   " Verifique! ", _
                   MsgBoxStyle.Exclamation, gstrTituloMensagem)

            mvarRetorno = False
        End If

        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        ' The duplicate query runs even when required fields are missing, but Salvar runs only
        ' when both checks leave the result true.
        If mvarRetorno Then
            Salvar()
        End If

        Return mvarRetorno
    End Function

    ''' <summary>
    ''' Writes the header with MySQL's INSERT ... SET form, or as UPDATE ... WHERE id when txtId is
    ''' filled. It then replaces every item row of that header with the current contents of the two
    ''' lists.
    ''' </summary>
    Private Sub Salvar()
        Dim lngCustoContabID As Integer

        If Len(Trim(txtId.Text)) = 0 Then
            pstrSQL = "INSERT INTO cad_custo_contab SET "
        Else
            pstrSQL = "UPDATE cad_custo_contab SET "
        End If

        pstrSQL &= "modelo_ordem     = """ & gstrModeloOrdem & """, "
        pstrSQL &= "id_tipo_ordem    = """ & txtId_tipo_ordem.Text & """, "
        pstrSQL &= "cod_tipo_ordem   = """ & EscaparTexto(txtCod_ordem.Text) & """, "
        pstrSQL &= "cod_conta        = """ & EscaparTexto(txtConta.Text) & """, "
        pstrSQL &= "cod_tipo_custo   = """ & CType(cbxTipo_custo.SelectedItem, clsMeuItemData).pobjValor & """, "
        ' An id made only of zeros or blanks is stored as NULL. For example, "000000" becomes ""
        ' after removing zeros, so NULL is written, while "000012" is written quoted.
        pstrSQL &= "id_hp            = " & IIf(Len(Trim(Replace(txtId_hp.Text, "0", ""))) = 0, "NULL", """" & EscaparTexto(txtId_hp.Text) & """") & ", "
        ' The change timestamp comes from the local clock in yyyy-MM-dd HH:mm:ss form, with the
        ' current user's id.
        pstrSQL &= "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL &= "id_usuario       = """ & usuario.id & """ "

        If Len(Trim(txtId.Text)) > 0 Then
            pstrSQL &= "WHERE id = " & txtId.Text
        End If

        Executar(pstrSQL, True, 0, "")

        ' For a new header, its id is read right after the header insert, before any item insert
        ' runs.
        If Len(Trim(txtId.Text)) = 0 Then
            lngCustoContabID = getLastInsertID("cad_custo_contab")
        Else
            ' Implicit String-to-Integer conversion of the shown id, which throws if the text is
            ' not numeric.
            lngCustoContabID = txtId.Text
        End If

        ' Deleting all items and reinserting them means the lists fully replace what was stored.
        ' An empty list leaves no rows of that type.
        pstrSQL = "DELETE FROM cad_custo_contab_item WHERE id_custo_contab = " & lngCustoContabID
        Executar(pstrSQL, True, 0, "")

        Dim i As Integer

        ' Debit accounts are stored with tipo 'D' and credit accounts with tipo 'C'. BuscaDados
        ' uses that letter to split them back into the lists.
        For i = 0 To lvDebito.Items.Count - 1
            pstrSQL = "INSERT INTO cad_custo_contab_item SET "
            pstrSQL &= "id_custo_contab = """ & lngCustoContabID & """, "
            pstrSQL &= "conta           = """ & lvDebito.Items(i).Text & """, "
            pstrSQL &= "tipo            = 'D' "

            Executar(pstrSQL, True, 0, "")
        Next i

        For i = 0 To lvCredito.Items.Count - 1
            pstrSQL = "INSERT INTO cad_custo_contab_item SET "
            pstrSQL &= "id_custo_contab = """ & lngCustoContabID & """, "
            pstrSQL &= "conta           = """ & lvCredito.Items(i).Text & """, "
            pstrSQL &= "tipo            = 'C' "

            Executar(pstrSQL, True, 0, "")
        Next i

        ' The form is cleared after saving, so the saved record is not left on screen.
        LimparCamposLocal()

    End Sub

    ''' <summary>
    ''' Escapes backslashes before quotes. Doing it in the other order would double the backslash
    ''' just added before each quote. For example, a"b\ becomes a"b\\ and then a\"b\\.
    ''' </summary>
    Private Function EscaparTexto(ByVal texto As String) As String
        Return Replace(Replace(texto, "\", "\\"), """", "\""")
    End Function

    Private Sub LimparCamposLocal()

        ' Clears the form's fields through the shared helper, then IniciarValores resets the
        ' combos, buttons and the three lists.
        LimparCamposDoForm(Me, txtCod_ordem)

        IniciarValores()

    End Sub

    ''' <summary>
    ''' Loads a rule by id: first the header fields, the cost-type selection, and the history and
    ''' order details; then the debit and credit accounts. If a record was loaded, the key fields
    ''' are locked at the end.
    ''' </summary>
    Public Sub BuscaDados(ByVal astrId As String)
        Dim rs As Recordset = New Recordset

        pstrSQL = "SELECT * FROM cad_custo_contab WHERE id = " & astrId

        If Consultar(pstrSQL, rs, True, False) Then

            With rs
                If .RecordCount > 0 Then

                    ' The record id is shown with the six-place mask. Salvar and Excluir later
                    ' convert it back to a number.
                    txtId.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString), "", .Fields("id").Value.ToString), "######", True)
                    txtId_tipo_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString), "", .Fields("id_tipo_ordem").Value.ToString)
                    txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), "", .Fields("cod_tipo_ordem").Value.ToString)
                    Dim lstrTipoCusto As String = .Fields("cod_tipo_custo").Value.ToString
                    ' Cleared first so that an unmatched code leaves the combo blank instead of
                    ' keeping the previous choice.
                    cbxTipo_custo.SelectedIndex = -1
                    If Not String.IsNullOrEmpty(lstrTipoCusto) Then
                        For lintIndice As Integer = 0 To cbxTipo_custo.Items.Count - 1
                            ' Codes are compared as integers, so a stored "01" matches an item
                            ' value of 1. CInt throws on non-numeric values.
                            If CInt(CType(cbxTipo_custo.Items(lintIndice), clsMeuItemData).pobjValor) = CInt(lstrTipoCusto) Then
                                cbxTipo_custo.SelectedIndex = lintIndice
                                Exit For
                            End If
                        Next
                    End If
                    txtId_hp.Text = IIf(String.IsNullOrEmpty(.Fields("id_hp").Value.ToString), 0, .Fields("id_hp").Value.ToString)

                    If CInt(txtId_hp.Text) > 0 Then
                        txtId_hp.Text = modPrincipal.Formatar(txtId_hp.Text, "######", True)
                    Else
                        txtId_hp.Text = ""
                    End If

                    ' Reloading the history and the order fills in their descriptions and account.
                    ' The order is looked up by id_tipo_ordem but only when a code was stored.
                    If Len(Trim(txtId_hp.Text)) > 0 Then
                        BuscaDadosHP(CInt(txtId_hp.Text))
                    End If
                    If Len(Trim(txtCod_ordem.Text)) > 0 Then
                        BuscaDadosOrdem(txtId_tipo_ordem.Text)
                    End If

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
        ' The items are loaded even if no header was found, reusing the same recordset object
        ' after it was closed.
        Dim l_conta As String
        Dim l_tipo As String
        lvDebito.Items.Clear()
        lvCredito.Items.Clear()
        lvFiltro.Items.Clear()

        pstrSQL = "SELECT * FROM cad_custo_contab_item WHERE id_custo_contab = " & astrId

        If Consultar(pstrSQL, rs, True, False) Then

            With rs
                If .RecordCount > 0 Then

                    While Not .EOF
                        l_conta = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString), "", .Fields("conta").Value.ToString)
                        l_tipo = IIf(String.IsNullOrEmpty(.Fields("tipo").Value.ToString), "", .Fields("tipo").Value.ToString)
                        ' Any type other than "D", including empty, goes to the credit list.
                        If l_tipo = "D" Then
                            lvDebito.Items.Add(l_conta)
                        Else
                            lvCredito.Items.Add(l_conta)
                        End If

                        .MoveNext()

                    End While

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

        ' For an existing record, the order search and cost type are locked, so those key fields
        ' cannot change on edit. IniciarValores unlocks them.
        If Len(Trim(txtId.Text)) > 0 Then
            btPesOrdem.Enabled = False
            cbxTipo_custo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Deletes only when an id is shown and the user answers Yes. It removes the header and then
    ''' its items, and clears the form.
    ''' </summary>
    Private Sub Excluir()
        If Len(Trim(txtId.Text)) <> 0 Then
            If MsgBox("Tem certeza de que deseja excluir a contabilização? `" & txtId.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.Yes Then
                pstrSQL = "DELETE FROM cad_custo_contab WHERE id = " & txtId.Text
                Executar(pstrSQL, True, 0, "")

                pstrSQL = "DELETE FROM cad_custo_contab_item WHERE id_custo_contab = " & txtId.Text
                Executar(pstrSQL, True, 0, "")

                LimparCamposLocal()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Esc closes, and Ctrl+N, S, E and L click New, Save, Delete and Search.
    ''' Comparisons bind tighter than And, so each test is Control pressed plus that key. Enter is
    ''' turned into TAB to move to the next field.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.N Then
            Me.btNovo.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.S Then
            Me.btSalvar.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.E Then
            Me.btExcluir.PerformClick()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            Me.btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Selects the whole text when either box gets focus. The call is late-bound through Object.
    ''' </summary>
    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtId_hp.GotFocus, txtCod_ordem.GotFocus

        Dim objText As Object = sender

        objText.SelectAll()
    End Sub

    ''' <summary>
    ''' Order search limited to the current model, ordered by order code and then account.
    ''' </summary>
    Private Sub btPesOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesOrdem.Click
        Dim objPesquisa As New frmPesquisaSimples

        objPesquisa.p1FormOrigem = Me
        objPesquisa.p2MetodoOrigem = "BuscaDadosOrdem"
        objPesquisa.p3Tabela = "cad_tipo_ordem"
        objPesquisa.p4CriterioOpcional = " modelo_ordem = """ & gstrModeloOrdem & """ "
        objPesquisa.p5OrdemListagem = "cod_tipo_ordem, cod_conta"
        objPesquisa.p6Colunas = p6TipoOrdem
        objPesquisa.p7ColunasLista = p7TipoOrdem
        objPesquisa.p8ColunasFiltro = p8TipoOrdem

        objPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Fills the cost-type combo with clsMeuItemData entries (numeric code, description) for the
    ''' current model, ordered by code. The old items are cleared only when the query succeeds.
    ''' </summary>
    Private Sub PreencherComboTipoCusto()
        Dim var As String = ""
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        var = "SELECT * "
        var &= "FROM cad_tipo_custo "
        var &= "WHERE modelo_ordem = '" & gstrModeloOrdem & "' "
        var &= "ORDER BY cod_tipo_custo "

        If modMySQL.Consultar(var, rs, True, False) Then
            Me.cbxTipo_custo.Items.Clear()

            If rs.RecordCount > 0 Then
                Dim codigo As Integer
                Dim descricao As String

                While Not rs.EOF
                    ' CInt requires every cod_tipo_custo to be numeric.
                    codigo = CInt(rs.Fields("cod_tipo_custo").Value.ToString)
                    descricao = rs.Fields("descricao").Value.ToString
                    Me.cbxTipo_custo.Items.Add(New clsMeuItemData(codigo, descricao))
                    rs.MoveNext()
                End While

            End If

            rs.Close()

        End If

        If Me.cbxTipo_custo.Items.Count > 0 Then Me.cbxTipo_custo.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The combo is filled before IniciarValores, so its selection of index 0 has items to pick
    ''' from.
    ''' </summary>
    Private Sub frmCadContabilizacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreencherComboTipoCusto()
        IniciarValores()
    End Sub

    ''' <summary>
    ''' Lists chart-of-accounts entries whose account contains the filter text. When
    ''' integracao.bd.contabil is set and empresa.pre_operacional is "0", it reads conta_impressao
    ''' from ctb.plano_contas, aliased as conta. Otherwise it reads conta from ctb_plano_contas. An
    ''' empty filter lists every account.
    ''' </summary>
    Private Sub btFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFiltrar.Click
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim l_conta As String
        Dim l_criterio As String
        Dim integracaoCont As String = getConfig("integracao.bd.contabil", "")
        Dim pre_operacional As String = getConfig("empresa.pre_operacional", "")

        lvFiltro.Items.Clear()

        If Len(Trim(txtFiltro.Text)) > 0 Then
            ' The column chosen here must match the SELECT below. The filter text is escaped the
            ' same way as EscaparTexto. For example, typing 1.1 gives LIKE "%1.1%".
            l_criterio = "WHERE " & IIf(integracaoCont.Length > 0 And pre_operacional = "0", "conta_impressao", "conta") & " LIKE ""%" & Replace(Replace(txtFiltro.Text, "\", "\\"), """", "\""") & "%"" "
        Else
            l_criterio = ""
        End If

        If integracaoCont.Length > 0 And pre_operacional = "0" Then
            pstrSQL = "SELECT conta_impressao AS conta FROM ctb.plano_contas " & l_criterio
        Else
            pstrSQL = "SELECT conta FROM ctb_plano_contas " & l_criterio
        End If

        If modMySQL.Consultar(pstrSQL, rs, True, False) Then

            With rs
                If .RecordCount > 0 Then

                    While Not .EOF
                        l_conta = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString), "", .Fields("conta").Value.ToString)

                        lvFiltro.Items.Add(l_conta)

                        .MoveNext()
                    End While

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With

        End If
    End Sub

    ''' <summary>
    ''' Only checking an account adds it; unchecking removes nothing. The first letter of cbxTipo
    ''' picks the list: "D" goes to debit and anything else goes to credit.
    ''' </summary>
    Private Sub lvFiltro_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvFiltro.ItemCheck
        If e.NewValue = CheckState.Checked Then AdicionarConta(lvFiltro.Items.Item(e.Index).Text, Strings.Left(Me.cbxTipo.Text, 1))
    End Sub

    ''' <summary>
    ''' Adds the account unless an item with exactly the same text is already in the chosen list.
    ''' </summary>
    Private Sub AdicionarConta(ByVal conta As String, ByVal tipo As String)
        Dim Flag As Boolean = False

        If tipo = "D" Then
            For J As Integer = 0 To lvDebito.Items.Count - 1
                If lvDebito.Items.Item(J).Text = conta Then
                    Flag = True
                End If
            Next

            If Not Flag Then
                lvDebito.Items.Add(conta)
            End If
        Else
            For J As Integer = 0 To lvCredito.Items.Count - 1
                If lvCredito.Items.Item(J).Text = conta Then
                    Flag = True
                End If
            Next
            If Not Flag Then
                lvCredito.Items.Add(conta)
            End If
        End If
    End Sub

    Private Sub btExcluirDebito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluirDebito.Click
        ' Removes the first selected item. The button is enabled only while lvDebito has a
        ' selection.
        lvDebito.Items.Remove(lvDebito.SelectedItems(0))
    End Sub

    Private Sub btExcluirCredito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluirCredito.Click
        ' Removes the first selected item. The button is enabled only while lvCredito has a
        ' selection.
        lvCredito.Items.Remove(lvCredito.SelectedItems(0))
    End Sub

    Private Sub lvDebito_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDebito.SelectedIndexChanged
        ' Keeps the debit removal button in step with the selection, so btExcluirDebito_Click
        ' always has an item to remove.
        If lvDebito.SelectedItems.Count > 0 Then
            btExcluirDebito.Enabled = True
        Else
            btExcluirDebito.Enabled = False
        End If
    End Sub

    Private Sub lvCredito_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvCredito.SelectedIndexChanged
        If lvCredito.SelectedItems.Count > 0 Then
            btExcluirCredito.Enabled = True
        Else
            btExcluirCredito.Enabled = False
        End If
    End Sub

    Private Sub txtFiltro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFiltro.LostFocus
        ' Reformats the filter with the full account mask when the user leaves the box, before a
        ' search.
        txtFiltro.Text = modPrincipal.Formatar(txtFiltro.Text, mascara_conta_completa, False)
    End Sub
End Class
