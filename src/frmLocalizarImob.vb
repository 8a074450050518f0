''' <summary>
''' Localiza um bem no cadastro do IMOB (banco em getConfig("integracao.bd.imob"), tabela imob).
''' Aberta com Show(Me) pelo frmBaixaIndividual; a escolha vai para Owner.LocalizarBem(id, sequencia).
''' </summary>
Public Class frmLocalizarImob

    Private Sub frmLocalizarImob_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The first listing runs with an empty filter, so every bem with a non-null patrimonial
        ' number or registro is listed.
        Call Listar()
        Me.ActiveControl = txtFiltro
    End Sub

    ''' <summary>
    ''' Lista os bens cujo número patrimonial ou registro contém o texto do filtro (vazio: todos).
    ''' </summary>
    Private Sub Listar()
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim item As ListViewItem

        ' The database name is read from the configuration and placed before ".imob". A row with
        ' NULL in both searched columns never matches.
        strSQL = "SELECT id, sequencia, num_patrimonial, registro " & _
                 "FROM " & getConfig("integracao.bd.imob", "") & ".imob " & _
                 "WHERE num_patrimonial LIKE ? OR registro LIKE ? " & _
                 "ORDER BY num_patrimonial, id, sequencia"

        ' BeginUpdate/EndUpdate hold repainting while the list is refilled.
        lvImob.BeginUpdate()
        lvImob.Items.Clear()
        ' The same text is bound once per placeholder; "%" or "_" typed in the filter act as LIKE
        ' wildcards.
        If ConsultarParametros(strSQL, rs, "%" & txtFiltro.Text & "%", "%" & txtFiltro.Text & "%") Then
            With rs
                Do Until .EOF
                    item = lvImob.Items.Add(.Fields("id").Value.ToString)
                    item.SubItems.Add(.Fields("sequencia").Value.ToString)
                    item.SubItems.Add(.Fields("num_patrimonial").Value.ToString)
                    item.SubItems.Add(.Fields("registro").Value.ToString)
                    .MoveNext()
                Loop
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
        lvImob.EndUpdate()
        ListViewZebrada(lvImob)

        If lvImob.Items.Count > 0 Then
            ' The first row is preselected so that Enter or Selecionar works without a click.
            lvImob.Items(0).Selected = True
            lvImob.Items(0).Focused = True
        End If
    End Sub

    Private Sub Selecionar()
        If lvImob.SelectedItems.Count = 0 Then
            MsgBox("Selecione um bem da lista.", MsgBoxStyle.Information, gstrTituloMensagem)
            Exit Sub
        End If

        With lvImob.SelectedItems(0)
            ' The owner must be a frmBaixaIndividual or DirectCast throws. Column 0 holds the id
            ' and column 1 the sequence; Val turns a blank sequence into 0, e.g. "" gives
            ' LocalizarBem(id, 0).
            DirectCast(Owner, frmBaixaIndividual).LocalizarBem(CInt(.SubItems(0).Text), CInt(Val(.SubItems(1).Text)))
        End With
        Me.Close()
    End Sub

    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Call Listar()
    End Sub

    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click
        Call Selecionar()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub lvImob_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvImob.DoubleClick
        Call Selecionar()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Handled and SuppressKeyPress keep Enter from reaching the focused control.
            e.Handled = True
            e.SuppressKeyPress = True
            ' Enter no filtro pesquisa; na lista escolhe o bem.
            If txtFiltro.Focused Then
                Call Listar()
                lvImob.Focus()
            Else
                ' Enter in the list, or anywhere other than the filter, returns the selected bem.
                Call Selecionar()
            End If
        End If
    End Sub

End Class
