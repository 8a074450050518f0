''' <summary>
''' Maintains budget item records in the cad_item_orc table: it loads one record by id, saves it as
''' an insert or an update, and deletes it after the user confirms. A record is loaded through the
''' public BuscaDados, which the frmPesquisaSimples search window is pointed at, or again when this
''' form is re-enabled while frmCadPesquisa has a selected row. Each operation builds its SQL text
''' in the shared pstrSQL field before handing it to Executar or Consultar. An empty id box means a
''' new record, and the fields are cleared after every save or delete, so the next save inserts.
''' Keyboard shortcuts reuse the button handlers.
''' </summary>
Public Class frmCadItemOrc

#Region "Declarações Gerais"
    Dim pstrSQL As String = ""
#End Region

#Region "Eventos"
    ''' <summary>
    ''' Executado sempre que o form for habilitado.
    ''' Sempre que um form filho é fechado, ele reabilita o form pai e isso
    ''' dispara este evento, o que recarrega os dados do item selecionado
    ''' na pesquisa ao retornar para esta janela.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                    Handles MyBase.EnabledChanged
        ' Reload only when the form becomes enabled again, not when it is being disabled because a
        ' child form opened.
        If Me.Enabled = True Then
            'os dados do select como estão na primeira linha, basta pegar o ID do primeiro
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                ' The id is taken from the first column of the first selected row.
                BuscaDados(frmCadPesquisa.lvResultado.SelectedItems.Item(0).SubItems(0).Text)
            End If
        End If
    End Sub

    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                            Handles Me.KeyPress
        ' Every typed character that reaches this handler is replaced by its upper-case form.
        e.KeyChar = e.KeyChar.ToString.ToUpper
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
        With New frmPesquisaSimples
            .p1FormOrigem = Me
            ' BuscaDados is named here because it is the public method of this form that takes an
            ' id.
            .p2MetodoOrigem = "BuscaDados"
            .p3Tabela = "cad_item_orc"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id_item_orc"
            .p6Colunas = p6ItemOrc
            .p7ColunasLista = p7ItemOrc
            .p8ColunasFiltro = p8ItemOrc
            .Show(Me)
        End With
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
#End Region

#Region "Métodos Privados Locais"

    ''' <summary>
    ''' Salvar runs only when MostrarCamposNaoPreenchidos returns true after the required-field
    ''' check on txtDescricao.
    ''' </summary>
    Private Function ValidarForm()
        Call ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada")
        ValidarForm = MostrarCamposNaoPreenchidos()
        If ValidarForm Then
            Call Salvar()
        End If
    End Function

    ''' <summary>
    ''' Salva os dados efetuando inclusão ou update em caso de alteração.
    ''' </summary>
    Private Sub Salvar()

        ' A blank id box selects INSERT, otherwise UPDATE; the INSERT ... SET form lets both
        ' statements share the same column list below.
        If Len(Trim(txtId_item_orc.Text)) = 0 Then
            pstrSQL = "INSERT INTO cad_item_orc SET "
        Else
            pstrSQL = "UPDATE cad_item_orc SET "
        End If

        ' Backslashes are doubled before quotes are escaped, so a"b becomes a\"b; in the other
        ' order the added backslash would itself be doubled, giving a\\"b, which ends the string
        ' early.
        pstrSQL &= "descricao = """ & Replace(Replace(txtDescricao.Text, "\", "\\"), """", "\""") & """, "
        ' The save time is written in yyyy-MM-dd HH:mm:ss form together with the current user's
        ' id.
        pstrSQL &= "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL &= "id_usuario = """ & usuario.id & """ "


        If Len(Trim(txtId_item_orc.Text)) > 0 Then
            ' Only an update gets a WHERE clause, using the id box text as it stands.
            pstrSQL &= "WHERE id_item_orc = " & txtId_item_orc.Text
        End If
        Executar(pstrSQL)
        ' Clearing the id after saving makes the next save an insert.
        Call LimparCamposLocal()
    End Sub

    Private Sub LimparCamposLocal()
        Call LimparCamposDoForm(Me, txtDescricao)
    End Sub
#End Region

#Region "Métodos Públicos Chamados Por Outros Forms"

    ''' <summary>
    ''' Busca os dados do form e preenche os controles.
    ''' </summary>
    ''' <param name="astrId">Id do item orçamentário.</param>
    Public Sub BuscaDados(ByVal astrId As String)
        Dim rst As New ADODB.Recordset

        pstrSQL = "SELECT * FROM cad_item_orc " & _
                  "WHERE id_item_orc = " & astrId

        If Consultar(pstrSQL, rst) Then
            With rst
                If .RecordCount > 0 Then
                    Do While Not .EOF
                        ' Null or empty fields become empty text; if several rows came back, each
                        ' pass overwrites the boxes, so the last row wins.
                        txtId_item_orc.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_item_orc").Value.ToString()), _
                            "", .Fields("id_item_orc").Value.ToString), "######")
                        txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString()), _
                            "", .Fields("descricao").Value.ToString)
                        .MoveNext()
                    Loop
                End If
                ' The recordset is closed only if it is still open.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub
#End Region

#Region "Métodos Privados do Próprio Form"

    Private Sub Excluir()
        ' Without a loaded id there is no record to delete.
        If Len(Trim(txtId_item_orc.Text)) = 0 Then Exit Sub
        If MsgBox("Tem certeza de que deseja excluir o Item Orçamentário `" & _
        txtDescricao.Text & "`?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
        gstrTituloMensagem) = MsgBoxResult.Yes Then
            pstrSQL = "DELETE FROM cad_item_orc WHERE id_item_orc = " & txtId_item_orc.Text
            Call Executar(pstrSQL)
            Call LimparCamposLocal()
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                        Handles Me.KeyDown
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
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, as Tab would.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                        Handles txtDescricao.GotFocus
        Dim o As Object = sender
        ' Selecting the existing text on focus lets typing replace it at once.
        o.SelectAll()
    End Sub
#End Region

End Class
