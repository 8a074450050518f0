' Keeps records of the cad_nat_custo table: the form loads one record by id, inserts or updates it
' depending on whether the id box is empty, and deletes it after confirmation. The id text box
' decides between insert and update. Each save or delete then clears the fields through
' LimparCamposLocal. Records are picked through the shared search form frmCadPesquisa: whenever
' this form becomes enabled, the first column of the selected row there is passed to BuscaDados.
' Esc, Ctrl+N/S/E/L and Enter are mapped onto the buttons and the tab order.
Imports ADODB
Public Class frmCadNatCusto
   Dim pstrSQL As String = ""

#Region "Eventos de Controles"
   ''' <summary>
   ''' Runs on every enable, not only after a search, so a row still selected in frmCadPesquisa is
   ''' reloaded each time; with nothing selected the fields are left as they are.
   ''' </summary>
   Private Sub ExecutarEnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
      If Me.Enabled Then
         If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
            BuscaDados(frmCadPesquisa.lvResultado.SelectedItems.Item(0).SubItems.Item(0).Text)
         End If
      End If
   End Sub
   Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click
      LimparCamposLocal()
   End Sub
   ''' <summary>
   ''' Rewrites each typed character to upper case before it reaches the control.
   ''' </summary>
   Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
      e.KeyChar = e.KeyChar.ToString.ToUpper()
   End Sub
   Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
      ValidarForm()
   End Sub
   Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
      Excluir()
   End Sub
   Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
      frmCadPesquisa.SetarDadosPesquisa("cad_nat_custo", "", "", "")
      frmCadPesquisa.Show(Me)
   End Sub
   Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
      Me.Close()
   End Sub
#End Region

#Region "Funções Proprietárias"
   ''' <summary>
   ''' Saves only when the value returned by MostrarCamposNaoPreenchidos is true or nonzero, and
   ''' hands that same value back to the caller.
   ''' </summary>
   Private Function ValidarForm()
      ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")
      Dim lngNaoPreenchidos = MostrarCamposNaoPreenchidos()
      If lngNaoPreenchidos Then
         Salvar()
      End If
      Return lngNaoPreenchidos
   End Function

   Private Sub Salvar()
      If Len(Trim(txtId_nat_custo.Text)) = 0 Then
         pstrSQL = "INSERT INTO cad_nat_custo SET "
      Else
         pstrSQL = "UPDATE cad_nat_custo SET "
      End If
      ' Backslashes are doubled before quotes are escaped, so the backslash added in front of a
      ' quote is not doubled again; a"b\c becomes a\"b\\c inside the double-quoted literal.
      pstrSQL &= "descricao = """ & Replace(Replace(txtDescricao.Text, "\", "\\"), """", "\""") & """, "
      pstrSQL &= "data_hora_usuario = """ & Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, "
      pstrSQL &= "id_usuario = """ & usuario.id & """ "

      ' The WHERE clause is added only for an update; Val turns the id text into a number, so
      ' 000012 gives 12.
      If Len(Trim(txtId_nat_custo.Text)) > 0 Then
         pstrSQL &= "WHERE id_nat_custo = " & Val(txtId_nat_custo.Text)
      End If

      Executar(pstrSQL, True, 0, "")
      LimparCamposLocal()
   End Sub

   Private Sub LimparCamposLocal()
      LimparCamposDoForm(Me, txtDescricao)
   End Sub

   Public Sub BuscaDados(ByVal astrId As String)
      Dim rst As Recordset = New RecordsetClass
      ' Val makes a non-numeric id become 0.
      pstrSQL = "SELECT * FROM cad_nat_custo WHERE id_nat_custo = " & Val(astrId)
      If Consultar(pstrSQL, rst, True, False) Then
         With rst
            ' With no matching row the text boxes keep their previous contents.
            If .RecordCount > 0 Then
               ' The id is shown through the ###### pattern of Formatar.
               txtId_nat_custo.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields.Item("id_nat_custo").Value.ToString), "", .Fields.Item("id_nat_custo").Value.ToString), "######", True)
               txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields.Item("descricao").Value.ToString), "", .Fields.Item("descricao").Value.ToString)
            End If
         End With
      End If
   End Sub

   Private Sub Excluir()
      ' Does nothing unless a record is loaded, meaning the id box is not blank, and the user
      ' answers Yes.
      If Len(Trim(txtId_nat_custo.Text)) <> 0 Then
         If MsgBox("Tem certeza de que deseja excluir a Natureza de Custo `" & txtDescricao.Text & "`?", _
             MsgBoxStyle.Question + MsgBoxStyle.YesNo, gstrTituloMensagem) = MsgBoxResult.Yes Then
            pstrSQL = "DELETE FROM cad_nat_custo WHERE id_nat_custo = " & Val(txtId_nat_custo.Text)
            Executar(pstrSQL, True, 0, "")
            LimparCamposLocal()
         End If
      End If
   End Sub
   Private Sub ExecutarKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      If e.KeyCode = System.Windows.Forms.Keys.Escape Then
         'Fecha se pressionar ESC
         Me.Close()
      ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.N Then
         'Realiza a ação do botão [Novo] se pressionar Ctrl+N
         btNovo.PerformClick()
      ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.S Then
         'Realiza a ação do botão [Salvar] se pressionar Ctrl+S
         btSalvar.PerformClick()
      ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.E Then
         'Realiza a ação do botão [Excluir] se pressionar Ctrl+E
         btExcluir.PerformClick()
      ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.L Then
         'Realiza a ação do botão [Pesquisar] se pressionar Ctrl+L
         btPesquisar.PerformClick()
      ElseIf e.KeyCode = System.Windows.Forms.Keys.Enter Then
         ' Enter moves focus to the next control instead of being handled by the focused one.
         SendKeys.Send("{TAB}")
      End If
   End Sub

   Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles txtDescricao.GotFocus
      ' Selects the whole description when it gains focus, so typing replaces it.
      sender.SelectAll()
   End Sub
#End Region

   Private Sub frmCadNatCusto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
   End Sub
End Class
