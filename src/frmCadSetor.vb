''' <summary>
''' Maintains sector records in the cad_setor table: it loads one by id, saves it as an insert or an
''' update, and deletes it after confirmation. Searching opens frmCadPesquisa, and when this form is
''' enabled again the first column of the first selected result row is used as the id for
''' BuscaDados. Saving goes through ValidarForm, which calls Salvar only when
''' MostrarCamposNaoPreenchidos returns true. Salvar, BuscaDados and Excluir each overwrite pstrSQL
''' before running it. An empty txtId_setor marks a new record, and the fields are cleared after
''' each save and each confirmed delete.
''' </summary>
Public Class frmCadSetor
    Private pstrSQL As String = ""

    ''' <summary>
    ''' Ao reabilitar o formulário, carrega o setor selecionado na pesquisa
    ''' </summary>
    ''' <param name="sender">Objeto que é passado automaticamente</param>
    ''' <param name="e">objeto que é passado automaticamente</param>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        With Me
            ' Reloads only when the form is being enabled and the search list has a selected row;
            ' otherwise the fields are left as they are.
            If .Enabled Then
                If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                    Me.BuscaDados(frmCadPesquisa.lvResultado.SelectedItems.Item(0).SubItems(0).Text)
                End If
            End If

        End With
    End Sub

    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Replaces the key character with its upper-case form, so letters typed through this event
        ' come out in capitals.
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btNovo.Click
        Call LimparCamposLocal()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles btSalvar.Click

        ValidarForm()

    End Sub

    ''' <summary>
    ''' <para>
    ''' Executa a confirmação para exclusão de um cadastro de setores
    ''' </para>
    ''' </summary>
    ''' <param name="sender">Objeto que é passado automaticamente</param>
    ''' <param name="e">objeto que é passado automaticamente</param>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles btExcluir.Click
        Call Excluir()
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles btPesquisar.Click

        frmCadPesquisa.SetarDadosPesquisa("cad_setor", "", "", "")
        frmCadPesquisa.Show(Me)

    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles btFechar.Click
        Me.Close()
    End Sub


    Private Function ValidarForm()
        ' Both required-field checks are registered before MostrarCamposNaoPreenchidos runs, and
        ' its result alone decides whether Salvar runs and what ValidarForm returns.
        Call modPrincipal.ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")
        Call modPrincipal.ValidarCampoObrigatorio(txtSigla, "Sigla deve ser informada", "")

        Dim vObj = modPrincipal.MostrarCamposNaoPreenchidos()
        If vObj Then
            Call Salvar()
        End If
        ValidarForm = vObj

    End Function
    ''' <summary>
    ''' Salva dados do Setor
    ''' </summary>
    Private Sub Salvar()

        ' A blank or whitespace-only id means a new record. MySQL's INSERT ... SET form lets the
        ' insert and the update share the same column list built below.
        If Len(Trim(txtId_setor.Text)) = 0 Then
            'inclusao
            pstrSQL = "INSERT INTO cad_setor SET "
        Else
            'alteracao
            pstrSQL = "UPDATE cad_setor SET "
        End If
        ' Values are wrapped in double quotes and passed through EscaparTexto, so quotes typed by
        ' the user stay inside the string; for example, Sala "A" is sent as Sala \"A\".
        pstrSQL += "descricao = """ & EscaparTexto(Me.txtDescricao.Text) & """, "
        pstrSQL += "sigla     = """ & EscaparTexto(Me.txtSigla.Text) & """, "

        pstrSQL += "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL += "id_usuario = """ & usuario.id & """ "

        ' The WHERE clause is added only for an update, and it uses the id text exactly as it
        ' appears in txtId_setor.
        If Len(Trim(txtId_setor.Text)) > 0 Then
            pstrSQL += "WHERE id_setor = " & txtId_setor.Text
        End If

        Call modMySQL.Executar(pstrSQL, True, 0, "")
        Call LimparCamposLocal()

    End Sub

    ''' <summary>
    ''' Protege barras e aspas de um texto usado em comando SQL
    ''' </summary>
    ''' <param name="astrTexto">texto digitado pelo usuário</param>
    Private Function EscaparTexto(ByVal astrTexto As String) As String
        If astrTexto Is Nothing Then
            Return ""
        End If
        ' Backslashes must be doubled first, because the backslashes added for the quotes would
        ' otherwise be doubled too. For example, a\b becomes a\\b, and a'b becomes a\'b.
        Return astrTexto.Replace("\", "\\").Replace("""", "\""").Replace("'", "\'")
    End Function

    Private Sub LimparCamposLocal()
        Call modPrincipal.LimparCamposDoForm(Me, Me.txtDescricao)
    End Sub

    ''' <summary>
    ''' Busca os dados do setor a partir do id informado
    ''' </summary>
    ''' <param name="astrId">chave do registro de setor para busca</param>
    Public Sub BuscaDados(ByVal astrId As String)
        Dim vrcsDados As New ADODB.Recordset
        pstrSQL = "SELECT * FROM cad_setor WHERE id_setor = " & astrId
        If Consultar(pstrSQL, vrcsDados, True, False) Then
            With vrcsDados
                ' Each row overwrites the text boxes, so if several rows matched, the last one
                ' read would be the one shown.
                If .RecordCount > 0 Then
                    While Not .EOF

                        ' IIf evaluates both branches, so ToString runs either way. A database
                        ' null comes back as DBNull, whose ToString gives an empty string, so the
                        ' box is set to "".
                        Me.txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), _
                                                    "", .Fields("descricao").Value.ToString())
                        Me.txtSigla.Text = IIf(String.IsNullOrEmpty(.Fields("sigla").Value.ToString), _
                                                    "", .Fields("sigla").Value.ToString())
                        Me.txtId_setor.Text = Formatar( _
                                                    IIf( _
                                                        String.IsNullOrEmpty(.Fields("id_setor").Value.ToString), _
                                                        "", .Fields("id_setor").Value.ToString()), _
                                                    "######", True)
                        .MoveNext()
                    End While
                End If

                ' The recordset is closed only if it is open; a failed Consultar skips this whole
                ' block.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Executa a exclusão do objeto
    ''' </summary>
    Private Sub Excluir()
        ' Without a loaded id, nothing is asked or deleted.
        If Len(Trim(txtId_setor.Text)) = 0 Then
            Exit Sub
        End If

        ' The delete runs only on Yes. The description is shown in backticks so the user can
        ' confirm which sector is being removed.
        If MsgBox("Tem certeza de que deseja excluir o Setor `" & txtDescricao.Text & "`?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, gstrTituloMensagem) = MsgBoxResult.Yes Then
            pstrSQL = "DELETE FROM cad_setor WHERE id_setor = " & txtId_setor.Text
            Call modMySQL.Executar(pstrSQL, True, 0, "")
            Call LimparCamposLocal()
        End If
    End Sub
    ''' <summary>
    ''' Verifica quando uma tecla é premida
    ''' </summary>
    ''' <param name="sender">Objeto que é passado automaticamente</param>
    ''' <param name="e">objeto que é passado automaticamente</param>
    ''' <remarks>Verifica se foi combinação de Control + Tecla</remarks>
    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The Ctrl shortcuts call PerformClick, so they run the same handlers as the buttons.
        ' Enter is turned into Tab, which moves focus to the next control.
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
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescricao.GotFocus
        Dim vobjSender = sender
        ' SelectAll is called late-bound on the sender, so the whole description is selected when
        ' it gets focus and typing replaces it.
        vobjSender.SelectAll()
    End Sub

    Private Sub frmCadSetor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
