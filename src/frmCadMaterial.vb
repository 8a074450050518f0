''' <summary>
''' A form for creating, loading, editing and deleting rows of the material table, along with their
''' tipo_uc, tipo_bem, attribute (a2 to a6) and uar codes and descriptions. A record comes in by
''' id_auxiliar through BuscaDados, which fills the boxes in a fixed order because each lookup
''' clears the fields that depend on it. Each search button opens the shared frmCadPesquisa and
''' records in pstrAtributoOrigem which field asked. When this form is re-enabled,
''' ExecutarEnabledChanged sends the selected row back to the matching BuscaDados* lookup. The
''' cbxTipo index decides, through ControlaComboBox, which fields are enabled, and those enabled
''' states decide both validation and what Salvar writes. Every query method shares the pstrSQL
''' buffer, and the opener's quem_chama and tipo_almox adjust loading and closing.
''' </summary>
Public Class frmCadMaterial

    ''' <summary>
    ''' Shared SQL buffer: every query method overwrites it before use, so its content only means
    ''' something inside the method that last set it.
    ''' </summary>
    Dim pstrSQL As String = ""
    ''' <summary>
    ''' Set by the tipo_uc and attribute search buttons to "uc", "uc2", "uc3" or "A2" to "A6" before
    ''' frmCadPesquisa is shown, and read back in ExecutarEnabledChanged so the returned code lands
    ''' in the box that asked. The tipo_bem and UAR buttons leave it unchanged because their
    ''' branches never read it.
    ''' </summary>
    Dim pstrAtributoOrigem As String = ""
    ''' <summary>
    ''' pstrTabelaA2 to pstrTabelaA6 hold the table names stored in columns a2 to a6 of the current
    ''' tipo_bem row. BuscaDadosBem fills them, and they filter the btnPesA* searches.
    ''' </summary>
    Dim pstrTabelaA2 As String = ""
    Dim pstrTabelaA3 As String = ""
    Dim pstrTabelaA4 As String = ""
    Dim pstrTabelaA5 As String = ""
    Dim pstrTabelaA6 As String = ""
    ''' <summary>
    ''' Set by the opening form before it is shown. "frmImportarMatAlmox" presets cbxTipo on load
    ''' and closes the form after a save; "frmEncerramentoMensal" refreshes that form's list and
    ''' closes after a save.
    ''' </summary>
    Public quem_chama As String = ""
    ''' <summary>
    ''' Only read when quem_chama is "frmImportarMatAlmox": "COM" selects cbxTipo index 1, and any
    ''' other value selects index 0.
    ''' </summary>
    Public tipo_almox As String = ""

    ''' <summary>
    ''' Any switch of this form back to enabled while frmCadPesquisa's result list has a selection
    ''' is taken as a returned search result. The result is dispatched by the table name that search
    ''' was set up with.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged

        ' Disabling also raises this event, so only the change to enabled is handled.
        If Me.Enabled = True Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                ' The Case values are the same table strings the search buttons pass to
                ' SetarDadosPesquisa.
                Select Case frmCadPesquisa.BuscarPrimeiraTabela

                    Case Is = "vida.cad_tipo_uc"
                        ' Column 0 is the tipo_uc code; pstrAtributoOrigem decides whether it
                        ' fills the uc, uc2 or uc3 pair.
                        Call BuscaDadosUC(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text, pstrAtributoOrigem)

                    Case Is = "vida.cad_tipo_bem"
                        ' Column 0 goes in as the UC code and column 1 as the bem code, matching
                        ' BuscaDadosBem's parameter order.
                        Call BuscaDadosBem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text)

                    Case Is = "vida.cad_tabela"
                        ' For attribute searches the code is in column 1, not column 0.
                        Call BuscaDadosAtributos(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text, pstrAtributoOrigem)

                    Case Is = "vida.cad_uar"
                        ' BuscaDadosUAR also filters on the current txtCod_tipo_uc, so the UC code
                        ' must already be filled in.
                        Call BuscaDadosUAR(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)

                    Case Else
                        MsgBox("Pesquisa não econtrada", MsgBoxStyle.Exclamation, gstrTituloMensagem)

                End Select

            End If

        End If

    End Sub

    ''' <summary>
    ''' Replaces each typed character with its upper-case form; the one-character String from
    ''' ToUpper is converted back to a Char.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    Private Sub btNovo_Click(sender As System.Object, e As System.EventArgs) Handles btNovo.Click
        Call LimparCamposLocal()
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        Call ValidarForm()
    End Sub

    Private Sub btExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btExcluir.Click
        Call Excluir()
    End Sub

    ''' <summary>
    ''' Clears the form first so the chosen record loads into empty fields. frmPesquisaSimples gets
    ''' this form and the method name BuscaDados, which expects an id_auxiliar, as the target for
    ''' the chosen row.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
        Call LimparCamposLocal()
        Dim frmP As New frmPesquisaSimples
        frmP.p1FormOrigem = Me
        frmP.p2MetodoOrigem = "BuscaDados"
        frmP.p3Tabela = "material"
        frmP.p5OrdemListagem = "id"
        frmP.p6Colunas = p6Material
        frmP.p7ColunasLista = p7Material
        frmP.p8ColunasFiltro = p8Material
        frmP.p10ColunasRetorno = "0"
        frmP.Show(Me)
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Registers a required-field check for each mandatory box, then lets
    ''' MostrarCamposNaoPreenchidos report them. The save is attempted only when that returns True.
    ''' The return value is the validation result, not Salvar's, and btSalvar_Click ignores it.
    ''' </summary>
    Private Function ValidarForm()

        Call ValidarCampoObrigatorio(txtId_material, "Identificador deve ser informado", "")
        Call ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")
        Call ValidarCampoObrigatorio(txtUnidade, "Unidade deve ser informada", "")
        Call ValidarCampoObrigatorio(txtCod_tipo_uc, "Tipo de UC deve ser informado", "")
        ' txtCod_tipo_bem and txtId_uar are enabled only for cbxTipo index 0 (see
        ' ControlaComboBox), so they are mandatory just for that type.
        If txtCod_tipo_bem.Enabled = True Then
            Call ValidarCampoObrigatorio(txtCod_tipo_bem, "Tipo de Bem deve ser informado", "")
        End If
        If txtId_uar.Enabled = True Then
            Call ValidarCampoObrigatorio(txtId_uar, "UAR deve ser informada", "")
        End If

        'Se não existirem campos obrigatórios em branco então tentar salvar
        'Caso contrário apenas mostra os campos obrigatórios que precisam de preenchimento
        Dim blnRetorno = MostrarCamposNaoPreenchidos()

        If blnRetorno Then
            ' The form closes only when Salvar saved; a duplicate keeps it open with the entry.
            If Salvar() AndAlso quem_chama = "frmImportarMatAlmox" Then
                Me.Close()
            End If
        End If

        Return blnRetorno

    End Function

    ''' <summary>
    ''' Saves the form as a new row when txtIdAuxiliar is empty, otherwise updates the row with that
    ''' id_auxiliar. Returns False, saving nothing, when the material is already registered.
    ''' </summary>
    Private Function Salvar() As Boolean

        'Faz a verificação para impedir a substituição de um material já cadastrado
        Dim rstTemp As New ADODB.Recordset

        ' Duplicate check: another row with the same id and the same uc flag but a different
        ' id_auxiliar. For example, editing id_auxiliar 7 with id 1234 only matches other rows
        ' with id 1234, never row 7 itself.
        pstrSQL = "SELECT id, descricao FROM material "
        pstrSQL &= "WHERE id = " & """" & TextoSQL(txtId_material.Text) & """" & " "

        'Alterado para o código não inibir o cadastro de materiais que seriam 
        'retirados do almoxarifado e que estariam cadastrados como componente menor
        pstrSQL &= "  AND uc = " & IIf(cbxTipo.SelectedIndex = 0, 1, 0) & " "
        ' Excluding the record's own id_auxiliar lets an update pass the check without finding
        ' itself.
        pstrSQL &= "  AND id_auxiliar <> " & """" & TextoSQL(txtIdAuxiliar.Text) & """" & " "

        ' When Consultar returns False, the check is skipped and the save goes ahead.
        If Consultar(pstrSQL, rstTemp, True, False) Then
            If rstTemp.RecordCount > 0 Then
                MsgBox("Material já cadastrado. Verifique os dados.", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                If rstTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rstTemp.Close()
                Return False
            End If
        End If
        ' Closes the recordset on the path where no duplicate was found; the duplicate path closed
        ' it before returning.
        If rstTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rstTemp.Close()

        ' An empty txtIdAuxiliar means no record was loaded, so the same SET list is used as an
        ' INSERT; otherwise it becomes an UPDATE with a WHERE added further down.
        If txtIdAuxiliar.Text.Length = 0 Then
            pstrSQL = "INSERT INTO material SET "
        Else
            pstrSQL = "UPDATE material SET "
        End If
        pstrSQL &= "id           = " & """" & TextoSQL(txtId_material.Text) & """" & ", "
        pstrSQL &= "descricao    = " & "'" & TextoSQL(txtDescricao.Text) & "', "
        pstrSQL &= "descricao_det = " & "'" & TextoSQL(txtDescricao_det.Text) & "', "
        ' uc is written as 1 for cbxTipo index 0 and 0 otherwise, the same mapping used by the
        ' duplicate check and txtId_material_KeyDown. BuscaDados reverses it when loading.
        pstrSQL &= "uc           = " & """" & IIf(cbxTipo.SelectedIndex = 0, 1, 0) & """" & ", "
        ' While enabled, the combo's selected clsMeuItemData supplies pobjValor ("I" or "M", as
        ' added in Load). While disabled (cbxTipo other than 0), an empty string is written.
        pstrSQL &= "forma_cadast = " & """" & IIf(cbxForma_cadast.Enabled = True, CType(cbxForma_cadast.SelectedItem, clsMeuItemData).pobjValor, "") & """" & ", "
        ' Code columns are written as NULL when their box is blank, while every *_descricao column
        ' is always written as a quoted string, possibly empty.
        pstrSQL &= "tipo_uc      = " & IIf(Len(Trim(txtCod_tipo_uc.Text)) = 0, "NULL", """" & TextoSQL(txtCod_tipo_uc.Text) & """") & ", "
        pstrSQL &= "tipo_uc_descricao = " & """" & TextoSQL(Trim(txtDescri_uc.Text)) & """" & ", "
        pstrSQL &= "tipo_bem     = " & IIf(Len(Trim(txtCod_tipo_bem.Text)) = 0, "NULL", """" & TextoSQL(txtCod_tipo_bem.Text) & """") & ", "
        pstrSQL &= "tipo_bem_descricao = " & """" & TextoSQL(Trim(txtDescri_bem.Text)) & """" & ", "
        pstrSQL &= "unidade      = " & """" & TextoSQL(txtUnidade.Text) & """" & ", "
        pstrSQL &= "a2           = " & IIf(Len(Trim(txtA2.Text)) = 0, "NULL", """" & TextoSQL(txtA2.Text) & """") & ", "
        pstrSQL &= "a2_descricao = " & """" & TextoSQL(Trim(txtDescri_a2.Text)) & """" & ", "
        pstrSQL &= "a3           = " & IIf(Len(Trim(txtA3.Text)) = 0, "NULL", """" & TextoSQL(txtA3.Text) & """") & ", "
        pstrSQL &= "a3_descricao = " & """" & TextoSQL(Trim(txtDescri_a3.Text)) & """" & ", "
        pstrSQL &= "a4           = " & IIf(Len(Trim(txtA4.Text)) = 0, "NULL", """" & TextoSQL(txtA4.Text) & """") & ", "
        pstrSQL &= "a4_descricao = " & """" & TextoSQL(Trim(txtDescri_a4.Text)) & """" & ", "
        pstrSQL &= "a5           = " & IIf(Len(Trim(txtA5.Text)) = 0, "NULL", """" & TextoSQL(txtA5.Text) & """") & ", "
        pstrSQL &= "a5_descricao = " & """" & TextoSQL(Trim(txtDescri_a5.Text)) & """" & ", "
        pstrSQL &= "a6           = " & IIf(Len(Trim(txtA6.Text)) = 0, "NULL", """" & TextoSQL(txtA6.Text) & """") & ", "
        pstrSQL &= "a6_descricao = " & """" & TextoSQL(Trim(txtDescri_a6.Text)) & """" & ", "
        pstrSQL &= "uar          = " & IIf(Len(Trim(txtId_uar.Text)) = 0, "NULL", """" & TextoSQL(txtId_uar.Text) & """") & ", "
        pstrSQL &= "uar_descricao = " & """" & TextoSQL(Trim(txtDescri_uar.Text)) & """" & ", "
        pstrSQL &= "tipo_uc2     = " & IIf(Len(Trim(txtCod_tipo_uc2.Text)) = 0, "NULL", """" & TextoSQL(txtCod_tipo_uc2.Text) & """") & ", "
        pstrSQL &= "tipo_uc2_descricao = " & """" & TextoSQL(Trim(txtDescri_uc2.Text)) & """" & ", "
        pstrSQL &= "tipo_uc3     = " & IIf(Len(Trim(txtCod_tipo_uc3.Text)) = 0, "NULL", """" & TextoSQL(txtCod_tipo_uc3.Text) & """") & ", "
        pstrSQL &= "tipo_uc3_descricao = " & """" & TextoSQL(Trim(txtDescri_uc3.Text)) & """" & ", "
        ' Local time from Now in the yyyy-MM-dd HH:mm:ss layout, stamped together with usuario.id
        ' on every insert and update.
        pstrSQL &= "data_hora_usuario = " & """" & Format(Now, "yyyy-MM-dd HH:mm:ss") & """" & ", "
        pstrSQL &= "id_usuario = " & """" & usuario.id & """" & " "
        ' The WHERE clause is added only for updates; without it the UPDATE would apply to every
        ' row of material.
        If txtIdAuxiliar.Text.Length > 0 Then
            pstrSQL &= "WHERE id_auxiliar = " & """" & TextoSQL(txtIdAuxiliar.Text) & """" & " "
        End If
        'Grava materiais
        Call Executar(pstrSQL, True, 0, "")

        'Se estiver sendo chamado o form para pesquisa de Materiais NÂO CLASSIFICADOS 
        'para um acerto no almoxarifado
        Call LimparCamposLocal()

        ' Clearing happened first, so the next entry starts blank. The frmImportarMatAlmox close
        ' is handled in ValidarForm instead.
        If quem_chama = "frmEncerramentoMensal" Then
            Call frmEncerramentoMensalODI.ListarMateriaisNaoClassificados()
            Me.Close()
        End If
        ' Any path that gets past the duplicate check returns True.
        Return True

    End Function

    ''' <summary>
    ''' The generic clear is followed by IniciarValores, which restores the combo selections and the
    ''' enabled states this form depends on.
    ''' </summary>
    Private Sub LimparCamposLocal()

        'Limpa os campos
        Call LimparCamposDoForm(Me, txtId_material)
        Call IniciarValores()

    End Sub

    ''' <summary>
    ''' Restores the defaults for a blank record. The attribute boxes stay disabled until
    ''' BuscaDadosBem enables those whose table exists.
    ''' </summary>
    Private Sub IniciarValores()

        ' If the index actually changes, SelectedIndexChanged runs ControlaComboBox.
        cbxTipo.SelectedIndex = 0
        ' Needs the combo items to exist; that is why frmCadMaterial_Load adds them before calling
        ' IniciarValores.
        cbxForma_cadast.SelectedIndex = 0

        ' BuscaDados disables this box for a loaded record; it is re-enabled here so a new id can
        ' be typed.
        txtId_material.Enabled = True

        txtA2.Enabled = False : txtA2.Text = "" : txtDescri_a2.Text = "" : btPesA2.Enabled = False
        txtA3.Enabled = False : txtA3.Text = "" : txtDescri_a3.Text = "" : btPesA3.Enabled = False
        txtA4.Enabled = False : txtA4.Text = "" : txtDescri_a4.Text = "" : btPesA4.Enabled = False
        txtA5.Enabled = False : txtA5.Text = "" : txtDescri_a5.Text = "" : btPesA5.Enabled = False
        txtA6.Enabled = False : txtA6.Text = "" : txtDescri_a6.Text = "" : btPesA6.Enabled = False

    End Sub

    ''' <summary>
    ''' Loads one material by id_auxiliar. The fill order matters because lookups clear dependents:
    ''' BuscaDadosUC clears tipo_bem and the attributes, and BuscaDadosBem clears the attributes. So
    ''' tipo_bem is filled after all three UC codes, and a2 to a6 after tipo_bem. If Consultar
    ''' fails, the form is left as it was.
    ''' </summary>
    Public Sub BuscaDados(aintIdAuxiliar As Integer)
        Dim rstTemp As New ADODB.Recordset
        ' id_auxiliar is an Integer, so it is concatenated without quotes.
        pstrSQL = "SELECT * FROM material WHERE id_auxiliar = " & aintIdAuxiliar & " "
        If Consultar(pstrSQL, rstTemp, True, False) Then
            With rstTemp
                If .RecordCount > 0 Then
                    ' A NULL column reads through ToString as an empty string, so each box gets ""
                    ' for NULL.
                    txtIdAuxiliar.Text = IIf(String.IsNullOrEmpty(.Fields("id_auxiliar").Value.ToString), "", .Fields("id_auxiliar").Value.ToString)
                    txtId_material.Text = IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString), "", .Fields("id").Value.ToString)
                    txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    txtDescricao_det.Text = IIf(String.IsNullOrEmpty(.Fields("descricao_det").Value.ToString), "", .Fields("descricao_det").Value.ToString)
                    txtUnidade.Text = IIf(String.IsNullOrEmpty(.Fields("unidade").Value.ToString), "", .Fields("unidade").Value.ToString)
                    ' uc = 1 maps to index 0, and any other value (NULL reads as "0") maps to
                    ' index 1. ControlaComboBox runs here, and for index 1 it clears bem, UAR and
                    ' attributes, which is why this comes before those fields are filled.
                    cbxTipo.SelectedIndex = IIf(IIf(String.IsNullOrEmpty(.Fields("uc").Value.ToString), "0", .Fields("uc").Value.ToString) = 1, 0, 1)
                    ' Matches the stored forma_cadast by its first character with FindString; no
                    ' match gives -1, leaving no selection.
                    cbxForma_cadast.SelectedIndex = cbxForma_cadast.FindString(Esquerda(IIf(String.IsNullOrEmpty(.Fields("forma_cadast").Value.ToString), "", .Fields("forma_cadast").Value.ToString), 1))
                    txtCod_tipo_uc.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_uc").Value.ToString), "", .Fields("tipo_uc").Value.ToString)
                    If Len(Trim(txtCod_tipo_uc.Text)) > 0 Then
                        BuscaDadosUC(txtCod_tipo_uc.Text, "uc")
                    End If
                    txtCod_tipo_uc2.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_uc2").Value.ToString), "", .Fields("tipo_uc2").Value.ToString)
                    If Len(Trim(txtCod_tipo_uc2.Text)) > 0 Then
                        BuscaDadosUC(txtCod_tipo_uc2.Text, "uc2")
                    End If
                    txtCod_tipo_uc3.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_uc3").Value.ToString), "", .Fields("tipo_uc3").Value.ToString)
                    If Len(Trim(txtCod_tipo_uc3.Text)) > 0 Then
                        BuscaDadosUC(txtCod_tipo_uc3.Text, "uc3")
                    End If
                    txtCod_tipo_bem.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_bem").Value.ToString), "", .Fields("tipo_bem").Value.ToString)
                    If Len(Trim(txtCod_tipo_bem.Text)) > 0 Then
                        ' Keyed on tipo_uc (not uc2 or uc3). Besides the description, this sets
                        ' pstrTabelaA2 to pstrTabelaA6 and enables the attribute boxes that the
                        ' following a2 to a6 steps fill.
                        BuscaDadosBem(txtCod_tipo_uc.Text, txtCod_tipo_bem.Text)
                    End If
                    txtA2.Text = IIf(String.IsNullOrEmpty(.Fields("a2").Value.ToString), "", .Fields("a2").Value.ToString)
                    If Len(Trim(txtA2.Text)) > 0 Then
                        ' BuscaDadosAtributos finds its table through LocalizarTabela, which reads
                        ' txtCod_tipo_bem and txtCod_tipo_uc, so both must already hold this
                        ' record's values.
                        BuscaDadosAtributos(txtA2.Text, "A2")
                    End If
                    txtA3.Text = IIf(String.IsNullOrEmpty(.Fields("a3").Value.ToString), "", .Fields("a3").Value.ToString)
                    If Len(Trim(txtA3.Text)) > 0 Then
                        BuscaDadosAtributos(txtA3.Text, "A3")
                    End If
                    txtA4.Text = IIf(String.IsNullOrEmpty(.Fields("a4").Value.ToString), "", .Fields("a4").Value.ToString)
                    If Len(Trim(txtA4.Text)) > 0 Then
                        BuscaDadosAtributos(txtA4.Text, "A4")
                    End If
                    txtA5.Text = IIf(String.IsNullOrEmpty(.Fields("a5").Value.ToString), "", .Fields("a5").Value.ToString)
                    If Len(Trim(txtA5.Text)) > 0 Then
                        BuscaDadosAtributos(txtA5.Text, "A5")
                    End If
                    txtA6.Text = IIf(String.IsNullOrEmpty(.Fields("a6").Value.ToString), "", .Fields("a6").Value.ToString)
                    If Len(Trim(txtA6.Text)) > 0 Then
                        BuscaDadosAtributos(txtA6.Text, "A6")
                    End If
                    txtId_uar.Text = IIf(String.IsNullOrEmpty(.Fields("uar").Value.ToString), "", .Fields("uar").Value.ToString)
                    If Len(Trim(txtId_uar.Text)) > 0 Then
                        ' BuscaDadosUAR filters on txtCod_tipo_uc, filled earlier in this method.
                        BuscaDadosUAR(txtId_uar.Text)
                    End If
                    ' Locks the id of a loaded record; ControlaComboBox then re-applies the enable
                    ' rules for the type after the lookups changed them.
                    txtId_material.Enabled = False
                    Call ControlaComboBox()
                Else
                    ' No row for that id_auxiliar: the fields keep their contents and the id stays
                    ' editable.
                    txtId_material.Enabled = True
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    Private Sub Excluir()

        ' Nothing is deleted while the id box is blank.
        If Len(Trim(txtId_material.Text)) = 0 Then
            Exit Sub
        End If

        If MsgBox("Tem certeza de que deseja excluir o Material `" & txtDescricao.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = vbYes Then
            ' The delete is keyed on the hidden id_auxiliar of the loaded record, not on the
            ' visible id.
            pstrSQL = "DELETE FROM material WHERE id_auxiliar = " & txtIdAuxiliar.Text
            Call Executar(pstrSQL, True, 0, "")
            Call LimparCamposLocal()
        End If

    End Sub

    ''' <summary>
    ''' Form-wide shortcuts: Esc closes, and Ctrl+N/S/E/L go through PerformClick so they run
    ''' exactly the same handlers as the buttons.
    ''' </summary>
    Private Sub ExecutarKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf (e.Control And e.KeyCode = Keys.N) Then
            btNovo.PerformClick()
        ElseIf (e.Control And e.KeyCode = Keys.S) Then
            btSalvar.PerformClick()
        ElseIf (e.Control And e.KeyCode = Keys.E) Then
            btExcluir.PerformClick()
        ElseIf (e.Control And e.KeyCode = Keys.L) Then
            btPesquisar.PerformClick()
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter moves focus onward, which raises LostFocus on the box being left and so
            ' triggers its lookup.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Only txtDescricao is wired here; sender is used late-bound to select its whole text on
    ''' focus.
    ''' </summary>
    Private Sub ExecutarGotFocus(sender As Object, e As System.EventArgs) Handles txtDescricao.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub frmCadMaterial_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    ''' <summary>
    ''' Items are added before IniciarValores because it sets cbxForma_cadast.SelectedIndex = 0.
    ''' </summary>
    Private Sub frmCadMaterial_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        cbxForma_cadast.Items.Add(New clsMeuItemData("I", "INDIVIDUAL"))
        cbxForma_cadast.Items.Add(New clsMeuItemData("M", "MASSA"))

        Call IniciarValores()

        'Se estiver sendo chamado o form para pesquisa de Materiais NÂO CLASSIFICADOS 
        'para um acerto no almoxarifado
        If quem_chama = "frmImportarMatAlmox" Then
            ' Presets the type from the caller's tipo_almox: "COM" selects index 1, anything else
            ' index 0.
            If tipo_almox = "COM" Then
                cbxTipo.SelectedIndex = 1
            Else
                cbxTipo.SelectedIndex = 0
            End If

        End If

        ' Called explicitly because SelectedIndexChanged does not fire when the index is already
        ' the one being set, and the enable rules must be applied at load anyway.
        Call ControlaComboBox()

    End Sub

    Private Sub cbxTipo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxTipo.SelectedIndexChanged

        Call ControlaComboBox()
    End Sub

    ''' <summary>
    ''' Index 0 enables forma_cadast, UAR and tipo_bem, and disables uc2 and uc3. Any other index
    ''' clears and disables forma_cadast, the attributes, tipo_bem and UAR, and enables all three UC
    ''' codes. Attribute boxes are not enabled here; for index 0 that is left to BuscaDadosBem.
    ''' </summary>
    Private Sub ControlaComboBox()

        'Para os materiais que são unidades de cadastro
        If cbxTipo.SelectedIndex = 0 Then

            'Hábilitar a forma de cadastramento
            cbxForma_cadast.Enabled = True
            'Hábilitar UAR
            txtId_uar.Enabled = True
            btPesUAR.Enabled = True
            'Hábilitar Tipo de Bem
            txtCod_tipo_bem.Enabled = True
            btPesTipoBem.Enabled = True

            ' Only disabled, not cleared: their text stays, and Salvar writes tipo_uc2 and
            ' tipo_uc3 whatever their enabled state.
            txtCod_tipo_uc2.Enabled = False
            btPesTipoUC2.Enabled = False

            txtCod_tipo_uc3.Enabled = False
            btPesTipoUC3.Enabled = False
        Else
            ' Resetting to index 0 keeps the display consistent; Salvar writes an empty
            ' forma_cadast while the combo is disabled.
            cbxForma_cadast.SelectedIndex = 0
            'Desabilita forma de cadastramento
            cbxForma_cadast.Enabled = False
            'Desabilitar Atributos
            txtA2.Enabled = False : txtA2.Text = "" : txtDescri_a2.Text = "" : btPesA2.Enabled = False
            txtA3.Enabled = False : txtA3.Text = "" : txtDescri_a3.Text = "" : btPesA3.Enabled = False
            txtA4.Enabled = False : txtA4.Text = "" : txtDescri_a4.Text = "" : btPesA4.Enabled = False
            txtA5.Enabled = False : txtA5.Text = "" : txtDescri_a5.Text = "" : btPesA5.Enabled = False
            txtA6.Enabled = False : txtA6.Text = "" : txtDescri_a6.Text = "" : btPesA6.Enabled = False
            'Desabilitar Tipo de Bem
            txtCod_tipo_bem.Enabled = False : txtCod_tipo_bem.Text = "" : txtDescri_bem.Text = "" : btPesTipoBem.Enabled = False

            'Desabilita UAR
            txtId_uar.Enabled = False
            txtId_uar.Text = ""
            txtDescri_uar.Text = ""
            btPesUAR.Enabled = False

            txtCod_tipo_uc.Enabled = True
            btPesTipoUC.Enabled = True

            txtCod_tipo_uc2.Enabled = True
            btPesTipoUC2.Enabled = True

            txtCod_tipo_uc3.Enabled = True
            btPesTipoUC3.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' No filter: every row of vida.cad_tipo_uc is offered. pstrAtributoOrigem is set before Show
    ''' so it is in place when the search returns.
    ''' </summary>
    Private Sub btnPesTipoUC_Click(sender As Object, e As System.EventArgs) Handles btPesTipoUC.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc",
                                          "",
                                          "",
                                          "")
        pstrAtributoOrigem = "uc"
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Same search as tipo_uc, but the result is routed to the uc2 boxes.
    ''' </summary>
    Private Sub btnPesTipoUC2_Click(sender As Object, e As System.EventArgs) Handles btPesTipoUC2.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc",
                                          "",
                                          "",
                                          "")
        pstrAtributoOrigem = "uc2"
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Same search as tipo_uc, but the result is routed to the uc3 boxes.
    ''' </summary>
    Private Sub btnPesTipoUC3_Click(sender As Object, e As System.EventArgs) Handles btPesTipoUC3.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc",
                                          "",
                                          "",
                                          "")
        pstrAtributoOrigem = "uc3"
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Looks up one tipo_uc code and fills the uc, uc2 or uc3 pair named by astrTabela. A match
    ''' also clears and disables a2 to a6, because their tables come from the tipo_bem that is being
    ''' cleared. With no match, only the description of that pair is emptied.
    ''' </summary>
    Public Sub BuscaDadosUC(aintId As Integer, astrTabela As String)
        Dim rstTemp As New ADODB.Recordset
        pstrSQL = "SELECT * FROM vida.cad_tipo_uc WHERE cod_tipo_uc = " & """" & aintId & """" & " "
        If Consultar(pstrSQL, rstTemp, True, False) Then
            With rstTemp
                If .RecordCount > 0 Then
                    Select Case astrTabela
                        Case Is = "uc"
                            ' A NULL code is shown as "0".
                            txtCod_tipo_uc.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_uc").Value.ToString), "0", .Fields("cod_tipo_uc").Value.ToString)
                            txtDescri_uc.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        Case Is = "uc2"
                            txtCod_tipo_uc2.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_uc").Value.ToString), "0", .Fields("cod_tipo_uc").Value.ToString)
                            txtDescri_uc2.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        Case Is = "uc3"
                            txtCod_tipo_uc3.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_uc").Value.ToString), "0", .Fields("cod_tipo_uc").Value.ToString)
                            txtDescri_uc3.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    End Select

                    'Limpa os campos do tipo de bem
                    txtCod_tipo_bem.Text = ""
                    txtDescri_bem.Text = ""

                    'Limpa os dados de atributos
                    txtA2.Text = "" : txtDescri_a2.Text = "" : btPesA2.Enabled = False : txtA2.Enabled = False
                    txtA3.Text = "" : txtDescri_a3.Text = "" : btPesA3.Enabled = False : txtA3.Enabled = False
                    txtA4.Text = "" : txtDescri_a4.Text = "" : btPesA4.Enabled = False : txtA4.Enabled = False
                    txtA5.Text = "" : txtDescri_a5.Text = "" : btPesA5.Enabled = False : txtA5.Enabled = False
                    txtA6.Text = "" : txtDescri_a6.Text = "" : btPesA6.Enabled = False : txtA6.Enabled = False
                Else
                    'Limpa os campos do tipo de UC
                    Select Case astrTabela
                        Case Is = "uc"
                            txtDescri_uc.Text = ""
                        Case Is = "uc2"
                            txtDescri_uc2.Text = ""
                        Case Is = "uc3"
                            txtDescri_uc3.Text = ""
                    End Select
                End If

                'Limpa os dados do tipo de bem
                txtCod_tipo_bem.Text = ""
                txtDescri_bem.Text = ""

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only a numeric code is looked up. Otherwise the description and tipo_bem are cleared, but
    ''' the attribute boxes are left as they are.
    ''' </summary>
    Private Sub txtId_tipo_uc_LostFocus(sender As Object, e As System.EventArgs) Handles txtCod_tipo_uc.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtCod_tipo_uc.Text)) > 0 AndAlso Integer.TryParse(txtCod_tipo_uc.Text, intCodigo) Then
            BuscaDadosUC(intCodigo, "uc")
        Else
            txtDescri_uc.Text = ""
            txtCod_tipo_bem.Text = ""
            txtDescri_bem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txtCod_tipo_uc, applied to the uc2 pair.
    ''' </summary>
    Private Sub txtId_tipo_uc2_LostFocus(sender As Object, e As System.EventArgs) Handles txtCod_tipo_uc2.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtCod_tipo_uc2.Text)) > 0 AndAlso Integer.TryParse(txtCod_tipo_uc2.Text, intCodigo) Then
            BuscaDadosUC(intCodigo, "uc2")
        Else
            txtDescri_uc2.Text = ""
            txtCod_tipo_bem.Text = ""
            txtDescri_bem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txtCod_tipo_uc, applied to the uc3 pair.
    ''' </summary>
    Private Sub txtId_tipo_uc3_LostFocus(sender As Object, e As System.EventArgs) Handles txtCod_tipo_uc3.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtCod_tipo_uc3.Text)) > 0 AndAlso Integer.TryParse(txtCod_tipo_uc3.Text, intCodigo) Then
            BuscaDadosUC(intCodigo, "uc3")
        Else
            txtDescri_uc3.Text = ""
            txtCod_tipo_bem.Text = ""
            txtDescri_bem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Lists only tipo_bem rows of the current txtCod_tipo_uc. pstrAtributoOrigem is not set
    ''' because the tipo_bem return branch does not read it.
    ''' </summary>
    Private Sub btnPesTipoBem_Click(sender As Object, e As System.EventArgs) Handles btPesTipoBem.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_bem, vida.cad_tipo_uc",
                                          "b.cod_tipo_uc = " & """" & TextoSQL(txtCod_tipo_uc.Text) & """",
                                          "a.cod_tipo_uc = b.cod_tipo_uc",
                                          " a.cod_tipo_bem ")
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Looks up the pair (UC code, bem code). On a match it stores the a2 to a6 table names,
    ''' empties every attribute box, and enables only those whose table has rows in vida.cad_tabela.
    ''' With no match, only the description is cleared and the attribute enabled states stay as they
    ''' were.
    ''' </summary>
    Public Sub BuscaDadosBem(astrCod_uc As String, astrCod_bem As String)
        Dim rstTemp As New ADODB.Recordset
        pstrSQL = "SELECT * FROM vida.cad_tipo_bem WHERE cod_tipo_bem = " & """" & TextoSQL(astrCod_bem) & """" & " AND cod_tipo_uc = " & """" & TextoSQL(astrCod_uc) & """" & " "
        If Consultar(pstrSQL, rstTemp, True, False) Then

            'Limpa status
            pstrTabelaA2 = ""
            pstrTabelaA3 = ""
            pstrTabelaA4 = ""
            pstrTabelaA5 = ""
            pstrTabelaA6 = ""

            With rstTemp
                If .RecordCount > 0 Then
                    txtCod_tipo_bem.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("cod_tipo_bem").Value.ToString), "0", .Fields("cod_tipo_bem").Value.ToString), "##", True)
                    txtDescri_bem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    pstrTabelaA2 = IIf(String.IsNullOrEmpty(.Fields("a2").Value.ToString), "", .Fields("a2").Value.ToString)
                    pstrTabelaA3 = IIf(String.IsNullOrEmpty(.Fields("a3").Value.ToString), "", .Fields("a3").Value.ToString)
                    pstrTabelaA4 = IIf(String.IsNullOrEmpty(.Fields("a4").Value.ToString), "", .Fields("a4").Value.ToString)
                    pstrTabelaA5 = IIf(String.IsNullOrEmpty(.Fields("a5").Value.ToString), "", .Fields("a5").Value.ToString)
                    pstrTabelaA6 = IIf(String.IsNullOrEmpty(.Fields("a6").Value.ToString), "", .Fields("a6").Value.ToString)

                    'Limpar Atributos
                    txtA2.Text = "" : txtDescri_a2.Text = ""
                    txtA3.Text = "" : txtDescri_a3.Text = ""
                    txtA4.Text = "" : txtDescri_a4.Text = ""
                    txtA5.Text = "" : txtDescri_a5.Text = ""
                    txtA6.Text = "" : txtDescri_a6.Text = ""

                    'Controlar
                    Call ControlarCamposAtributos(txtA2, txtDescri_a2, btPesA2, pstrTabelaA2)
                    Call ControlarCamposAtributos(txtA3, txtDescri_a3, btPesA3, pstrTabelaA3)
                    Call ControlarCamposAtributos(txtA4, txtDescri_a4, btPesA4, pstrTabelaA4)
                    Call ControlarCamposAtributos(txtA5, txtDescri_a5, btPesA5, pstrTabelaA5)
                    Call ControlarCamposAtributos(txtA6, txtDescri_a6, btPesA6, pstrTabelaA6)
                Else
                    txtDescri_bem.Text = ""
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Enables the code box and its search button only when vida.cad_tabela has at least one row
    ''' for the given table name, and disables both otherwise. If Consultar fails, their state is
    ''' left untouched.
    ''' </summary>
    Private Sub ControlarCamposAtributos(atxtCodigo As TextBox, atxtDescricao As TextBox, abtnBotao As Button, Optional astrVariavel As String = "")
        Dim rstTemp As New ADODB.Recordset
        pstrSQL = "SELECT * FROM vida.cad_tabela WHERE tabela = " & """" & TextoSQL(astrVariavel) & """" & " "
        If Consultar(pstrSQL, rstTemp, True, False) Then
            With rstTemp
                If .RecordCount > 0 Then
                    atxtCodigo.Enabled = True
                    abtnBotao.Enabled = True
                Else
                    atxtCodigo.Enabled = False
                    abtnBotao.Enabled = False
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The bem code is passed as text with no numeric check, and is always paired with the main
    ''' tipo_uc.
    ''' </summary>
    Private Sub txtId_tipo_bem_LostFocus(sender As Object, e As System.EventArgs) Handles txtCod_tipo_bem.LostFocus
        If Len(Trim(txtCod_tipo_bem.Text)) > 0 Then
            BuscaDadosBem(txtCod_tipo_uc.Text, txtCod_tipo_bem.Text)
        Else
            txtDescri_bem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The table is found from the last character of astrAtributo: "A4" gives 4, LocalizarTabela
    ''' reads column `a4` of the current tipo_bem row, and that table name filters vida.cad_tabela.
    ''' LocalizarTabela overwrites pstrSQL while this string is being built, but the assignment
    ''' happens afterwards, so this query is intact.
    ''' </summary>
    Public Sub BuscaDadosAtributos(aintCodigo As Integer, astrAtributo As String)
        Dim rstTemp As New ADODB.Recordset
        pstrSQL = "SELECT * FROM vida.cad_tabela WHERE codigo = " & aintCodigo & "   AND tabela = " & """" & TextoSQL(LocalizarTabela(Strings.Right(astrAtributo, 1))) & """" & " "
        If Consultar(pstrSQL, rstTemp, True, False) Then
            With rstTemp
                If .RecordCount > 0 Then
                    Dim strCodigo As String = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                    Dim strDescricao As String = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    Select Case astrAtributo
                        Case Is = "A2"
                            txtA2.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a2.Text = strDescricao
                        Case Is = "A3"
                            txtA3.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a3.Text = strDescricao
                        Case Is = "A4"
                            txtA4.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a4.Text = strDescricao
                        Case Is = "A5"
                            txtA5.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a5.Text = strDescricao
                        Case Is = "A6"
                            txtA6.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a6.Text = strDescricao
                    End Select
                Else
                    ' With no match, only the description is cleared; the typed code stays in its
                    ' box.
                    Select Case astrAtributo
                        Case Is = "A2"
                            txtDescri_a2.Text = ""
                        Case Is = "A3"
                            txtDescri_a3.Text = ""
                        Case Is = "A4"
                            txtDescri_a4.Text = ""
                        Case Is = "A5"
                            txtDescri_a5.Text = ""
                        Case Is = "A6"
                            txtDescri_a6.Text = ""
                    End Select
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds the column name from the number, so 3 reads `a3` of the tipo_bem row identified by
    ''' the current txtCod_tipo_bem and txtCod_tipo_uc. It returns "" when there is no such row,
    ''' when Consultar fails, or when reading the field throws, and in that last case GravaErro logs
    ''' the message with the SQL.
    ''' </summary>
    Private Function LocalizarTabela(Atributo As Integer) As String
        Dim rstTemp As New ADODB.Recordset
        pstrSQL = "SELECT `a" & Atributo & "` FROM vida.cad_tipo_bem WHERE cod_tipo_bem = " & """" & TextoSQL(txtCod_tipo_bem.Text) & """" & "   AND cod_tipo_uc = " & """" & TextoSQL(txtCod_tipo_uc.Text) & """" & " "
        If Consultar(pstrSQL, rstTemp, True, False) Then
            If rstTemp.RecordCount > 0 Then
                Try
                    ' Concatenating with "" turns the field value into a String.
                    LocalizarTabela = rstTemp.Fields("a" & Atributo).Value & ""
                Catch ex As Exception
                    LocalizarTabela = ""
                    GravaErro(ex.Message, pstrSQL)
                End Try
            Else
                LocalizarTabela = ""
            End If
        Else
            LocalizarTabela = ""
        End If
    End Function

    ''' <summary>
    ''' Offers only the codes of the table stored for a2 in the current tipo_bem. "A2" routes the
    ''' chosen code back through BuscaDadosAtributos.
    ''' </summary>
    Private Sub btnPesA2_Click(sender As Object, e As System.EventArgs) Handles btPesA2.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = " & """" & TextoSQL(pstrTabelaA2) & """" & " ", "", "")
        pstrAtributoOrigem = "A2"
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnPesA3_Click(sender As Object, e As System.EventArgs) Handles btPesA3.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = " & """" & TextoSQL(pstrTabelaA3) & """" & " ", "", "")
        pstrAtributoOrigem = "A3"
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnPesA4_Click(sender As Object, e As System.EventArgs) Handles btPesA4.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = " & """" & TextoSQL(pstrTabelaA4) & """" & " ", "", "")
        pstrAtributoOrigem = "A4"
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnPesA5_Click(sender As Object, e As System.EventArgs) Handles btPesA5.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = " & """" & TextoSQL(pstrTabelaA5) & """" & " ", "", "")
        pstrAtributoOrigem = "A5"
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnPesA6_Click(sender As Object, e As System.EventArgs) Handles btPesA6.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = " & """" & TextoSQL(pstrTabelaA6) & """" & " ", "", "")
        pstrAtributoOrigem = "A6"
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Non-numeric or blank text only clears the description, and the same holds for A3 to A6
    ''' below.
    ''' </summary>
    Private Sub txtA2_LostFocus(sender As Object, e As System.EventArgs) Handles txtA2.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA2.Text)) > 0 AndAlso Integer.TryParse(txtA2.Text, intCodigo) Then
            Call BuscaDadosAtributos(intCodigo, "A2")
        Else
            txtDescri_a2.Text = ""
        End If
    End Sub

    Private Sub txtA3_LostFocus(sender As Object, e As System.EventArgs) Handles txtA3.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA3.Text)) > 0 AndAlso Integer.TryParse(txtA3.Text, intCodigo) Then
            Call BuscaDadosAtributos(intCodigo, "A3")
        Else
            txtDescri_a3.Text = ""
        End If
    End Sub

    Private Sub txtA4_LostFocus(sender As Object, e As System.EventArgs) Handles txtA4.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA4.Text)) > 0 AndAlso Integer.TryParse(txtA4.Text, intCodigo) Then
            Call BuscaDadosAtributos(intCodigo, "A4")
        Else
            txtDescri_a4.Text = ""
        End If
    End Sub

    Private Sub txtA5_LostFocus(sender As Object, e As System.EventArgs) Handles txtA5.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA5.Text)) > 0 AndAlso Integer.TryParse(txtA5.Text, intCodigo) Then
            Call BuscaDadosAtributos(intCodigo, "A5")
        Else
            txtDescri_a5.Text = ""
        End If
    End Sub

    Private Sub txtA6_LostFocus(sender As Object, e As System.EventArgs) Handles txtA6.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA6.Text)) > 0 AndAlso Integer.TryParse(txtA6.Text, intCodigo) Then
            Call BuscaDadosAtributos(intCodigo, "A6")
        Else
            txtDescri_a6.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter with a numeric id looks up its id_auxiliar under the uc flag of the current cbxTipo,
    ''' using the same index mapping as Salvar, so an id typed under the other type is not found. If
    ''' no row matches, nothing happens; otherwise the first row is loaded.
    ''' </summary>
    Private Sub txtId_material_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtId_material.KeyDown
        If e.KeyCode = Keys.Enter And IsNumeric(txtId_material.Text) Then
            Dim rstTemp As New ADODB.Recordset
            ' BuscaDados procura pelo id_auxiliar; o código digitado é o id (da UC ou componente escolhido).
            If ConsultarParametros("SELECT id_auxiliar FROM material WHERE id = ? AND uc = ?", rstTemp, txtId_material.Text, IIf(cbxTipo.SelectedIndex = 0, 1, 0)) AndAlso Not rstTemp.EOF Then Call BuscaDados(rstTemp(0).Value)
        End If
    End Sub

    Private Sub txtId_material_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtId_material.KeyPress
        Call somenteInteger(e.KeyChar, txtId_material, False)
    End Sub

    ''' <summary>
    ''' Lists only the uar rows of the current tipo_uc; pstrAtributoOrigem is not set because the
    ''' UAR branch does not read it.
    ''' </summary>
    Private Sub btPesUAR_Click(sender As Object, e As System.EventArgs) Handles btPesUAR.Click
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_uar",
                                            " id_tipo_uc = " & """" & TextoSQL(txtCod_tipo_uc.Text) & """" & " ",
                                            "",
                                            "")
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Matches on both txtCod_tipo_uc and the given id, so the same id under a different tipo_uc is
    ''' not found. With no match, only the description is cleared.
    ''' </summary>
    Public Sub BuscaDadosUAR(id As Integer)
        Dim rstTemp As New ADODB.Recordset
        pstrSQL = "SELECT id_uar, descricao FROM vida.cad_uar WHERE id_tipo_uc = " & """" & TextoSQL(txtCod_tipo_uc.Text) & """" & "   AND id_uar = " & """" & id & """" & " "
        If Consultar(pstrSQL, rstTemp, True, False) Then
            With rstTemp
                If .RecordCount > 0 Then
                    txtId_uar.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_uar").Value.ToString), "", .Fields("id_uar").Value.ToString), "##", True)
                    txtDescri_uar.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "0", .Fields("descricao").Value.ToString)
                Else
                    txtDescri_uar.Text = ""
                End If
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Escapes backslash first, then the single and double quotes; done in the other order, the
    ''' backslashes added for the quotes would be doubled again. For example O'Neil becomes O\'Neil,
    ''' and a\"b becomes a\\\"b. Nothing gives "".
    ''' </summary>
    Private Function TextoSQL(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function

    ''' <summary>
    ''' Re-enables the owning form when this one closes, which raises the owner's EnabledChanged,
    ''' the same event this form uses to pick up search results. With no owner, the exception is
    ''' swallowed.
    ''' </summary>
    Private Sub frmCadMaterial_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Owner.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

End Class
