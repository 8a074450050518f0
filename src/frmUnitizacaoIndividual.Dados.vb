' Part of the form used to register a single unitized material item. It handles setting default
' field values, loading one `cad_material_unitizado` row into the controls, deleting that row and
' rebalancing the automatic cost entry, keyboard shortcuts, and the form's load and UC search
' events. On load the form-type combo is filled, then `IniciarValores` sets the defaults.
' `BuscaDados` fills each code box first and then runs the lookup that fills its description.
' `BuscaDados` and `Excluir` build their queries in the shared `pstrSQL` string, so each query
' must be finished and run before the next one is started.
Imports Microsoft.Office.Interop

Partial Public Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

#Region "METODOS PRIVADOS"

    ''' <summary>
    ''' Resets the form to a new-entry state. It defaults the form type to Individual, the sequence
    ''' to 1 and the origin to NACIONAL, empties and locks attributes A2 to A6, and sets the date
    ''' from the accounting month and year in configuration.
    ''' </summary>
    Private Sub IniciarValores()
        ' Both values come from configuration as strings, with an empty string when the key is
        ' missing, and are only used here to build the default immobilization date.
        Dim lintMesContabil As String = modPrincipal.getConfig("MES_CONTABIL", "")
        Dim lintAnoContabil As String = modPrincipal.getConfig("ANO_CONTABIL", "")

        'Carregar valores padroes de cada campo
        cbxForma_cadast.SelectedIndex = 0 'Individual

        ' The ID box stays editable on a new entry, so the user can type an existing ID instead of
        ' starting a blank record.
        txtId_material_unitizado.Enabled = True

        txtSequencia.Text = 1

        cbxOrigem.SelectedIndex = 0 'NACIONAL

        ' Participações e doações (ocultas) voltam a 0,00, que o Salvar converte com CDbl.
        For Each txtParticipacao As TextBox In gbxPartDoacoes.Controls.OfType(Of TextBox)() : txtParticipacao.Text = "0,00" : Next

        ' Each of attributes A2 to A6 is cleared and disabled together with its search button, so
        ' no attribute code or description from a previous record remains.
        txtA2.Enabled = False
        txtA2.Text = ""
        txtDescri_a2.Text = ""
        btPesA2.Enabled = False
        txtA3.Enabled = False
        txtA3.Text = ""
        txtDescri_a3.Text = ""
        btPesA3.Enabled = False
        txtA4.Enabled = False
        txtA4.Text = ""
        txtDescri_a4.Text = ""
        btPesA4.Enabled = False
        txtA5.Enabled = False
        txtA5.Text = ""
        txtDescri_a5.Text = ""
        btPesA5.Enabled = False
        txtA6.Enabled = False
        txtA6.Text = ""
        txtDescri_a6.Text = ""
        btPesA6.Enabled = False

        ' Joins the last day of the accounting month with the month and year strings. `Excluir`
        ' later reads the month as characters 4–5 and the year as the last four characters of this
        ' box.
        txtData_imob.Text = modPrincipal.UltimoDiaMes(lintMesContabil, lintAnoContabil) & lintMesContabil & lintAnoContabil

        ' Passing False to `ControlarCentroModular` puts the modular-centre controls into their
        ' off state for a new entry.
        ControlarCentroModular(False)

        'Limpar Combos
        cbxConta.Items.Clear()

    End Sub

    ''' <summary>
    ''' Loads one record by ID into the controls. When no row matches, or the query fails, the
    ''' controls keep their current values. Empty or null columns become an empty string, or 1 for
    ''' the sequence and NACIONAL for the origin. Each code is written before its lookup runs,
    ''' because the lookups use the code boxes' values.
    ''' </summary>
    Public Sub BuscaDados(ByVal aintId As Integer)
        Dim lrecDados As New ADODB.Recordset

        ' The ID is an Integer, so it is added to the SQL without quotes.
        pstrSQL = "SELECT * FROM cad_material_unitizado WHERE id_material_unitizado = " & aintId

        If Consultar(pstrSQL, lrecDados, True, False) Then
            With lrecDados
                ' A missing ID gives zero rows and skips all assignments, but the recordset is
                ' still closed below.
                If .RecordCount > 0 Then
                    'id_material_unitizado, sequencia, id_ordem, cod_ordem, sub_ordem, conta,
                    'titulo, docto, qtdade, valor, forma_cadastro, data_imobilizacao,
                    'unidade, localizacao, conta_debito, conta_credito, fabricante, 
                    'nome_uc, nome_uar, num_serie, modelo, ano_fabricacao, 
                    'descricao_completa, num_patrimonial, id_tipo_instalacao, id_cm1, id_cm2, id_cm3, 
                    'vlr_part_doa_1, vlr_part_doa_2, vlr_part_doa_3, vlr_part_doa_4, vlr_part_doa_5, vlr_part_doa_6, vlr_part_doa_7, 
                    'origem, tipo_uc, tipo_bem, a2, a3, a4, a5, a6, id_uar, 

                    txtId_material_unitizado.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_material_unitizado").Value.ToString), "", .Fields("id_material_unitizado").Value.ToString), "######", True)
                    txtIdPrincipal.Text = IIf(String.IsNullOrEmpty(.Fields("id_principal").Value.ToString), "", .Fields("id_principal").Value.ToString)
                    ' A null sequence falls back to 1, the same default `IniciarValores` uses.
                    txtSequencia.Text = IIf(String.IsNullOrEmpty(.Fields("sequencia").Value.ToString), 1, .Fields("sequencia").Value.ToString)
                    txtId_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString), "", .Fields("id_ordem").Value.ToString)
                    txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString), "", .Fields("cod_ordem").Value.ToString)
                    txtSub_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString), "", .Fields("sub_ordem").Value.ToString)
                    cbxConta.Text = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString), "", .Fields("conta").Value.ToString)
                    ' Runs only after order code, sub-order and account are all loaded, because
                    ' all three are passed to the order lookup.
                    BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text, cbxConta.Text)
                    ' The stored title is assigned after the order lookup, so it replaces anything
                    ' that lookup put in this box.
                    txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("titulo").Value.ToString), "", .Fields("titulo").Value.ToString)
                    txtDocto.Text = IIf(String.IsNullOrEmpty(.Fields("docto").Value.ToString), "", .Fields("docto").Value.ToString)
                    ' `FindString` matches the stored value against the start of each item's text.
                    ' If nothing matches it returns -1, which leaves the combo with no selection.
                    cbxForma_cadast.SelectedIndex = cbxForma_cadast.FindString(IIf(String.IsNullOrEmpty(.Fields("forma_cadastro").Value.ToString), "", .Fields("forma_cadastro").Value.ToString))
                    ' The "standard" format gives thousands separators and two decimals, so 1500
                    ' is shown as 1.500,00 when the culture uses a decimal comma.
                    txtQtdade.Text = Format(IIf(String.IsNullOrEmpty(.Fields("qtdade").Value.ToString), "", .Fields("qtdade").Value.ToString), "standard")
                    txtValor.Text = Format(IIf(String.IsNullOrEmpty(.Fields("valor").Value.ToString), "", .Fields("valor").Value.ToString), "standard")
                    txtData_imob.Text = IIf(String.IsNullOrEmpty(.Fields("data_imobilizacao").Value.ToString), "", .Fields("data_imobilizacao").Value.ToString)
                    txtUnidade.Text = IIf(String.IsNullOrEmpty(.Fields("unidade").Value.ToString), "", .Fields("unidade").Value.ToString)
                    txtLocalizacao.Text = IIf(String.IsNullOrEmpty(.Fields("localizacao").Value.ToString), "", .Fields("localizacao").Value.ToString)
                    cbxDebito.Text = IIf(String.IsNullOrEmpty(.Fields("conta_debito").Value.ToString), "", .Fields("conta_debito").Value.ToString)
                    cbxCredito.Text = IIf(String.IsNullOrEmpty(.Fields("conta_credito").Value.ToString), "", .Fields("conta_credito").Value.ToString)
                    txtFabricante.Text = IIf(String.IsNullOrEmpty(.Fields("fabricante").Value.ToString), "", .Fields("fabricante").Value.ToString)
                    txtNomeUC.Text = IIf(String.IsNullOrEmpty(.Fields("nome_uc").Value.ToString), "", .Fields("nome_uc").Value.ToString)
                    txtNomeUAR.Text = IIf(String.IsNullOrEmpty(.Fields("nome_uar").Value.ToString), "", .Fields("nome_uar").Value.ToString)
                    txtNum_serie.Text = IIf(String.IsNullOrEmpty(.Fields("num_serie").Value.ToString), "", .Fields("num_serie").Value.ToString)
                    txtModelo.Text = IIf(String.IsNullOrEmpty(.Fields("modelo").Value.ToString), "", .Fields("modelo").Value.ToString)
                    txtAno.Text = IIf(String.IsNullOrEmpty(.Fields("ano_fabricacao").Value.ToString), "", .Fields("ano_fabricacao").Value.ToString)
                    txtDescricao_completa.Text = IIf(String.IsNullOrEmpty(.Fields("descricao_completa").Value.ToString), "", .Fields("descricao_completa").Value.ToString)
                    txtNum_patrimonial.Text = IIf(String.IsNullOrEmpty(.Fields("num_patrimonial").Value.ToString), "", .Fields("num_patrimonial").Value.ToString)
                    txtId_tipo_instalacao.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_instalacao").Value.ToString), "", .Fields("id_tipo_instalacao").Value.ToString)
                    'Centro Modular
                    txtCM1.Text = IIf(String.IsNullOrEmpty(.Fields("id_cm1").Value.ToString), "", .Fields("id_cm1").Value.ToString)
                    txtCM2.Text = IIf(String.IsNullOrEmpty(.Fields("id_cm2").Value.ToString), "", .Fields("id_cm2").Value.ToString)
                    txtCM3.Text = IIf(String.IsNullOrEmpty(.Fields("id_cm3").Value.ToString), "", .Fields("id_cm3").Value.ToString)
                    'Percentuais
                    txtUniao_est_mun.Text = Format(IIf(String.IsNullOrEmpty(.Fields("vlr_part_doa_1").Value.ToString), "", .Fields("vlr_part_doa_1").Value.ToString), "standard")
                    txtPart_fin_cons.Text = Format(IIf(String.IsNullOrEmpty(.Fields("vlr_part_doa_2").Value.ToString), "", .Fields("vlr_part_doa_2").Value.ToString), "standard")
                    txtDoacoes_subvencoes.Text = Format(IIf(String.IsNullOrEmpty(.Fields("vlr_part_doa_3").Value.ToString), "", .Fields("vlr_part_doa_3").Value.ToString), "standard")
                    txtPee.Text = Format(IIf(String.IsNullOrEmpty(.Fields("vlr_part_doa_4").Value.ToString), "", .Fields("vlr_part_doa_4").Value.ToString), "standard")
                    txtPesq_desenv.Text = Format(IIf(String.IsNullOrEmpty(.Fields("vlr_part_doa_5").Value.ToString), "", .Fields("vlr_part_doa_5").Value.ToString), "standard")
                    txtUniversalizacao.Text = Format(IIf(String.IsNullOrEmpty(.Fields("vlr_part_doa_6").Value.ToString), "", .Fields("vlr_part_doa_6").Value.ToString), "standard")
                    txtOutros.Text = Format(IIf(String.IsNullOrEmpty(.Fields("vlr_part_doa_7").Value.ToString), "", .Fields("vlr_part_doa_7").Value.ToString), "standard")
                    'Atributos
                    cbxOrigem.SelectedIndex = cbxOrigem.FindString(IIf(String.IsNullOrEmpty(.Fields("origem").Value.ToString), "NACIONAL", .Fields("origem").Value.ToString))
                    txtCod_tipo_uc.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_uc").Value.ToString), "", .Fields("tipo_uc").Value.ToString)
                    If Len(Trim(txtCod_tipo_uc.Text)) > 0 Then
                        BuscaDadosUC(txtCod_tipo_uc.Text)
                    End If
                    txtCod_tipo_bem.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_bem").Value.ToString), "", .Fields("tipo_bem").Value.ToString)
                    If Len(Trim(txtCod_tipo_bem.Text)) > 0 Then
                        ' The asset-type lookup takes both the UC type and the asset type, so it
                        ' depends on `txtCod_tipo_uc` having been loaded just above.
                        BuscaDadosBem(txtCod_tipo_uc.Text, txtCod_tipo_bem.Text)
                    End If
                    txtA2.Text = IIf(String.IsNullOrEmpty(.Fields("a2").Value.ToString), "", .Fields("a2").Value.ToString)
                    If Len(Trim(txtA2.Text)) > 0 Then
                        ' The second argument tells `BuscaDadosAtributos` which attribute slot, A2
                        ' to A6, the code belongs to. The lookup runs only when the code is not
                        ' blank.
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
                    txtId_uar.Text = IIf(String.IsNullOrEmpty(.Fields("id_uar").Value.ToString), "", .Fields("id_uar").Value.ToString)
                    ' The installation lookup runs after all attributes are loaded. It uses the ID
                    ' read earlier into `txtId_tipo_instalacao`.
                    If Len(Trim(txtId_tipo_instalacao.Text)) > 0 Then
                        BuscaDadosInstalacao(txtId_tipo_instalacao.Text)
                    End If
                    If Len(Trim(txtCM1.Text)) > 0 Then
                        ' `BuscaDadosCentroModular` returns the description for the given level (1
                        ' to 3) and code, and that description is written straight into the
                        ' matching description box.
                        txtDescriCM1.Text = BuscaDadosCentroModular(1, txtCM1.Text)
                    End If
                    If Len(Trim(txtCM2.Text)) > 0 Then
                        txtDescriCM2.Text = BuscaDadosCentroModular(2, txtCM2.Text)
                    End If
                    If Len(Trim(txtCM3.Text)) > 0 Then
                        txtDescriCM3.Text = BuscaDadosCentroModular(3, txtCM3.Text)
                    End If
                    If Len(Trim(txtId_uar.Text)) > 0 Then
                        BuscaDadosUAR(txtId_uar.Text)
                    End If
                End If

                ' Closes the recordset only if it is open, since closing a closed ADO recordset
                ' raises an error.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Prepares a value for a double-quoted SQL literal. Backslashes are doubled first, then each
    ''' double quote is doubled, so a"b becomes a""b.
    ''' </summary>
    Private Function EscaparSql(ByVal astrValor As String) As String
        Return Replace(Replace(astrValor, "\", "\\"), """", """""")
    End Function

    ''' <summary>
    ''' Deletes the current unitization after the user confirms. It then re-totals the remaining
    ''' items for the same order and account. If that total is above zero, the matching automatic
    ''' cost entry (type 12) and its detail line are set to it; otherwise the non-manual type-12
    ''' entries for that order, account and month are deleted.
    ''' </summary>
    Private Sub Excluir()
        Dim rs As New ADODB.Recordset
        Dim dblTotal As Double
        Dim flagEncontrouLanCusto As Boolean
        Dim intId_lan_custo As Integer

        ' A non-zero length counts as True here, so nothing happens while the ID box is blank.
        If Len(Trim(txtId_material_unitizado.Text)) Then
            If MsgBox("Tem certeza de que deseja excluir a unitização?", vbQuestion + vbYesNo, gstrTituloMensagem) = vbYes Then
                pstrSQL = "DELETE FROM cad_material_unitizado "
                ' `Val` turns the box text into a number; text that does not start with digits
                ' gives 0.
                pstrSQL &= "WHERE id_material_unitizado = " & Val(txtId_material_unitizado.Text)
                Executar(pstrSQL, True, 0, "")
                'Atualizar lançamento automático de custo em lan_custo 
                'apenas se a consulta acima (select sem as Sums) não tiver itens referenciando esta ordem
                'caso contrário deve buscar as Sums e fazer um Update em lan_custo.valor, lan_custo.data_hora_usuario, lan_custo.id_usuario 
                'e em lan_custo_item.valor
                pstrSQL = "SELECT id_lan_custo FROM lan_custo "
                pstrSQL &= "WHERE cod_ordem = """ & EscaparSql(txtCod_ordem.Text) & """ "
                pstrSQL &= "  AND sub_ordem = """ & EscaparSql(txtSub_ordem.Text) & """ "
                pstrSQL &= "  AND conta = """ & EscaparSql(cbxConta.Text) & """ "
                pstrSQL &= "  AND cod_tipo_custo = '12' "
                ' The month is taken as characters 4–5 and the year as the last four characters of
                ' the date box. Both are compared as quoted strings against `MONTH(data)` and
                ' `YEAR(data)`.
                pstrSQL &= "  AND MONTH(data) = """ & EscaparSql(Mid(txtData_imob.Text, 4, 2)) & """ "
                pstrSQL &= "  AND YEAR(data) = """ & EscaparSql(Microsoft.VisualBasic.Right(txtData_imob.Text, 4)) & """ "
                Consultar(pstrSQL, rs, True, False)
                If rs.RecordCount > 0 Then
                    flagEncontrouLanCusto = True
                    ' A null ID gives "0". The string is then converted to the Integer variable.
                    intId_lan_custo = IIf(String.IsNullOrEmpty(rs.Fields("id_lan_custo").Value.ToString), "0", rs.Fields("id_lan_custo").Value.ToString)
                End If
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
                'Buscar o total dos itens para somar o custo (consulta especifica pois são alteradas tambem ao incluir ou alterar itens)
                pstrSQL = "SELECT SUM(valor) AS total "
                pstrSQL &= "FROM cad_material_unitizado "
                ' Items are summed by `id_ordem` and account. This runs after the delete, so the
                ' deleted item's value is already left out of the total.
                pstrSQL &= "WHERE id_ordem = " & Val(txtId_ordem.Text)
                pstrSQL &= "  AND conta = """ & EscaparSql(cbxConta.Text) & """ "
                Consultar(pstrSQL, rs, True, False)
                If rs.RecordCount > 0 Then
                    ' SUM over zero rows still returns one row with a NULL total, so the last
                    ' item's removal yields 0 here rather than an empty recordset.
                    dblTotal = IIf(String.IsNullOrEmpty(rs.Fields("total").Value.ToString), 0, rs.Fields("total").Value.ToString)
                Else
                    dblTotal = 0
                End If
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
                ' For example, with items of 100 and 50 left, the total is 150 and both cost
                ' tables are updated to 150. With no items left the total is 0, and the cost entry
                ' is deleted.
                If dblTotal > 0 Then
                    ' The Double is turned into text in the current culture, and its decimal comma
                    ' is swapped for a point, so 150,5 is written as "150.5".
                    pstrSQL = "UPDATE lan_custo SET valor = """ & Replace(dblTotal, ",", ".") & """, "
                    ' Stamps the change with the current time in year-month-day hour:minute:second
                    ' form and with the current user's ID.
                    pstrSQL &= "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
                    pstrSQL &= "id_usuario = """ & usuario.id & """ "
                    pstrSQL &= "WHERE id_lan_custo = " & intId_lan_custo
                    Executar(pstrSQL, True, 0, "")
                    'Gravar detalhamento (lan_custo_item)
                    pstrSQL = "UPDATE lan_custo_item SET valor = """ & Replace(dblTotal, ",", ".") & """ "
                    pstrSQL &= "WHERE id_lan_custo = " & intId_lan_custo
                    Executar(pstrSQL, True, 0, "")
                Else
                    pstrSQL = "DELETE FROM lan_custo "
                    pstrSQL &= "WHERE cod_ordem = """ & EscaparSql(txtCod_ordem.Text) & """   "
                    pstrSQL &= "AND sub_ordem = """ & EscaparSql(txtSub_ordem.Text) & """   "
                    pstrSQL &= "AND conta = """ & EscaparSql(cbxConta.Text) & """   "
                    pstrSQL &= "AND cod_tipo_custo = '12'   "
                    pstrSQL &= "AND MONTH(data) = """ & EscaparSql(Mid(txtData_imob.Text, 4, 2)) & """   "
                    pstrSQL &= "AND YEAR(data) = """ & EscaparSql(Microsoft.VisualBasic.Right(txtData_imob.Text, 4)) & """   "
                    ' Only entries with `lancto_manual = 0` are removed, so manual cost entries
                    ' for the same order and month are kept.
                    pstrSQL &= "AND lancto_manual = 0 "
                    Executar(pstrSQL, True, 0, "")
                End If
                ' Clears the form only after the cost tables have been adjusted, because the
                ' queries above read the order, account and date boxes.
                LimparCamposLocal()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Form-level shortcuts: Escape closes the form, and Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L click
    ''' New, Save, Delete and Search, so they follow the same code paths as the buttons.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases every character typed while the form's KeyPress handler receives it. The
    ''' one-letter upper-case string is converted back to a Char.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

#Region "FORM"

    ''' <summary>
    ''' Adds the form-type items before calling `IniciarValores`. That method sets `SelectedIndex`
    ''' to 0, which needs at least one item in the combo.
    ''' </summary>
    Private Sub frmUnitizacaoIndividual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Carrega Forma de Cadastro
        cbxForma_cadast.Items.Add(New clsMeuItemData("I", "INDIVIDUAL"))
        cbxForma_cadast.Items.Add(New clsMeuItemData("M", "MASSA"))
        'Inicializa campos
        Call IniciarValores()
    End Sub

    Private Sub btnPesTipoUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoUC.Click
        ' Points the shared search form at the `vida.cad_tipo_uc` table, with the other search
        ' parameters left empty.
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc", "", "", "")
        ' Sets `pstrAtributoOrigem` to "uc", marking this search as started from the UC type
        ' field.
        pstrAtributoOrigem = "uc"
        ' Passing Me makes this form the owner of the search window.
        frmCadPesquisa.Show(Me)
    End Sub
#End Region

End Class
