''' <summary>
''' Maintains rows of the cad_programa table, each with an id and a description, through create,
''' update, delete and lookup. Search opens frmCadPesquisa for that table. When this form becomes
''' enabled again, the first column of the selected search row is taken as the id and passed to
''' BuscaDados, which fills the fields. Saving runs validation first and writes only if it passes.
''' The id box decides between INSERT and UPDATE, and pstrSQL is the one buffer each query method
''' rebuilds. Both writes and deletes end by clearing the fields.
''' </summary>
Public Class frmCadPrograma
    Private pstrSQL As String = ""

    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Enabling and disabling both raise this event, but only the enabled case reloads, and
        ' only when a search row is selected.
        If Me.Enabled = True Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                BuscaDados(frmCadPesquisa.lvResultado.SelectedItems.Item(0).SubItems(0).Text)
            End If
        End If
    End Sub

    Private Sub TudoMaiusculo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Each character reaching this handler is replaced by its upper-case form, so 'a' becomes
        ' 'A'.
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)
    End Sub

    Private Sub btnNovo_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        LimparCamposLocal()
    End Sub

    Private Sub btnSalvar_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click

        ValidarForm()
    End Sub

    Private Sub btnExcluir_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click

        Excluir()
    End Sub

    Private Sub btnPesquisar_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click

        Call frmCadPesquisa.SetarDadosPesquisa("cad_programa", "", "", "")
        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnFechar_Click( _
                            ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btFechar.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' The check's result is returned to the caller, and Salvar runs only when it is true.
    ''' </summary>
    Private Function ValidarForm()
        ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")

        Dim resultado = MostrarCamposNaoPreenchidos()

        If resultado Then
            Salvar()
        End If

        Return resultado
    End Function

    Private Sub Salvar()
        ' A blank or whitespace-only id means the record is new.
        If Len(Trim(txtId_programa.Text)) = 0 Then
            pstrSQL = "INSERT INTO cad_programa SET "
        Else
            pstrSQL = "UPDATE cad_programa SET "
        End If

        ' Backslashes are doubled before quotes are escaped. For a"b this gives a\"b. In the
        ' opposite order the added backslash would itself be doubled, giving a\\"b, and the quote
        ' would close the literal.
        pstrSQL += "descricao = """ & Replace(Replace(txtDescricao.Text, "\", "\\"), """", "\""") & """, "
        pstrSQL += "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL += "id_usuario = """ & usuario.id & """ "

        ' Only an UPDATE gets a WHERE clause. The INSERT uses the same SET list without one.
        If Len(Trim(txtId_programa.Text)) > 0 Then
            pstrSQL += "WHERE id_programa = " & txtId_programa.Text
        End If

        Executar(pstrSQL, True, 0, "")
        ' Clearing after the write turns a following save into a new INSERT.
        LimparCamposLocal()
    End Sub

    Private Sub LimparCamposLocal()

        LimparCamposDoForm(Me, txtDescricao)

    End Sub

    Public Sub BuscaDados(ByVal astrId As String)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset

        pstrSQL = "SELECT * FROM cad_programa " & _
                    "WHERE id_programa = " & astrId

        If Consultar(pstrSQL, rs, True, False) = True Then

            With rs
                If .RecordCount > 0 Then

                    ' If more than one row came back, the fields would end up holding the last
                    ' row's values.
                    While Not .EOF
                        txtId_programa.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_programa").Value.ToString), "", .Fields("id_programa").Value.ToString), "######", True)
                        txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        .MoveNext()
                    End While
                End If

                ' The recordset is closed only if it is open, since Consultar may leave it in
                ' either state.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If

            End With
        End If

    End Sub

    Private Sub Excluir()
        ' With no record loaded there is nothing to delete, so the method returns without asking.
        If Len(Trim(txtId_programa.Text)) = 0 Then
            Exit Sub
        Else
            If MsgBox("Tem certeza de que deseja excluir o Programa `" & txtDescricao.Text & "`?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Question, gstrTituloMensagem) = MsgBoxResult.Yes Then

                pstrSQL = "DELETE FROM cad_programa " & _
                    "WHERE id_programa = " & txtId_programa.Text

                Executar(pstrSQL, True, 0, "")
                LimparCamposLocal()
            End If
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()

        ElseIf e.Control = True And e.KeyCode = Keys.N Then
            btNovo.PerformClick()

        ElseIf e.Control = True And e.KeyCode = Keys.S Then
            btSalvar.PerformClick()

        ElseIf e.Control = True And e.KeyCode = Keys.E Then
            btExcluir.PerformClick()

        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            btPesquisar.PerformClick()

        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, as Tab would.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ExecutarGotFocus( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles _
        txtDescricao.GotFocus

        ' sender is late-bound here. Selecting all the text on focus makes typing replace the old
        ' description.
        sender.SelectAll()
    End Sub


    Private Sub frmCadPrograma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
End Class
