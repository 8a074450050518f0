' Loads and saves the order, installation, CM, UAR and cost-account parts of the individual
' unitization form, reading through ADODB recordsets from modMySQL.Consultar and writing through
' Executar. Most queries are built in the shared pstrSQL field, so each method overwrites the text
' the previous one left there. Leaving the order or sub-order box runs BuscaDadosOrdem, which
' refills the account list and then looks up the installation and CM descriptions. Choosing an
' account loads the debit and credit lists that LancarCusto later reads. LancarCusto either
' creates a cost header with one debit and one credit item, or rewrites the totals of an existing
' header.
Imports ADODB
Imports ADODB.ObjectStateEnum

Partial Public Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up one cad_ordem row by order and sub-order code within the current gstrModeloOrdem,
    ''' and also by account when conta is non-empty; the empty default leaves the account
    ''' unfiltered. If several rows match, only the first is shown.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal ordem As String, ByVal sub_ordem As String, Optional conta As String = "")

        Dim objRs As New ADODB.Recordset

        pstrSQL = "SELECT id_ordem, cod_ordem, cod_conta, sub_ordem, descricao, id_tipo_ordem, id_tipo_instalacao, cm1, cm2, cm3 "
        pstrSQL += "FROM cad_ordem "
        ' Values are put between double quotes, which MySQL reads as string literals in its
        ' default SQL mode, and each goes through EscaparSQL first.
        pstrSQL += "WHERE cod_ordem = """ & EscaparSQL(ordem) & """ "
        pstrSQL += "  AND sub_ordem = """ & EscaparSQL(sub_ordem) & """ "
        If conta.Length > 0 Then
            pstrSQL += "  AND cod_conta = """ & EscaparSQL(conta) & """ "
        End If
        pstrSQL += "  AND modelo_ordem = """ & EscaparSQL(modPrincipal.gstrModeloOrdem) & """ "

        ' When Consultar returns False nothing is shown, so the boxes keep what they held before.
        If modMySQL.Consultar(pstrSQL, objRs, True, False) = True Then
            With objRs
                If .RecordCount > 0 Then
                    ' EXIBIR DADOS ------------------------------------------------------------------------
                    txtId_ordem.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString()), "", .Fields("id_ordem").Value.ToString), "######", True)
                    txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString()), "0", .Fields("cod_ordem").Value.ToString)
                    txtSub_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString()), "", .Fields("sub_ordem").Value.ToString)
                    ' The account list is refilled on every lookup. It runs after the order
                    ' and sub-order boxes are set, because PreencherComboConta reads them.
                    PreencherComboConta()

                    ' The account is set only after PreencherComboConta, because that call empties
                    ' cbxConta.Items before adding the new codes.
                    cbxConta.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", .Fields("cod_conta").Value.ToString)
                    txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString)
                    txtId_tipo_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString()), "", .Fields("id_tipo_ordem").Value.ToString)
                    txtId_tipo_instalacao.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_instalacao").Value.ToString()), "", .Fields("id_tipo_instalacao").Value.ToString)
                    txtCM1.Text = IIf(String.IsNullOrEmpty(.Fields("cm1").Value.ToString()), "", .Fields("cm1").Value.ToString)
                    txtCM2.Text = IIf(String.IsNullOrEmpty(.Fields("cm2").Value.ToString()), "", .Fields("cm2").Value.ToString)
                    txtCM3.Text = IIf(String.IsNullOrEmpty(.Fields("cm3").Value.ToString()), "", .Fields("cm3").Value.ToString)
                    ' -------------------------------------------------------------------------------------

                    If Len(Trim(txtId_tipo_instalacao.Text)) > 0 Then
                        BuscaDadosInstalacao(CInt(txtId_tipo_instalacao.Text))
                    End If
                    If Len(Trim(txtCM1.Text)) > 0 Then
                        ' The first argument, 1, 2 or 3, matches the box number, and the text
                        ' returned becomes that box's description.
                        txtDescriCM1.Text = BuscaDadosCentroModular(1, CInt(txtCM1.Text))
                    End If
                    If Len(Trim(txtCM2.Text)) > 0 Then
                        txtDescriCM2.Text = BuscaDadosCentroModular(2, CInt(txtCM2.Text))
                    End If
                    If Len(Trim(txtCM3.Text)) > 0 Then
                        txtDescriCM3.Text = BuscaDadosCentroModular(3, CInt(txtCM3.Text))
                    End If
                Else
                    ' A missing order clears only the description and leaves the other boxes as
                    ' they were.
                    txtDescr_ordem.Text = ""
                End If
                If .State = adStateOpen Then .Close()
            End With
        End If
    End Sub


    ''' <summary>
    ''' Refills cbxConta with every cod_conta from cad_classificacao_item rows joined to
    ''' cad_classificacao for the order and sub-order now in the boxes. Duplicates are added as they
    ''' come.
    ''' </summary>
    Private Sub PreencherComboConta()

        Dim objRs As New ADODB.Recordset

        pstrSQL = "SELECT cod_conta FROM cad_classificacao_item AS i, cad_classificacao AS c WHERE i.id_classificacao = c.id_classificacao " & _
                  "  AND cod_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ " & _
                  "  AND sub_ordem = """ & EscaparSQL(txtSub_ordem.Text) & """ "

        If modMySQL.Consultar(pstrSQL, objRs, True, False) = True Then
            ' The list is cleared only after a successful query, so a failed query keeps the old
            ' list.
            cbxConta.Items.Clear()
            With objRs
                Dim cod_conta As String
                If .RecordCount > 0 Then
                    While Not .EOF
                        ' A NULL cod_conta reads as empty text and is added as an empty item.
                        cod_conta = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", .Fields("cod_conta").Value.ToString)
                        cbxConta.Items.Add(cod_conta)
                        .MoveNext()
                    End While
                End If
                If .State = adStateOpen Then .Close()
            End With
        End If
    End Sub

    Private Sub txtCod_ordem_LostFocus(sender As Object, e As EventArgs) Handles txtCod_ordem.LostFocus
        ' The same rule runs on leaving either box: the lookup fires once both boxes hold
        ' non-blank text, whichever was filled first.
        If Len(Trim(txtCod_ordem.Text)) > 0 And Len(Trim(txtSub_ordem.Text)) > 0 Then
            BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text)
        End If
    End Sub

    Private Sub txtSub_ordem_LostFocus(sender As Object, e As EventArgs) Handles txtSub_ordem.LostFocus
        If Len(Trim(txtCod_ordem.Text)) > 0 And Len(Trim(txtSub_ordem.Text)) > 0 Then
            BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text)
        End If
    End Sub

    Private Sub btPesUAR_Click(sender As Object, e As EventArgs) Handles btPesUAR.Click
        ' Points the shared search form at vida.cad_uar, filtered to the current txtCod_tipo_uc,
        ' then shows it owned by this form. Show is modeless, so this method returns before any
        ' choice is made.
        Call frmCadPesquisa.SetarDadosPesquisa("vida.cad_uar", " id_tipo_uc = """ & EscaparSQL(txtCod_tipo_uc.Text) & """ ", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Looks up one UAR by id within the type in txtCod_tipo_uc, so the same id under another type
    ''' finds no row and clears the description.
    ''' </summary>
    Public Sub BuscaDadosUAR(ByVal id As Integer)

        Dim objRs As New ADODB.Recordset

        pstrSQL = "SELECT id_uar, descricao FROM vida.cad_uar " & _
                  "WHERE id_tipo_uc = """ & EscaparSQL(txtCod_tipo_uc.Text) & """ " & _
                  "  AND id_uar = """ & id & """ "

        If modMySQL.Consultar(pstrSQL, objRs, True, False) = True Then
            With objRs
                If .RecordCount > 0 Then
                    txtId_uar.Text = IIf(String.IsNullOrEmpty(.Fields("id_uar").Value.ToString()), "", .Fields("id_uar").Value.ToString)
                    ' A blank descricao shows "0", while a missing row leaves the box empty.
                    txtDescri_uar.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "0", .Fields("descricao").Value.ToString)
                Else
                    txtDescri_uar.Text = ""
                End If
                If .State = adStateOpen Then .Close()
            End With
        End If
    End Sub

    Private Sub FormatarValor_LostFocus(sender As Object, e As EventArgs) Handles _
        txtValor.LostFocus, _
        txtQtdade.LostFocus
        ' One handler serves both boxes. sender is used late-bound, so its Text is resolved at run
        ' time.
        sender.Text = FormatarDecimal(sender.Text)
    End Sub

    Private Sub SomenteDouble_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtdade.KeyPress, txtValor.KeyPress
        somenteDouble(e.KeyChar, sender, False)
    End Sub

    Private Sub txtData_LostFocus(sender As Object, e As EventArgs) Handles txtData_imob.LostFocus
        txtData_imob.Text = FormatarData(txtData_imob, 2)
    End Sub

    ''' <summary>
    ''' Loads an installation type by id, then enables or disables the three CM boxes by the first
    ''' character of the id now shown.
    ''' </summary>
    Public Sub BuscaDadosInstalacao(ByVal aintId As Integer)

        Dim objRs As New ADODB.Recordset

        pstrSQL = "SELECT * FROM cad_tipo_instalacao WHERE id = " & aintId
        If modMySQL.Consultar(pstrSQL, objRs, True, False) = True Then
            With objRs
                If .RecordCount > 0 Then
                    ' EXIBIR DADOS ------------------------------------------------------------------------
                    txtId_tipo_instalacao.Text = IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString()), "0", .Fields("id").Value.ToString)
                    txtDescrInstalacao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString)

                    ' The test reads the text, not the number: id 25 starts with "2" and enables
                    ' the boxes, id 3 enables them too, and id 12 starts with "1" and disables and
                    ' clears them.
                    If Microsoft.VisualBasic.Left(txtId_tipo_instalacao.Text, 1) = "2" Or Microsoft.VisualBasic.Left(txtId_tipo_instalacao.Text, 1) = "3" Then
                        ' O PRIMEIRO DIGITO É "2" OU "3"
                        ControlarCentroModular(True)
                    Else
                        ControlarCentroModular(False)
                    End If

                    ' --------------------------------------------------------------------------------------
                Else
                    ' An unknown id disables and clears the CM boxes but leaves the typed id in
                    ' place.
                    txtDescrInstalacao.Text = ""
                    ControlarCentroModular(False)
                End If
                If .State = adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Switches all six CM boxes together. Disabling also empties them, which BuscaDadosOrdem
    ''' relies on to skip their lookups; enabling keeps any text already there.
    ''' </summary>
    Private Sub ControlarCentroModular(ByVal modo As Boolean)

        txtCM1.Enabled = modo
        txtDescriCM1.Enabled = modo
        txtCM2.Enabled = modo
        txtDescriCM2.Enabled = modo
        txtCM3.Enabled = modo
        txtDescriCM3.Enabled = modo
        If modo = False Then
            txtCM1.Text = ""
            txtDescriCM1.Text = ""
            txtCM2.Text = ""
            txtDescriCM2.Text = ""
            txtCM3.Text = ""
            txtDescriCM3.Text = ""
        End If

    End Sub

    Private Sub ExecutarGotFocus(sender As Object, e As EventArgs) Handles _
     txtUnidade.GotFocus, txtA2.GotFocus, _
     txtA3.GotFocus, txtA4.GotFocus, txtA5.GotFocus, _
     txtA6.GotFocus, txtCod_tipo_bem.GotFocus, txtData_imob.GotFocus, _
     txtCod_tipo_uc.GotFocus, _
     txtNum_patrimonial.GotFocus, txtNum_serie.GotFocus, _
     txtModelo.GotFocus, txtFabricante.GotFocus, txtAno.GotFocus, _
     txtLocalizacao.GotFocus, txtDescricao_completa.GotFocus, _
     txtId_tipo_instalacao.GotFocus, txtCM1.GotFocus, _
     txtCM2.GotFocus, txtCM3.GotFocus, txtId_uar.GotFocus, _
     txtValor.GotFocus, txtDocto.GotFocus, txtQtdade.GotFocus, txtCod_ordem.GotFocus, txtSub_ordem.GotFocus, txtDescr_ordem.GotFocus
        ' Selecting all text on focus lets a typed value replace the old one. sender is
        ' late-bound, so every control listed above must have a SelectAll method.
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Rebuilds the debit and credit lists from cad_custo_contab items that match the model, the
    ''' chosen account and the order code for cost type '12', loading the 'D' rows first and then
    ''' the 'C' rows.
    ''' </summary>
    Private Sub BuscarDebitoCredito()

        Dim objRs As New ADODB.Recordset
        Dim conta As String

        ' Both lists are emptied first, so a failed query leaves its list empty rather than
        ' holding entries for another account.
        cbxDebito.Items.Clear()
        cbxCredito.Items.Clear()

        ' INICIO COM CONTA DE RESULTADO TIPO ORDEM, CONTA CONTABIL CASO A CONTA TRATE DE ADIÇÕES
        pstrSQL = "SELECT i.conta FROM cad_custo_contab AS c, cad_custo_contab_item AS i WHERE c.id = i.id_custo_contab " & _
                  "  AND c.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ " & _
                  "  AND c.cod_conta = """ & EscaparSQL(cbxConta.Text) & """ " & _
                  "  AND c.cod_tipo_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ " & _
                  "  AND c.cod_tipo_custo = '12' " & _
                  "  AND i.tipo = 'D'"
        If modMySQL.Consultar(pstrSQL, objRs, True, False) = True Then
            With objRs
                If .RecordCount > 0 Then
                    While Not .EOF
                        conta = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString()), "", .Fields("conta").Value.ToString)
                        cbxDebito.Items.Add(conta)
                        .MoveNext()
                    End While
                Else
                    ' With no rows only the visible text is cleared; the item list is already
                    ' empty.
                    cbxDebito.Text = ""
                End If
                If .State = adStateOpen Then .Close()
            End With
        End If

        ' CONTA DE RESULTADO TIPO ORDEM, CONTA CONTABIL CASO A CONTA TRATE DE ADIÇÕES
        pstrSQL = "SELECT i.conta FROM cad_custo_contab AS c, cad_custo_contab_item AS i WHERE c.id = i.id_custo_contab " & _
                  "  AND c.modelo_ordem = """ & EscaparSQL(gstrModeloOrdem) & """ " & _
                  "  AND c.cod_tipo_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ " & _
                  "  AND c.cod_conta = """ & EscaparSQL(cbxConta.Text) & """ " & _
                  "  AND c.cod_tipo_custo = '12' " & _
                  "  AND i.tipo = 'C'"
        If modMySQL.Consultar(pstrSQL, objRs, True, False) = True Then
            With objRs
                If .RecordCount > 0 Then
                    While Not .EOF
                        conta = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString()), "", .Fields("conta").Value.ToString)
                        cbxCredito.Items.Add(conta)
                        .MoveNext()
                    End While
                Else
                    cbxCredito.Text = ""
                End If
                If .State = adStateOpen Then .Close()
            End With
        End If

        ' A single candidate is selected automatically. With none or several, the user must pick.
        If cbxDebito.Items.Count = 1 Then cbxDebito.SelectedIndex = 0
        If cbxCredito.Items.Count = 1 Then cbxCredito.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Records the cost for the order, sub-order and account in the month of txtData_imob. If no
    ''' lan_custo row exists for that month, it inserts a header plus one debit and one credit item
    ''' for txtValor. Otherwise it sets the existing header and all of its items to the sum of
    ''' cad_material_unitizado for the order and account.
    ''' </summary>
    Private Sub LancarCusto()

        Dim objRs As New ADODB.Recordset
        Dim id_lan_custo As Integer
        Dim itExiste As Boolean = False

        pstrSQL = "SELECT id_lan_custo FROM lan_custo WHERE cod_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """ " & _
                  "  AND sub_ordem = """ & EscaparSQL(txtSub_ordem.Text) & """ " & _
                  "  AND conta = """ & EscaparSQL(cbxConta.Text) & """ " & _
                  "  AND cod_tipo_custo = '12' " & _
                  "  AND MONTH(data) = """ & EscaparSQL(Mid(txtData_imob.Text, 4, 2)) & """ " & _
                  "  AND YEAR(data) = """ & EscaparSQL(Microsoft.VisualBasic.Right(txtData_imob.Text, 4)) & """ "
        ' If the lookup fails, the method ends here and nothing is inserted or updated.
        If modMySQL.Consultar(pstrSQL, objRs, True, False) = False Then Exit Sub
        If objRs.RecordCount > 0 Then
            itExiste = True
            ' If several headers exist for the month, only the first one found is used.
            id_lan_custo = IIf(String.IsNullOrEmpty(objRs.Fields("id_lan_custo").Value.ToString()), "0", objRs.Fields("id_lan_custo").Value.ToString)
        End If
        If objRs.State = adStateOpen Then objRs.Close()

        If itExiste = False Then
            ' -----------------------------------------------
            ' :: INSERT lan_custo
            ' -----------------------------------------------
            pstrSQL = "INSERT INTO lan_custo SET "
            pstrSQL += "id_tipo_ordem = """ & EscaparSQL(txtId_tipo_ordem.Text) & """, "
            pstrSQL += "cod_ordem = """ & EscaparSQL(txtCod_ordem.Text) & """, "
            pstrSQL += "sub_ordem = """ & EscaparSQL(txtSub_ordem.Text) & """, "
            pstrSQL += "conta = """ & EscaparSQL(cbxConta.Text) & """, "
            pstrSQL += "titulo = """ & EscaparSQL(txtDescr_ordem.Text) & """, "
            pstrSQL += "cod_tipo_custo = '12', "
            pstrSQL += "data = """ & EscaparSQL(TratarData(txtData_imob.Text)) & """, "
            pstrSQL += "num_doc = """ & EscaparSQL(txtDocto.Text) & """, "
            ' CDbl parses with the current culture and the result is turned back into culture
            ' text, so where the decimal separator is a comma, "1234,5" becomes 1234.5 for the
            ' SQL.
            pstrSQL += "valor = """ & Replace(CDbl(txtValor.Text), ",", ".") & """, "
            ' Right(text, 7) takes the MM/yyyy tail of a dd/MM/yyyy text for the description.
            pstrSQL += "compl_hp = ""VALOR REFERENTE A UNITIZAÇÃO DO MÊS/ANO: " & EscaparSQL(Microsoft.VisualBasic.Right(txtData_imob.Text, 7)) & " ORDEM: " & EscaparSQL(txtCod_ordem.Text) & " SUBORDEM: " & EscaparSQL(txtSub_ordem.Text) & """, "
            pstrSQL += "lancto_contab_custo = 1, "
            pstrSQL += "lancto_manual = 0, "
            pstrSQL += "modelo_ordem = """ & EscaparSQL(modPrincipal.gstrModeloOrdem) & """, "
            ' The timestamp is formatted explicitly so MySQL receives yyyy-MM-dd HH:mm:ss whatever
            ' the user's culture.
            pstrSQL += "data_hora_usuario = """ & Strings.Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, "
            pstrSQL += "id_usuario = """ & usuario.id & """ "
            Executar(pstrSQL, True, 0, "")

            ' PEGO O NÚMERO DO LANÇAMENTO CORRETO
            id_lan_custo = getLastInsertID("lan_custo")
            ' getLastInsertID is read right after the insert. A result of 0 ends the method before
            ' any item rows are written.
            If id_lan_custo = 0 Then Exit Sub

            ' -----------------------------------------------
            ' :: INSERT lan_custo_item DÉBITO
            ' -----------------------------------------------
            pstrSQL = "INSERT INTO lan_custo_item SET "
            ' The debit and credit items carry the same value, and their accounts come from the
            ' lists filled by BuscarDebitoCredito.
            pstrSQL += "id_lan_custo     = """ & id_lan_custo & """, "
            pstrSQL += "cod_conta_contab = """ & EscaparSQL(cbxDebito.Text) & """, "
            pstrSQL += "tipo             = 'D', "
            pstrSQL += "valor            = """ & Replace(CDbl(txtValor.Text), ",", ".") & """, "
            pstrSQL += "modelo_ordem     = """ & EscaparSQL(modPrincipal.gstrModeloOrdem) & """ "
            Executar(pstrSQL, True, 0, "")

            ' -----------------------------------------------
            ' :: INSERT lan_custo_item CREDITO
            ' -----------------------------------------------
            pstrSQL = "INSERT INTO lan_custo_item SET "
            pstrSQL += "id_lan_custo     = """ & id_lan_custo & """, "
            pstrSQL += "cod_conta_contab = """ & EscaparSQL(cbxCredito.Text) & """, "
            pstrSQL += "tipo             = 'C', "
            pstrSQL += "valor            = """ & Replace(CDbl(txtValor.Text), ",", ".") & """, "
            pstrSQL += "modelo_ordem     = """ & EscaparSQL(modPrincipal.gstrModeloOrdem) & """ "
            Executar(pstrSQL, True, 0, "")
        Else
            ' -----------------------------------------------
            ' :: ACERTAR TOTAL DE ITENS NA UNITIZAÇÃO
            ' -----------------------------------------------
            pstrSQL = "SELECT SUM(valor) AS total FROM cad_material_unitizado WHERE id_ordem = """ & EscaparSQL(txtId_ordem.Text) & """  AND conta = """ & EscaparSQL(cbxConta.Text) & """ "
            modMySQL.Consultar(pstrSQL, objRs, True, False)
            Dim dblValor As Double
            If objRs.RecordCount > 0 Then
                dblValor = IIf(String.IsNullOrEmpty(objRs.Fields("total").Value.ToString()), 0, objRs.Fields("total").Value.ToString)
            Else
                dblValor = 0
            End If
            If objRs.State = adStateOpen Then objRs.Close()


            ' -----------------------------------------------
            ' :: ACERTAR TOTAL DE ITENS NA CAPA
            ' -----------------------------------------------
            pstrSQL = "UPDATE lan_custo SET valor = """ & Replace(dblValor, ",", ".") & """, " & _
                      "data_hora_usuario = """ & Strings.Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, " & _
                      "id_usuario = """ & usuario.id & """ " & _
                      "WHERE id_lan_custo = " & id_lan_custo
            Executar(pstrSQL, True, 0, "")

            ' There is no tipo filter, so every item of this header, debit and credit alike, takes
            ' the total.
            pstrSQL = "UPDATE lan_custo_item SET valor = """ & Replace(dblValor, ",", ".") & """ " & _
            "WHERE id_lan_custo = " & id_lan_custo
            Executar(pstrSQL, True, 0, "")

        End If

    End Sub

    Private Sub txtNomeUAR_LostFocus(sender As Object, e As EventArgs) Handles txtNomeUAR.LostFocus
        'IMPORTA DESCRIÇÃO PARA DESCRIÇÃO COMPLETA
        If Len(Trim(txtDescricao_completa.Text)) = 0 Then
            txtDescricao_completa.Text = txtNomeUAR.Text
        End If

    End Sub

    ''' <summary>
    ''' Replaces the local vida.cad_uar catalogue with the cad_uar table of the database named by
    ''' the integracao.bd.imob setting. The form is disabled and the wait form shown while this
    ''' runs.
    ''' </summary>
    Private Sub btAtualizarUAR_Click(sender As Object, e As EventArgs) Handles btAtualizarUAR.Click

        ' :: BUSCAR BASE DE DADOS
        Dim base As String
        base = getConfig("integracao.bd.imob", "")
        Me.Enabled = False
        AbrirFormAguarde("", Nothing)

        ' An empty setting stops before the delete, re-enabling the form and closing the wait
        ' form.
        If base.Length < 1 Then
            MsgBox("É necessário informar a propriedade integracao.bd.almox, para concluir o orçamento vinculado.", vbExclamation, modPrincipal.gstrTituloMensagem)
            Me.Enabled = True
            frmAguarde.Close()
            Exit Sub
        End If

        ' The catalogue is replaced wholesale: every row is deleted, then all rows of cad_uar in
        ' the integration database are copied. SELECT * requires both tables to have the same
        ' columns in the same order. Both run in one transaction: a failed copy rolls the
        ' delete back, and OPTIMIZE, which commits, comes after.
        Executar("START TRANSACTION;")
        pstrSQL = "DELETE FROM vida.cad_uar"
        Executar(pstrSQL, True, 0, "")

        ' Backticks inside the database name are doubled so the name stays one quoted identifier;
        ' for example a`b becomes `a``b`.
        pstrSQL = "INSERT INTO vida.cad_uar SELECT * FROM `" & Replace(base, "`", "``") & "`.cad_uar "
        If Executar(pstrSQL, True, 0, "") Then
            Executar("COMMIT;")
        Else
            Executar("ROLLBACK;")
        End If

        ' This runs whether the copy was committed or rolled back.
        pstrSQL = "OPTIMIZE TABLE vida.cad_uar"
        Executar(pstrSQL, True, 0, "")

        Me.Enabled = True
        frmAguarde.Close()

    End Sub

    Private Sub cbxConta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxConta.SelectedIndexChanged
        ' Choosing an account reloads the debit and credit lists, because their queries filter on
        ' cbxConta.Text.
        BuscarDebitoCredito()
    End Sub

End Class
