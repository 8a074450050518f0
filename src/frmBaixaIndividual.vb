Option Explicit On
Imports ADODB

''' <summary>
''' Edits one row of baixas_odd flagged individual = 1. The row is loaded by id or started blank,
''' and its order, UC, bem type, attribute, UAR, installation and modular-centre codes are filled by
''' typing, which runs lookups on LostFocus, or by search forms whose picks come back through public
''' BuscaDados* methods. Lookups can clear or disable other fields, so the order in which they run
''' decides what stays on screen.
''' </summary>
Public Class frmBaixaIndividual

       Dim pstrSQL As String = ""
       ''' <summary>
       ''' Target of the last frmCadPesquisa lookup ("uc" or "A2" to "A6"). Each lookup button sets
       ''' it before showing the search, and ExecutarEnabledChanged reads it only for
       ''' vida.cad_tabela picks, to know which attribute box receives the code.
       ''' </summary>
       Dim pstrAtributoOrigem As String = ""
       ''' <summary>
       ''' This field and the next four hold the cad_tabela table names for attributes A2 to A6,
       ''' copied from the selected cad_tipo_bem row by BuscaDadosBem. They are emptied on every
       ''' successful bem query and used only to filter the attribute search buttons.
       ''' </summary>
       Dim pstrTabelaA2 As String = ""
       Dim pstrTabelaA3 As String = ""
       Dim pstrTabelaA4 As String = ""
       Dim pstrTabelaA5 As String = ""
       Dim pstrTabelaA6 As String = ""
       ''' <summary>
       ''' Read from configuration once per form instance. Empty means no asset-register
       ''' integration: the patrimonial controls are hidden on load, the patrimonial number is not
       ''' required, and Salvar leaves registro_imob and num_patrimonial out of the statement.
       ''' Otherwise it is the database prefix used by LocalizarBem.
       ''' </summary>
       Dim lstrBancoImob As String = getConfig("integracao.bd.imob", "")

       ''' <summary>
       ''' Runs each time the form becomes enabled. If the shared frmCadPesquisa list still has a
       ''' selected row, the table that search reports picks which lookup gets the row. Each branch
       ''' reads fixed column positions of that row, so they must match the columns the search shows
       ''' for that table.
       ''' </summary>
       Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
           If Me.Enabled Then
               If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                   Dim tabela As Object = frmCadPesquisa.BuscarPrimeiraTabela()
                   If tabela = "baixas_odd" Then
                       BuscaDados(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                   ElseIf tabela = "cad_ordem" Then
                       ' Columns 1, 2 and 4 are order, sub-order and account, the same positions
                       ' btnPesOrdem asks frmPesquisaSimples to return.
                       BuscaDadosOrdem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(2).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(4).Text)
                   ElseIf tabela = "vida.cad_tipo_uc" Then
                       BuscaDadosUC(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                   ElseIf tabela = "vida.cad_tipo_bem" Then
                       ' Column 0 is passed as the UC code and column 1 as the bem code, matching
                       ' the two-table search set up by btnPesTipoBem.
                       BuscaDadosBem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text)
                   ElseIf tabela = "vida.cad_tabela" Then
                       ' The code in column 1 goes to whichever attribute box the last btnPesA*
                       ' click stored. A value outside "A2" to "A6" matches no case in
                       ' BuscaDadosAtributos, so nothing is filled.
                       BuscaDadosAtributos(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text, pstrAtributoOrigem)
                   ElseIf tabela = "vida.cad_uar" Then
                       BuscaDadosUAR(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                   ElseIf tabela = "cad_tipo_instalacao" Then
                       BuscaDadosInstalacao(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                   ElseIf tabela = "vida.cad_cm1" Then
                       ' The modular-centre branches write the returned description directly; the
                       ' code box itself is not changed here.
                       txtDescriCM1.Text = BuscaDadosCentroModular(1, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                   ElseIf tabela = "vida.cad_cm2" Then
                       txtDescriCM2.Text = BuscaDadosCentroModular(2, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                   ElseIf tabela = "vida.cad_cm3" Then
                       txtDescriCM3.Text = BuscaDadosCentroModular(3, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                   Else
                       MsgBox("Pesquisa não econtrada", MsgBoxStyle.Exclamation, gstrTituloMensagem)
                   End If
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
		' Opens the generic search over baixas_odd limited to individual rows, newest id first.
		' Column 0 (the id) is handed back by calling this form's public BuscaDados by name.
		Dim oPesquisa As New frmPesquisaSimples()

		oPesquisa.p1FormOrigem = Me
		oPesquisa.p2MetodoOrigem = "BuscaDados"
		oPesquisa.p3Tabela = "baixas_odd"
		oPesquisa.p4CriterioOpcional = " individual = 1 "
		oPesquisa.p5OrdemListagem = "id DESC"
		oPesquisa.p6Colunas = modPesquisa.p6BaixaODD
		oPesquisa.p7ColunasLista = modPesquisa.p7BaixaODD
		oPesquisa.p8ColunasFiltro = modPesquisa.p8BaixaODD
           oPesquisa.p10ColunasRetorno = "0"
		oPesquisa.Show(Me)
	End Sub

	Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Each ValidarCampoObrigatorio call checks one control. MostrarCamposNaoPreenchidos then
	''' decides whether Salvar runs, so Salvar is reached only through this function. The
	''' patrimonial number is required only when the integration database is configured. btSalvar
	''' ignores the returned flag.
	''' </summary>
	Private Function ValidarForm()

           If lstrBancoImob <> "" Then
               ValidarCampoObrigatorio(txtNumeroPatrimonial, "O Número Patrimonial deve ser informado", "")
           End If
           ValidarCampoObrigatorio(txtCod_ordem, "Código da ordem deve ser informada ", "")
		ValidarCampoObrigatorio(txtSub_ordem, "Sub Ordem deve ser informada", "")
           ValidarCampoObrigatorio(cbxConta, "Conta deve ser informada", "")
		' Quantidade que não é número conta como não informada.
		If Not IsNumeric(txtQtdade.Text) Then txtQtdade.Text = ""
		ValidarCampoObrigatorio(txtQtdade, "Quantidade deve ser informada", ".,")
		ValidarCampoObrigatorio(txtCod_tipo_uc, "Tipo de UC deve ser informado", "")
		ValidarCampoObrigatorio(txtCod_tipo_bem, "Tipo de Bem deve ser informado", "")

		Dim lresultado = MostrarCamposNaoPreenchidos()
		If lresultado Then
			Salvar()
		End If

		Return lresultado
	End Function

	''' <summary>
	''' Builds one statement in the column = value form for both insert and update. Empty optional
	''' codes become NULL, empty attribute codes "00", empty attribute descriptions a single space,
	''' and empty modular-centre ids the unquoted number 9. Example: txtA3 blank and txtDescri_a3
	''' blank gives a3 = "00", descricao_a3 = " ".
	''' </summary>
	Private Sub Salvar()
		Dim lrs As New ADODB.Recordset
		Dim lstrMes As String = getConfig("MES_CONTABIL", "")
		Dim lstrAno As String = getConfig("ANO_CONTABIL", "")

		If Len(Trim(txtIdBaixa.Text)) = 0 Then
               pstrSQL = "INSERT INTO baixas_odd SET "
           Else
               pstrSQL = "UPDATE baixas_odd SET "
           End If

           ' With no integration configured, these two columns are omitted, so an update leaves
           ' whatever they already hold untouched.
           If lstrBancoImob <> "" Then
               pstrSQL &= "registro_imob = """ & EscaparTexto(txtRegistroImob.Text) & """, "
               pstrSQL &= "num_patrimonial = """ & EscaparTexto(txtNumeroPatrimonial.Text) & """, "
           End If

           pstrSQL &= "cod_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """, "
		pstrSQL &= "sub_ordem = """ & EscaparTexto(txtSub_ordem.Text) & """, "
           pstrSQL &= "conta = """ & EscaparTexto(cbxConta.Text) & """, "
		pstrSQL &= "titulo = """ & EscaparTexto(txtDescr_ordem.Text) & """, "
           ' CDbl parses with the current culture, and converting back to text and swapping comma
           ' for dot yields a SQL decimal. Example: "1.234,50" under a comma-decimal culture
           ' becomes 1234.5, then "1234,5", then "1234.5".
           pstrSQL &= "qtdade = """ & Replace(CDbl(txtQtdade.Text), ",", ".") & """, "
           ' IIf evaluates both branches, so EscaparTexto also runs for empty input; only the
           ' chosen text is used. A whitespace-only code counts as empty because of Trim and is
           ' stored as unquoted NULL.
           pstrSQL &= "tipo_uc = " & IIf(Len(Trim(txtCod_tipo_uc.Text)) = 0, "NULL", """" & EscaparTexto(txtCod_tipo_uc.Text) & """") & ", "
           pstrSQL &= "descricao_uc = """ & EscaparTexto(txtDescri_uc.Text) & """, "
           pstrSQL &= "tipo_bem = " & IIf(Len(Trim(txtCod_tipo_bem.Text)) = 0, "NULL", """" & EscaparTexto(txtCod_tipo_bem.Text) & """") & ", "
           pstrSQL &= "descricao_bem = """ & EscaparTexto(txtDescri_bem.Text) & """, "
           ' Blank attribute codes are saved as "00". On reload, BuscaDados sees a non-empty "00"
           ' and looks up code 0.
           pstrSQL &= "a2 = " & IIf(Len(Trim(txtA2.Text)) = 0, """00""", """" & EscaparTexto(txtA2.Text) & """") & ", "
           pstrSQL &= "descricao_a2 = " & IIf(Len(Trim(txtDescri_a2.Text)) = 0, """ """, """" & EscaparTexto(txtDescri_a2.Text) & """") & ", "
           pstrSQL &= "a3 = " & IIf(Len(Trim(txtA3.Text)) = 0, """00""", """" & EscaparTexto(txtA3.Text) & """") & ", "
           pstrSQL &= "descricao_a3 = " & IIf(Len(Trim(txtDescri_a3.Text)) = 0, """ """, """" & EscaparTexto(txtDescri_a3.Text) & """") & ", "
           pstrSQL &= "a4 = " & IIf(Len(Trim(txtA4.Text)) = 0, """00""", """" & EscaparTexto(txtA4.Text) & """") & ", "
           pstrSQL &= "descricao_a4 = " & IIf(Len(Trim(txtDescri_a4.Text)) = 0, """ """, """" & EscaparTexto(txtDescri_a4.Text) & """") & ", "
           pstrSQL &= "a5 = " & IIf(Len(Trim(txtA5.Text)) = 0, """00""", """" & EscaparTexto(txtA5.Text) & """") & ", "
           pstrSQL &= "descricao_a5 = " & IIf(Len(Trim(txtDescri_a5.Text)) = 0, """ """, """" & EscaparTexto(txtDescri_a5.Text) & """") & ", "
           pstrSQL &= "a6 = " & IIf(Len(Trim(txtA6.Text)) = 0, """00""", """" & EscaparTexto(txtA6.Text) & """") & ", "
           pstrSQL &= "descricao_a6 = " & IIf(Len(Trim(txtDescri_a6.Text)) = 0, """ """, """" & EscaparTexto(txtDescri_a6.Text) & """") & ", "
           pstrSQL &= "id_uar = " & IIf(Len(Trim(txtId_uar.Text)) = 0, "NULL", """" & EscaparTexto(txtId_uar.Text) & """") & ", "
           pstrSQL &= "descricao_uar = """ & EscaparTexto(txtDescri_uar.Text) & """, "
           pstrSQL &= "id_tipo_instalacao = " & IIf(Len(Trim(txtId_tipo_instalacao.Text)) = 0, "NULL", """" & EscaparTexto(txtId_tipo_instalacao.Text) & """") & ", "
           ' Unlike the other defaults, the modular-centre fallback 9 is written unquoted.
           ' Disabled centres are emptied by ControlarCentroModular, so they are saved as 9.
           pstrSQL &= "id_cm1 = " & IIf(Len(Trim(txtCM1.Text)) = 0, "9", """" & EscaparTexto(txtCM1.Text) & """") & ", "
           pstrSQL &= "id_cm2 = " & IIf(Len(Trim(txtCM2.Text)) = 0, "9", """" & EscaparTexto(txtCM2.Text) & """") & ", "
		pstrSQL &= "id_cm3 = " & IIf(Len(Trim(txtCM3.Text)) = 0, "9", """" & EscaparTexto(txtCM3.Text) & """") & ", "

		' This flag is what the btPesquisar filter individual = 1 relies on to list rows created
		' here.
		pstrSQL &= "individual = '1', "
           pstrSQL &= "mes = '" & lstrMes & "', "
           pstrSQL &= "ano = '" & lstrAno & "', "
		' data comes from the database server's date, while data_hora_usuario comes from this
		' machine's clock. The two can disagree around midnight or with clock skew.
		pstrSQL &= "data = CURRENT_DATE, "
		pstrSQL &= "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
           ' The last column has no trailing comma, so the optional WHERE clause can follow
           ' directly.
           pstrSQL &= "id_usuario = """ & usuario.id & """ "

		If Len(Trim(txtIdBaixa.Text)) > 0 Then
			pstrSQL &= "WHERE id = """ & txtIdBaixa.Text & """ "
		End If

           Executar(pstrSQL, True, 0, "")
           ' Clearing right after Executar returns means the next save with a blank id becomes a
           ' new insert.
           LimparCamposLocal()

	End Sub

	''' <summary>
	''' Prepares text for a double-quoted SQL literal: backslashes are doubled, then double quotes
	''' are doubled. Example: a\"b becomes a\\""b. Appending "" turns Nothing into an empty string
	''' before Replace.
	''' </summary>
	Private Function EscaparTexto(ByVal astrValor As String) As String
		Return Replace(Replace(astrValor & "", "\", "\\"), """", """""")
	End Function

	Private Sub LimparCamposLocal()
		' After the generic clear, IniciarValores puts the dependent fields back into their locked
		' starting state.
		LimparCamposDoForm(Me, txtCod_ordem)
		IniciarValores()
	End Sub

	''' <summary>
	''' Starts the attribute boxes and their buttons as disabled and empty, clears the modular
	''' centres and empties the account list. Attributes are re-enabled only by BuscaDadosBem,
	''' modular centres only by BuscaDadosInstalacao, and accounts are refilled only by
	''' PreencherComboConta.
	''' </summary>
	Private Sub IniciarValores()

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

		ControlarCentroModular(False)

           cbxConta.Items.Clear()

	End Sub

	''' <summary>
	''' Loads one baixa by id and replays the dependent lookups to restore descriptions and enabled
	''' states. The order matters because several lookups clear other fields: BuscaDadosOrdem
	''' overwrites the title, installation and modular centres, BuscaDadosUC clears the bem type and
	''' attributes, and BuscaDadosBem clears the attributes. Each saved value is therefore read back
	''' after the lookup that would erase it.
	''' </summary>
	Public Sub BuscaDados(ByVal aintId As Integer)
		Dim lrs As New ADODB.Recordset

           pstrSQL = "SELECT * FROM baixas_odd WHERE id = " & aintId
		If Consultar(pstrSQL, lrs, True, False) Then
			With lrs
                   If .RecordCount > 0 Then
                       txtNumeroPatrimonial.Text = IIf(String.IsNullOrEmpty(.Fields("num_patrimonial").Value.ToString()), "", .Fields("num_patrimonial").Value.ToString())
                       txtRegistroImob.Text = IIf(String.IsNullOrEmpty(.Fields("registro_imob").Value.ToString()), "", .Fields("registro_imob").Value.ToString())
                       txtIdBaixa.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString()), "", .Fields("id").Value.ToString()), "######", True)
					txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString()), "", .Fields("cod_ordem").Value.ToString())
					txtSub_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString()), "", .Fields("sub_ordem").Value.ToString())
                       cbxConta.Text = IIf(String.IsNullOrEmpty(.Fields("conta").Value.ToString()), "", .Fields("conta").Value.ToString())

                       ' Runs before titulo and the cad_ordem-derived fields are read back from
                       ' the baixa. The values it puts in from cad_ordem are then replaced by what
                       ' the baixa saved, while it still refills the account list.
                       BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text, cbxConta.Text)

                       txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("titulo").Value.ToString()), "", .Fields("titulo").Value.ToString())
                       ' The "standard" named format adds thousands separators and two decimals
                       ' under the current culture, for example 1234.5 becomes 1,234.50 in en-US.
                       txtQtdade.Text = Format(IIf(String.IsNullOrEmpty(.Fields("qtdade").Value.ToString()), "", .Fields("qtdade").Value.ToString()), "standard")
					txtId_tipo_instalacao.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_instalacao").Value.ToString()), "", .Fields("id_tipo_instalacao").Value.ToString)
					txtCM1.Text = IIf(String.IsNullOrEmpty(.Fields("id_cm1").Value.ToString()), "", .Fields("id_cm1").Value.ToString)
					txtCM2.Text = IIf(String.IsNullOrEmpty(.Fields("id_cm2").Value.ToString()), "", .Fields("id_cm2").Value.ToString)
					txtCM3.Text = IIf(String.IsNullOrEmpty(.Fields("id_cm3").Value.ToString()), "", .Fields("id_cm3").Value.ToString)

					txtCod_tipo_uc.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_uc").Value.ToString()), "", .Fields("tipo_uc").Value.ToString)
					If (Len(Trim(txtCod_tipo_uc.Text)) > 0) Then
						BuscaDadosUC(txtCod_tipo_uc.Text)
					End If

					' Read only after BuscaDadosUC, because a successful UC lookup blanks the bem
					' type.
					txtCod_tipo_bem.Text = IIf(String.IsNullOrEmpty(.Fields("tipo_bem").Value.ToString()), "", .Fields("tipo_bem").Value.ToString)
                       If (Len(Trim(txtCod_tipo_bem.Text)) > 0) Then
                           ' Uses txtCod_tipo_uc as just written by BuscaDadosUC, which may have
                           ' normalised it to the stored code.
                           BuscaDadosBem(txtCod_tipo_uc.Text, txtCod_tipo_bem.Text)
                       End If

                       ' Attributes are read after BuscaDadosBem, which clears all five boxes and
                       ' enables only those whose table exists in cad_tabela.
                       txtA2.Text = IIf(String.IsNullOrEmpty(.Fields("a2").Value.ToString()), "", .Fields("a2").Value.ToString)
                       If (Len(Trim(txtA2.Text)) > 0) Then
                           ' Text goes to an Integer parameter, so "00" is looked up as code 0. If
                           ' no row matches, only the description is cleared and the code text
                           ' stays.
                           BuscaDadosAtributos(txtA2.Text, "A2")
                       End If

                       txtA3.Text = IIf(String.IsNullOrEmpty(.Fields("a3").Value.ToString()), "", .Fields("a3").Value.ToString)
                       If (Len(Trim(txtA3.Text)) > 0) Then
                           BuscaDadosAtributos(txtA3.Text, "A3")
                       End If

                       txtA4.Text = IIf(String.IsNullOrEmpty(.Fields("a4").Value.ToString()), "", .Fields("a4").Value.ToString)
                       If (Len(Trim(txtA4.Text)) > 0) Then
                           BuscaDadosAtributos(txtA4.Text, "A4")
                       End If

                       txtA5.Text = IIf(String.IsNullOrEmpty(.Fields("a5").Value.ToString()), "", .Fields("a5").Value.ToString)
                       If (Len(Trim(txtA5.Text)) > 0) Then
                           BuscaDadosAtributos(txtA5.Text, "A5")
                       End If

                       txtA6.Text = IIf(String.IsNullOrEmpty(.Fields("a6").Value.ToString()), "", .Fields("a6").Value.ToString)
                       If (Len(Trim(txtA6.Text)) > 0) Then
                           BuscaDadosAtributos(txtA6.Text, "A6")
                       End If

                       txtId_uar.Text = IIf(String.IsNullOrEmpty(.Fields("id_uar").Value.ToString()), "", .Fields("id_uar").Value.ToString())
                       ' BuscaDadosInstalacao clears the modular-centre boxes when the
                       ' installation type does not start with 2 or 3. The lookups below then find
                       ' them empty and are skipped.
                       If (Len(Trim(txtId_tipo_instalacao.Text)) > 0) Then
                           BuscaDadosInstalacao(txtId_tipo_instalacao.Text)
                       End If

                       If (Len(Trim(txtCM1.Text)) > 0) Then
                           txtDescriCM1.Text = BuscaDadosCentroModular(1, txtCM1.Text)
                       End If
                       If (Len(Trim(txtCM2.Text)) > 0) Then
                           txtDescriCM2.Text = BuscaDadosCentroModular(2, txtCM2.Text)
                       End If
                       If (Len(Trim(txtCM3.Text)) > 0) Then
                           txtDescriCM3.Text = BuscaDadosCentroModular(3, txtCM3.Text)
                       End If

                       ' The UAR lookup is last because BuscaDadosUAR filters by the UC code in
                       ' txtCod_tipo_uc, which must already be loaded.
                       If (Len(Trim(txtId_uar.Text)) > 0) Then
                           BuscaDadosUAR(txtId_uar.Text)
                       End If

                   End If
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
			End With
		End If
	End Sub

	''' <summary>
	''' Acts only when a baixa is loaded and the user confirms. The id text from BuscaDados is
	''' placed unquoted in the DELETE, and the form is then cleared.
	''' </summary>
	Private Sub Excluir()
		Dim lrs As New ADODB.Recordset
		If Len(Trim(txtIdBaixa.Text)) <> 0 Then
			If MsgBox("Tem certeza de que deseja excluir a baixa?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.Yes Then
				pstrSQL = "DELETE FROM baixas_odd "
				pstrSQL &= "WHERE id = " & txtIdBaixa.Text

				Executar(pstrSQL, True, 0, "")
				LimparCamposLocal()
			End If
		End If
	End Sub

	''' <summary>
	''' = binds tighter than And, so each test reads e.Control And (e.KeyCode = key), giving Ctrl+N
	''' new, Ctrl+S save, Ctrl+E delete and Ctrl+L search; Escape closes the form.
	''' </summary>
	Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

	Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Every typed character reaching this handler is upper-cased, descriptions included. Text
		' pasted from the clipboard is not converted, because only the typed KeyChar is changed.
		e.KeyChar = e.KeyChar.ToString().ToUpper()
	End Sub

	Private Sub frmBaixaIndividual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		IniciarValores()

           ' Without the integration database, the patrimonial number can be neither searched nor
           ' shown.
           If lstrBancoImob = "" Then
               txtNumeroPatrimonial.Visible = False
               btNumeroPatrimonial.Visible = False
               lbNumeroPatrimonial.Visible = False
           End If
	End Sub

	Private Sub btnPesTipoUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoUC.Click
		' Prepares the shared search for UC types; the pick returns through ExecutarEnabledChanged
		' once this form is enabled again.
		frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc", "", "", "")
           pstrAtributoOrigem = "uc"
		frmCadPesquisa.Show(Me)
	End Sub

	''' <summary>
	''' Looks up a UC type by numeric code. On a hit, the bem type and all five attributes are
	''' cleared and disabled, because they depend on the UC. The pstrTabela names are not reset
	''' here. Whenever the query runs, the bem type is cleared, whether found or not; on a miss, the
	''' UC description is also cleared.
	''' </summary>
	Public Sub BuscaDadosUC(ByVal aintId As Integer)
		Dim lrs As New ADODB.Recordset

		pstrSQL = "SELECT * FROM vida.cad_tipo_uc WHERE cod_tipo_uc = """ & aintId & """ "
		If Consultar(pstrSQL, lrs, True, False) Then
			With lrs
				If .RecordCount > 0 Then
                       ' An empty stored code falls back to "0" rather than blank.
                       txtCod_tipo_uc.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_uc").Value.ToString()), "0", .Fields("cod_tipo_uc").Value.ToString())
                       txtDescri_uc.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString())
					txtCod_tipo_bem.Text = ""
					txtDescri_bem.Text = ""

					txtA2.Text = ""
					txtDescri_a2.Text = ""
					btPesA2.Enabled = False
					txtA2.Enabled = False

					txtA3.Text = ""
					txtDescri_a3.Text = ""
					btPesA3.Enabled = False
					txtA3.Enabled = False

					txtA4.Text = ""
					txtDescri_a4.Text = ""
					btPesA4.Enabled = False
					txtA4.Enabled = False

					txtA5.Text = ""
					txtDescri_a5.Text = ""
					btPesA5.Enabled = False
					txtA5.Enabled = False

					txtA6.Text = ""
					txtDescri_a6.Text = ""
					btPesA6.Enabled = False
					txtA6.Enabled = False
				Else
					txtDescri_uc.Text = ""
				End If
				txtCod_tipo_bem.Text = ""
				txtDescri_bem.Text = ""
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
			End With
           End If
	End Sub

	Private Sub txtId_tipo_uc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_uc.LostFocus
		Dim intCodigo As Integer
		' Only text that parses as an Integer triggers the lookup. Anything else, such as "12A",
		' clears the UC description and the bem type without querying.
		If (Len(Trim(txtCod_tipo_uc.Text)) > 0) AndAlso Integer.TryParse(txtCod_tipo_uc.Text, intCodigo) Then
			BuscaDadosUC(intCodigo)
		Else
			txtDescri_uc.Text = ""
			txtCod_tipo_bem.Text = ""
			txtDescri_bem.Text = ""
		End If
	End Sub

	Private Sub btnPesTipoBem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoBem.Click
		' The bem search is limited to the current UC code. Its pick comes back through
		' ExecutarEnabledChanged as UC in column 0 and bem in column 1.
		frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_bem, vida.cad_tipo_uc", "b.cod_tipo_uc = """ & EscaparTexto(txtCod_tipo_uc.Text) & """", "a.cod_tipo_uc = b.cod_tipo_uc", " a.cod_tipo_bem ")
		frmCadPesquisa.Show(Me)
	End Sub

	''' <summary>
	''' The bem type is keyed by both its code and the UC code. The table names are reset once the
	''' query succeeds, so a miss leaves all five empty and the attribute buttons then search for
	''' tabela "". A hit loads the table names, clears all attribute values and lets
	''' ControlarCamposAtributos enable each box.
	''' </summary>
	Public Sub BuscaDadosBem(ByVal astrCod_uc As String, ByVal astrCod_bem As String)
		Dim lrs As New ADODB.Recordset

           pstrSQL = "SELECT * FROM vida.cad_tipo_bem WHERE cod_tipo_bem = """ & EscaparTexto(astrCod_bem) & """ AND cod_tipo_uc = """ & EscaparTexto(astrCod_uc) & """ "
		If Consultar(pstrSQL, lrs, True, False) Then
			pstrTabelaA2 = ""
			pstrTabelaA3 = ""
			pstrTabelaA4 = ""
			pstrTabelaA5 = ""
			pstrTabelaA6 = ""

			With lrs
				If .RecordCount > 0 Then
                       txtCod_tipo_bem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_tipo_bem").Value.ToString()), "0", .Fields("cod_tipo_bem").Value.ToString())
                       txtDescri_bem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString())

                       pstrTabelaA2 = IIf(String.IsNullOrEmpty(.Fields("a2").Value.ToString()), "", .Fields("a2").Value.ToString())
                       pstrTabelaA3 = IIf(String.IsNullOrEmpty(.Fields("a3").Value.ToString()), "", .Fields("a3").Value.ToString())
                       pstrTabelaA4 = IIf(String.IsNullOrEmpty(.Fields("a4").Value.ToString()), "", .Fields("a4").Value.ToString())
                       pstrTabelaA5 = IIf(String.IsNullOrEmpty(.Fields("a5").Value.ToString()), "", .Fields("a5").Value.ToString())
                       pstrTabelaA6 = IIf(String.IsNullOrEmpty(.Fields("a6").Value.ToString()), "", .Fields("a6").Value.ToString())

                       txtA2.Text = ""
                       txtDescri_a2.Text = ""
                       txtA3.Text = ""
                       txtDescri_a3.Text = ""
                       txtA4.Text = ""
                       txtDescri_a4.Text = ""
                       txtA5.Text = ""
                       txtDescri_a5.Text = ""
                       txtA6.Text = ""
                       txtDescri_a6.Text = ""

                       ' Each call runs its own cad_tabela query. An attribute is usable only when
                       ' the table named in the bem row has at least one entry.
                       ControlarCamposAtributos(txtA2, txtDescri_a2, btPesA2, pstrTabelaA2)
                       ControlarCamposAtributos(txtA3, txtDescri_a3, btPesA3, pstrTabelaA3)
                       ControlarCamposAtributos(txtA4, txtDescri_a4, btPesA4, pstrTabelaA4)
                       ControlarCamposAtributos(txtA5, txtDescri_a5, btPesA5, pstrTabelaA5)
                       ControlarCamposAtributos(txtA6, txtDescri_a6, btPesA6, pstrTabelaA6)

                   Else
                       txtDescri_bem.Text = ""
                   End If
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
               End With
           End If
	End Sub

       ''' <summary>
       ''' Enables the code box and its button when cad_tabela has rows for the given table name,
       ''' and disables them otherwise. The description box is accepted but not used. If Consultar
       ''' reports failure, the enabled state is left as it was.
       ''' </summary>
       Private Sub ControlarCamposAtributos(ByVal atxtCodigo As TextBox, ByVal atxtDescricao As TextBox, ByVal abtnBotao As Button, Optional ByVal astrVariavel As String = "")
           Dim lrs As New ADODB.Recordset

           'Verifica se realmente esta ativo o atributo pela tabela cad_tabela
           pstrSQL = "SELECT * FROM vida.cad_tabela WHERE tabela = """ & EscaparTexto(astrVariavel) & """ "
           If Consultar(pstrSQL, lrs, True, False) Then
               With lrs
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

	Private Sub txtId_tipo_bem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_bem.LostFocus
		If (Len(Trim(txtCod_tipo_bem.Text)) > 0) Then
			' Reads the UC box too, because bem codes are unique only within a UC.
			BuscaDadosBem(txtCod_tipo_uc.Text, txtCod_tipo_bem.Text)
		Else
			txtDescri_bem.Text = ""
		End If
	End Sub

	''' <summary>
	''' The table name comes from LocalizarTabela using the attribute's last character. Example:
	''' "A4" gives Right = "4", converted to Integer 4, which reads column a4 of the current bem
	''' row. A hit fills code and description; a miss clears only the description.
	''' </summary>
	Public Sub BuscaDadosAtributos(ByVal aintCodigo As Integer, ByVal astrAtributo As String)
		Dim lrs As New ADODB.Recordset

		pstrSQL = "SELECT * FROM vida.cad_tabela WHERE codigo = " & aintCodigo & "   AND tabela = """ & EscaparTexto(LocalizarTabela(Microsoft.VisualBasic.Right(astrAtributo, 1))) & """ "
		If Consultar(pstrSQL, lrs, True, False) Then
			With lrs
                   If .RecordCount > 0 Then
                       Dim lcodigo As String = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString()), "", .Fields("codigo").Value.ToString())
					Dim ldescricao As String = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString())
					Select Case astrAtributo
						Case "A2"
							txtA2.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString()), "", .Fields("codigo").Value.ToString())
							txtDescri_a2.Text = ldescricao
						Case "A3"
							txtA3.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString()), "", .Fields("codigo").Value.ToString())
							txtDescri_a3.Text = ldescricao
						Case "A4"
							txtA4.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString()), "", .Fields("codigo").Value.ToString())
							txtDescri_a4.Text = ldescricao
						Case "A5"
							txtA5.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString()), "", .Fields("codigo").Value.ToString())
							txtDescri_a5.Text = ldescricao
						Case "A6"
							txtA6.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString()), "", .Fields("codigo").Value.ToString())
							txtDescri_a6.Text = ldescricao
					End Select
                   Else
                       Select Case astrAtributo
                           Case "A2"
                               txtDescri_a2.Text = ""
                           Case "A3"
                               txtDescri_a3.Text = ""
                           Case "A4"
                               txtDescri_a4.Text = ""
                           Case "A5"
                               txtDescri_a5.Text = ""
                           Case "A6"
                               txtDescri_a6.Text = ""
                       End Select
                   End If
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
               End With
           End If
	End Sub

	''' <summary>
	''' Reads column a plus the number (quoted with backticks) from the cad_tipo_bem row chosen by
	''' the current bem and UC boxes, not from the pstrTabela fields. It returns "" when the query
	''' fails, finds no row or throws while reading; exceptions are logged with the SQL. Appending
	''' "" makes a DBNull value an empty string.
	''' </summary>
	Private Function LocalizarTabela(Atributo As Integer) As String
		Dim lrs As New ADODB.Recordset

		pstrSQL = "SELECT `a" & Atributo & "` FROM vida.cad_tipo_bem WHERE cod_tipo_bem = """ & EscaparTexto(txtCod_tipo_bem.Text) & """   AND cod_tipo_uc = """ & EscaparTexto(txtCod_tipo_uc.Text) & """ "
		If Consultar(pstrSQL, lrs, True, False) Then
			If lrs.RecordCount > 0 Then
				Try
					LocalizarTabela = lrs.Fields("a" & Atributo).Value & ""
				Catch ex As Exception
					LocalizarTabela = ""
					GravaErro(ex.Message, pstrSQL)
				End Try
			Else
				LocalizarTabela = ""
			End If
			If lrs.State = ADODB.ObjectStateEnum.adStateOpen Then lrs.Close()
		Else
			LocalizarTabela = ""
		End If
	End Function

	Private Sub btnPesA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA2.Click
		' Lists only entries of the table recorded for A2 and stores "A2" as the target, so the
		' pick is routed back into txtA2. The A3 to A6 handlers below follow the same pattern with
		' their own table name and target.
		frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA2) & """ ", "", "")
		pstrAtributoOrigem = "A2"
		frmCadPesquisa.Show(Me)
	End Sub

	Private Sub btnPesA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA3.Click
		frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA3) & """ ", "", "")
		pstrAtributoOrigem = "A3"
		frmCadPesquisa.Show(Me)
	End Sub

	Private Sub btnPesA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA4.Click
		frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA4) & """ ", "", "")
		pstrAtributoOrigem = "A4"
		frmCadPesquisa.Show(Me)
	End Sub

	Private Sub btnPesA5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA5.Click
		frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA5) & """ ", "", "")
		pstrAtributoOrigem = "A5"
		frmCadPesquisa.Show(Me)
	End Sub

	Private Sub btnPesA6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA6.Click
		frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA6) & """ ", "", "")
		pstrAtributoOrigem = "A6"
		frmCadPesquisa.Show(Me)
	End Sub

	Private Sub txtA2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA2.LostFocus
		Dim intCodigo As Integer
		' A code that is not a whole number clears only the description; the typed code is kept.
		' The A3 to A6 handlers behave the same.
		If (Len(Trim(txtA2.Text)) > 0) AndAlso Integer.TryParse(txtA2.Text, intCodigo) Then
			BuscaDadosAtributos(intCodigo, "A2")
		Else
			txtDescri_a2.Text = ""
		End If
	End Sub

	Private Sub txtA3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA3.LostFocus
		Dim intCodigo As Integer
		If (Len(Trim(txtA3.Text)) > 0) AndAlso Integer.TryParse(txtA3.Text, intCodigo) Then
			BuscaDadosAtributos(intCodigo, "A3")
		Else
			txtDescri_a3.Text = ""
		End If
	End Sub

	Private Sub txtA4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA4.LostFocus
		Dim intCodigo As Integer
		If (Len(Trim(txtA4.Text)) > 0) AndAlso Integer.TryParse(txtA4.Text, intCodigo) Then
			BuscaDadosAtributos(intCodigo, "A4")
		Else
			txtDescri_a4.Text = ""
		End If
	End Sub

	Private Sub txtA5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA5.LostFocus
		Dim intCodigo As Integer
		If (Len(Trim(txtA5.Text)) > 0) AndAlso Integer.TryParse(txtA5.Text, intCodigo) Then
			BuscaDadosAtributos(intCodigo, "A5")
		Else
			txtDescri_a5.Text = ""
		End If
	End Sub

	Private Sub txtA6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA6.LostFocus
		Dim intCodigo As Integer
		If (Len(Trim(txtA6.Text)) > 0) AndAlso Integer.TryParse(txtA6.Text, intCodigo) Then
			BuscaDadosAtributos(intCodigo, "A6")
		Else
			txtDescri_a6.Text = ""
		End If
       End Sub

       Private Sub btnPesOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesOrdem.Click
           'Abertura do form de pesquisa padrão passando uma string com os atributos para a seleção
           Dim oPesquisa As New frmPesquisaSimples()

           ' Searches orders of the current order model, newest first. Columns 1, 2 and 4 are
           ' returned to BuscaDadosOrdem as order, sub-order and account, in that argument order.
           oPesquisa.p1FormOrigem = Me
           oPesquisa.p2MetodoOrigem = "BuscaDadosOrdem"
           oPesquisa.p3Tabela = "cad_ordem"
           oPesquisa.p4CriterioOpcional = " modelo_ordem = """ & modPrincipal.gstrModeloOrdem & """ "
           oPesquisa.p5OrdemListagem = "id_ordem DESC"
           oPesquisa.p6Colunas = modPesquisa.p6EspelhoSimplesComACOC
           oPesquisa.p7ColunasLista = modPesquisa.p7EspelhoSimplesComACOC
           oPesquisa.p8ColunasFiltro = modPesquisa.p8EspelhoSimplesComACOC
           oPesquisa.p10ColunasRetorno = "1,2,4"
           oPesquisa.Show(Me)
       End Sub

       ''' <summary>
       ''' An empty account adds no account filter, so with several accounts per order the row
       ''' Consultar yields first is used. PreencherComboConta must run after the order boxes are
       ''' set, since it reads them, and before cbxConta.Text, since it empties the list. The
       ''' installation lookup runs before the modular-centre descriptions because it may clear
       ''' those boxes. On a miss only the title is cleared.
       ''' </summary>
       Public Sub BuscaDadosOrdem(ByVal ordem As String, ByVal sub_ordem As String, Optional ByVal conta As String = "")

           Dim lrs As New ADODB.Recordset
           pstrSQL = "SELECT id_ordem, cod_ordem, cod_conta, sub_ordem, descricao, id_tipo_ordem, id_tipo_instalacao, cm1, cm2, cm3 "
           pstrSQL &= "FROM cad_ordem "
           pstrSQL &= "WHERE cod_ordem = """ & EscaparTexto(ordem) & """ "
           pstrSQL &= "  AND sub_ordem = """ & EscaparTexto(sub_ordem) & """ "

           If conta.Length > 0 Then
               pstrSQL &= "  AND cod_conta = """ & EscaparTexto(conta) & """ "
           End If

           pstrSQL &= "  AND modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ "

           If Consultar(pstrSQL, lrs, True, False) Then
               With lrs
                   If .RecordCount > 0 Then
                       ' An empty stored order code falls back to "0".
                       txtCod_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_ordem").Value.ToString()), "0", .Fields("cod_ordem").Value.ToString())
                       txtSub_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString()), "", .Fields("sub_ordem").Value.ToString())
                       PreencherComboConta()
                       cbxConta.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", .Fields("cod_conta").Value.ToString())
                       txtDescr_ordem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString())
                       txtId_tipo_instalacao.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_instalacao").Value.ToString()), "", .Fields("id_tipo_instalacao").Value.ToString)
                       txtCM1.Text = IIf(String.IsNullOrEmpty(.Fields("cm1").Value.ToString()), "", .Fields("cm1").Value.ToString)
                       txtCM2.Text = IIf(String.IsNullOrEmpty(.Fields("cm2").Value.ToString()), "", .Fields("cm2").Value.ToString)
                       txtCM3.Text = IIf(String.IsNullOrEmpty(.Fields("cm3").Value.ToString()), "", .Fields("cm3").Value.ToString)

                       If Len(Trim(txtId_tipo_instalacao.Text)) > 0 Then
                           BuscaDadosInstalacao(txtId_tipo_instalacao.Text)
                       End If

                       If Len(Trim(txtCM1.Text)) > 0 Then
                           txtDescriCM1.Text = BuscaDadosCentroModular(1, txtCM1.Text)
                       End If

                       If Len(Trim(txtCM2.Text)) > 0 Then
                           txtDescriCM2.Text = BuscaDadosCentroModular(2, txtCM2.Text)
                       End If

                       If Len(Trim(txtCM3.Text)) > 0 Then
                           txtDescriCM3.Text = BuscaDadosCentroModular(3, txtCM3.Text)
                       End If

                   Else
                       txtDescr_ordem.Text = ""
                   End If
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
               End With
           End If
       End Sub

	Private Sub txtCod_ordem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_ordem.LostFocus
		' Both codes must be present, so a lookup fires only after both boxes are filled,
		' whichever loses focus last. The account is left unfiltered.
		If (Len(Trim(txtCod_ordem.Text)) > 0 And Len(Trim(txtSub_ordem.Text)) > 0) Then
			BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text, "")
		End If
	End Sub

	Private Sub txtSub_ordem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSub_ordem.LostFocus
		If (Len(Trim(txtCod_ordem.Text)) > 0 And Len(Trim(txtSub_ordem.Text)) > 0) Then
               BuscaDadosOrdem(txtCod_ordem.Text, txtSub_ordem.Text, "")
           End If
       End Sub

       Private Sub btPesUAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesUAR.Click
           ' UARs are offered only for the current UC; the pick returns through the vida.cad_uar
           ' branch of ExecutarEnabledChanged.
           frmCadPesquisa.SetarDadosPesquisa("vida.cad_uar", " id_tipo_uc = """ & EscaparTexto(txtCod_tipo_uc.Text) & """ ", "", "")
           frmCadPesquisa.Show(Me)
       End Sub

       ''' <summary>
       ''' txtCod_tipo_uc must already hold the UC, because the UAR is matched on both the UC and
       ''' the id. On a miss only the description is cleared; an empty stored description shows "0".
       ''' </summary>
       Public Sub BuscaDadosUAR(ByVal id As Integer)
           Dim lrs As New ADODB.Recordset

           pstrSQL = "SELECT id_uar, descricao FROM vida.cad_uar WHERE id_tipo_uc = """ & EscaparTexto(txtCod_tipo_uc.Text) & """ "
           pstrSQL &= "  AND id_uar = """ & id & """ "

           If Consultar(pstrSQL, lrs, True, False) Then
               With lrs
                   If .RecordCount > 0 Then
                       txtId_uar.Text = IIf(String.IsNullOrEmpty(.Fields("id_uar").Value.ToString()), "", .Fields("id_uar").Value.ToString())
                       txtDescri_uar.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "0", .Fields("descricao").Value.ToString())
                   Else
                       txtDescri_uar.Text = ""
                   End If
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
               End With
           End If
       End Sub

       Private Sub FormatarValor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtdade.LostFocus
           sender.Text = FormatarDecimal(sender.Text)
       End Sub

       Private Sub SomenteDouble_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtdade.KeyPress
           somenteDouble(e.KeyChar, sender, False)
       End Sub


       ''' <summary>
       ''' Loads an installation type and enables the modular centres only when its id begins with 2
       ''' or 3. Example: 21 or 3 enables them, while 12 disables and clears them, as does an
       ''' unknown id. If the query fails, nothing changes.
       ''' </summary>
       Public Sub BuscaDadosInstalacao(ByVal aintId As Integer)
           Dim lrs As New ADODB.Recordset

           pstrSQL = "SELECT * FROM cad_tipo_instalacao WHERE id = " & aintId
           If Consultar(pstrSQL, lrs, True, False) Then
               With lrs
                   If .RecordCount > 0 Then
                       txtId_tipo_instalacao.Text = IIf(String.IsNullOrEmpty(.Fields("id").Value.ToString()), "0", .Fields("id").Value.ToString())
                       txtDescrInstalacao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString())

                       If Microsoft.VisualBasic.Left(txtId_tipo_instalacao.Text, 1) = "2" Or Microsoft.VisualBasic.Left(txtId_tipo_instalacao.Text, 1) = "3" Then
                           ControlarCentroModular(True)
                       Else
                           ControlarCentroModular(False)
                       End If
                   Else
                       txtDescrInstalacao.Text = ""
                       ControlarCentroModular(False)
                   End If
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
               End With
           End If
       End Sub

       ''' <summary>
       ''' Enabling keeps whatever the boxes hold; disabling also empties codes and descriptions, so
       ''' Salvar then writes 9 for each centre.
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

       Private Sub ExecutarGotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCod_ordem.GotFocus, _
       txtSub_ordem.GotFocus, _
       txtA2.GotFocus, _
       txtA3.GotFocus, _
       txtA4.GotFocus, _
       txtA5.GotFocus, _
       txtA6.GotFocus, _
       txtCod_tipo_uc.GotFocus, _
       txtCod_tipo_bem.GotFocus, _
       txtQtdade.GotFocus, _
       txtCM1.GotFocus, _
       txtCM2.GotFocus, _
       txtCM3.GotFocus, _
       txtDescr_ordem.GotFocus, _
       txtId_tipo_instalacao.GotFocus, _
       txtId_uar.GotFocus
           ' Selecting everything on entry lets the next keystroke replace the whole code.
           sender.SelectAll()
       End Sub

       ''' <summary>
       ''' Fills the account list with cod_conta values linked to the current order and sub-order
       ''' through the classification tables, in the order the query returns them, duplicates
       ''' included. The list is emptied only when the query succeeds, so a failed query keeps the
       ''' previous accounts.
       ''' </summary>
       Private Sub PreencherComboConta()
           Dim lrs As New ADODB.Recordset
           pstrSQL = "SELECT cod_conta FROM cad_classificacao_item AS i, cad_classificacao AS c WHERE i.id_classificacao = c.id_classificacao " & _
                   "  AND cod_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ " & _
                   "  AND sub_ordem = """ & EscaparTexto(txtSub_ordem.Text) & """ "

           If Consultar(pstrSQL, lrs, True, False) Then
               Dim lstrConta As String

               cbxConta.Items.Clear()
               With lrs
                   If .RecordCount > 0 Then
                       While Not .EOF
                           lstrConta = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString()), "", .Fields("cod_conta").Value.ToString)
                           cbxConta.Items.Add(lstrConta)
                           .MoveNext()
                       End While
                   End If
                   If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
               End With
           End If
       End Sub

       Private Sub btNumeroPatrimonial_Click(sender As System.Object, e As System.EventArgs) Handles btNumeroPatrimonial.Click
           ' If showing the default instance throws, the code falls back to bringing that same
           ' instance to the front.
           Try
               frmLocalizarImob.Show(Me)
           Catch ex As Exception
               frmLocalizarImob.BringToFront()
           End Try
       End Sub

       ''' <summary>
       ''' Fetches an asset row from the imob table in the configured integration database by id,
       ''' also filtering by sequence only when it is above zero. On a hit it fills the patrimonial
       ''' number and register; on a miss the boxes keep their current text. Appending "" turns
       ''' DBNull values into empty text.
       ''' </summary>
       Public Function LocalizarBem(id As Integer, Optional pSequencia As Integer = 0) As Boolean
           Dim lstrSQL As String = "select * from " & lstrBancoImob & ".imob where id=" & id
           If pSequencia > 0 Then
               lstrSQL = lstrSQL & " and sequencia = " & pSequencia
           End If
           Dim lrs As New ADODB.Recordset

           If Consultar(lstrSQL, lrs, True, False) Then
               If lrs.RecordCount > 0 Then
                   txtNumeroPatrimonial.Text = lrs.Fields("num_patrimonial").Value & ""
                   txtRegistroImob.Text = lrs.Fields("registro").Value & ""
               End If
           End If

       End Function

   End Class
