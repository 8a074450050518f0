' Handles this form's buttons, loads the record picked in the shared search form, and validates
' input before saving. btPesquisar_Click clears the fields, sets up frmCadPesquisa for the
' cad_material_unitizado table with an individual-entry filter, and shows it.
' ExecutarEnabledChanged treats this form becoming enabled again as the moment to read
' frmCadPesquisa's selected row. It sends that row to a loader chosen by the search's first table.
' Saving goes through ValidarForm, which checks required fields and asks for confirmation on
' warnings before calling Salvar.
Partial Public Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on both disabling and enabling, but acts only when enabled and a result row is
    ''' selected. Column positions differ by table: most loaders take the id from column 0 through
    ''' CInt, cad_ordem passes the text of columns 1, 2 and 4, and cad_tabela uses column 1 together
    ''' with pstrAtributoOrigem.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If (Me.Enabled) Then
            If (frmCadPesquisa.lvResultado.SelectedItems.Count > 0) Then
                ' The table name returned by the search picks the loader, and any name not listed
                ' only shows a warning.
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()
                    Case "cad_material_unitizado"
                        BuscaDados(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case "cad_ordem"
                        BuscaDadosOrdem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(2).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(4).Text)
                    Case "vida.cad_tipo_uc"
                        BuscaDadosUC(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case "vida.cad_tipo_bem"
                        BuscaDadosBem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text)
                    Case "vida.cad_tabela"
                        BuscaDadosAtributos(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text), pstrAtributoOrigem)
                    Case "vida.cad_uar"
                        BuscaDadosUAR(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case "cad_tipo_instalacao"
                        BuscaDadosInstalacao(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case "vida.cad_cm1"
                        ' The three modular-centre cases share one lookup, whose first argument is
                        ' the level 1, 2 or 3, and each writes the returned text into its own
                        ' description box.
                        txtDescriCM1.Text = BuscaDadosCentroModular(1, CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case "vida.cad_cm2"
                        txtDescriCM2.Text = BuscaDadosCentroModular(2, CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case "vida.cad_cm3"
                        txtDescriCM3.Text = BuscaDadosCentroModular(3, CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
                    Case Else
                        MsgBox("Pesquisa não econtrada", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                End Select
            End If
        End If
    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
        LimparCamposLocal()
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ValidarForm()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Excluir()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Clearing first means the record loaded when the search returns starts from empty fields.
        LimparCamposLocal()

        ' The table name here matches the cad_material_unitizado case above, and the filter limits
        ' results to rows with lancto_individual = 1.
        frmCadPesquisa.SetarDadosPesquisa("cad_material_unitizado", " lancto_individual = 1", "", "")
        ' Show with this form as owner is not modal, so this handler ends at once and loading
        ' happens later in ExecutarEnabledChanged.
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is an Object that holds the Boolean from
    ''' MostrarCamposNaoPreenchidos; btSalvar_Click discards it.
    ''' </summary>
    Private Function ValidarForm()
        ValidarCampoObrigatorio(txtCod_ordem, "Código da ordem deve ser informada ", "")
        ValidarCampoObrigatorio(txtSub_ordem, "Sub Ordem deve ser informada", "")
        ValidarCampoObrigatorio(cbxConta, "Conta deve ser informada", "")
        ValidarCampoObrigatorio(txtDocto, "Documento deve ser informado", "")
        ' Quantidade que não é número conta como não informada.
        If Not IsNumeric(txtQtdade.Text) Then txtQtdade.Text = ""
        ValidarCampoObrigatorio(txtQtdade, "Quantidade deve ser informada", ".,")
        ValidarCampoObrigatorio(txtValor, "Valor deve ser informado", "")
        ValidarCampoObrigatorio(txtData_imob, "Data de imobilização deve ser informada", "/")
        ValidarCampoObrigatorio(txtUnidade, "Unidade deve ser informada", "")
        ValidarCampoObrigatorio(txtCod_tipo_uc, "Tipo de UC deve ser informado", "")
        ValidarCampoObrigatorio(txtCod_tipo_bem, "Tipo de Bem deve ser informado", "")
        ValidarCampoObrigatorio(txtLocalizacao, "Localização deve ser informada", "")
        ValidarCampoObrigatorio(cbxDebito, "Contabilização de débito não encontrada", "")
        ValidarCampoObrigatorio(cbxCredito, "Contabilização de crédito não encontrada", "")
        ValidarCampoObrigatorio(cbxForma_cadast, "Forma de cadastro deve ser informada", "")
        ' A patrimonial number is required only when the first cadastro option is selected.
        If (cbxForma_cadast.SelectedIndex = 0) Then
            ValidarCampoObrigatorio(txtNum_patrimonial, "Número patrimonial deve ser informado", "")
        End If

        ' With a field missing the message is shown and nothing is saved; the warnings below come
        ' only when every field is filled.
        ValidarForm = MostrarCamposNaoPreenchidos()
        If Not ValidarForm Then Exit Function

        'VERIFICA SE TENTA LANÇAR UM BEM INDIVIDUAL COM QUANTIDADE MAIOR QUE 1, APENAS PARA AVISAR O USUÁRIO
        If ((CType(cbxForma_cadast.SelectedItem, clsMeuItemData).pobjValor = "I" And CDbl(txtQtdade.Text) > 1)) Then
            ' The condition uses And, so CDbl runs whatever the form of cadastro is; the quantity
            ' is numeric by then because non-numeric text was blanked and caught as missing.
            ' Example: form "I" with quantity 3 asks, and answering No leaves without saving.
            If (MsgBox("Bens individuais devem ser adicionados individualmente com quantidade 1." & vbNewLine & vbNewLine & _
                       "Deseja continuar mesmo assim?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, gstrTituloMensagem) = MsgBoxResult.No) Then
                Exit Function
            End If
        End If

        'VERIFICA SE O BEN JÁ EXISTE NO IMOB. Em maio/2011, de resolveu bloquear foi transformado em uma mensagem de validação como apoio 
        If (txtNum_patrimonial.Text <> "" And getConfig("integracao.bd.imob", "") <> "") Then
            ' This runs only when a patrimonial number is typed and integracao.bd.imob is
            ' configured, its value prefixing ".imob" as the table. Single quotes are doubled
            ' before the SQL is built, so 12'3 becomes '12''3'. The GROUP BY collapses repeats to
            ' one value, which is compared with the typed text.
            If (GetValorCampoTabela("num_patrimonial", getConfig("integracao.bd.imob", "") & ".imob", "num_patrimonial = '" & Replace(txtNum_patrimonial.Text, "'", "''") & "' GROUP BY num_patrimonial", "") = txtNum_patrimonial.Text) Then
                If (MsgBox("O numero patrimonial informado existe no imob." & vbNewLine & vbNewLine & _
                           "Deseja continuar mesmo assim?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, gstrTituloMensagem) = MsgBoxResult.No) Then
                    Exit Function
                End If
            End If


        End If


        ' Reached only when every field was filled and each warning was skipped or answered Yes,
        ' so Salvar runs here.
        If (ValidarForm) Then Salvar()
    End Function

End Class
