Option Strict Off
Option Explicit On
''' <summary>
''' A form that maintains rows of the cad_hp table, whose only editable field is a description. A
''' record is loaded by id through BuscaDados, which is called either by the search form or when
''' this form is re-enabled. When txtId_hp is empty, saving inserts a new row; otherwise it updates
''' that row. Saving, deleting and loading all build their SQL in the shared pstrSQL, and both
''' saving and deleting clear the fields afterwards.
''' </summary>
Public Class frmCadHP
	Inherits System.Windows.Forms.Form

	Private pstrSQL As String = ""

	''' <summary>
	''' On re-enabling, reloads the record whose id is in the first column of the first selected row
	''' in frmCadPesquisa's result list, if a row is selected.
	''' </summary>
	Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged

		If Me.Enabled Then
			If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
				Call BuscaDados(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))
			End If
		End If

	End Sub
	Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
		Call LimparCamposLocal()
	End Sub

    ''' <summary>
    ''' Replaces each typed character with its uppercase form, so descriptions are stored in
    ''' capitals.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    MyBase.KeyPress

        e.KeyChar = e.KeyChar.ToString.ToUpper

    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Call ValidarForm()
    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        Call Excluir()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' The search form gets this form and the method name "BuscaDados", so it can call back
        ' with the chosen id. It lists cad_hp ordered by id_hp, using the column sets p6HP, p7HP
        ' and p8HP.
        With New frmPesquisaSimples
            .p1FormOrigem = Me
            .p2MetodoOrigem = "BuscaDados"
            .p3Tabela = "cad_hp"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id_hp "
            .p6Colunas = p6HP
            .p7ColunasLista = p7HP
            .p8ColunasFiltro = p8HP
            .Show(Me)
        End With

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The description is required. Salvar runs only when MostrarCamposNaoPreenchidos returns a
    ''' true value, and that value is returned.
    ''' </summary>
    Private Function ValidarForm()
        ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")

        Dim intResult As Object = MostrarCamposNaoPreenchidos()
        If intResult Then
            Call Salvar()
        End If
        Return intResult
    End Function

    Private Sub Salvar()
        ' A blank or whitespace-only id means a new record, so the statement is an INSERT;
        ' otherwise it is an UPDATE limited by the WHERE clause added below.
        If Len(Trim(txtId_hp.Text)) = 0 Then
            pstrSQL = "INSERT INTO cad_hp SET "
        Else
            pstrSQL = "UPDATE cad_hp SET "
        End If
        ' Backslashes and double quotes are doubled so the text stays inside the double-quoted
        ' literal; for example, a"b\ becomes a""b\\.
        pstrSQL &= "descricao = """ & Replace(Replace(txtDescricao.Text, "\", "\\"), """", """""") & """, "
        ' Records when and by whom the row was last written, with the time in 24-hour form.
        pstrSQL &= "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL &= "id_usuario = """ & usuario.id & """ "
        If Len(Trim(txtId_hp.Text)) > 0 Then
            pstrSQL &= "WHERE id_hp = " & txtId_hp.Text
        End If

        Call modMySQL.Executar(pstrSQL, True, 0, "")

        Call LimparCamposLocal()
    End Sub

    Private Sub LimparCamposLocal()
        Call modPrincipal.LimparCamposDoForm(Me, txtDescricao)
        Return
    End Sub

    Public Sub BuscaDados(ByVal aintID As Integer)
        Dim rs As New ADODB.Recordset
        pstrSQL = "SELECT * FROM cad_hp WHERE id_hp = " & aintID
        ' If the query fails, the fields are left untouched.
        If Not Consultar(pstrSQL, rs, True, False) Then Exit Sub
        With rs
            If .RecordCount > 0 Then
                ' Fields are filled only when a row came back; the recordset is then closed
                ' whether or not a row was found.
                txtId_hp.Text = Formatar(CStr(IIf(String.IsNullOrEmpty(.Fields("id_hp").Value.ToString()), "", .Fields("id_hp").Value.ToString())), _
                                         "######", True)
                txtDescricao.Text = CStr(IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), "", .Fields("descricao").Value.ToString()))
            End If
            If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
        End With
    End Sub
    Private Sub Excluir()
        ' Nothing is deleted unless an id is loaded and the user answers Yes.
        If Len(Trim(txtId_hp.Text)) = 0 Then Exit Sub

        If MsgBox("Tem certeza de que deseja excluir o Histórico Padrão `" & txtDescricao.Text & "`?", _
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                  gstrTituloMensagem) <> MsgBoxResult.Yes Then Exit Sub

        pstrSQL = "DELETE FROM cad_hp WHERE id_hp = " & txtId_hp.Text
        Call modMySQL.Executar(pstrSQL, True, 0, "")
        Call LimparCamposLocal()
        Return
    End Sub

    ''' <summary>
    ''' Esc closes the form. Ctrl+N, Ctrl+S, Ctrl+E and Ctrl+L use PerformClick, so the same button
    ''' handlers run as for a mouse click.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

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

    Private Sub ExecutarGotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        ' Selecting all the text lets typing replace the whole description; sender is late-bound
        ' here.
        sender.SelectAll()

    End Sub


End Class
