Imports System.Text.RegularExpressions

''' <summary>
''' Pesquisa genérica. O chamador preenche p1..p10 e chama Show(Me). Lista
''' SELECT p7 FROM p3 [WHERE p4 [AND filtro]] ORDER BY p5; o filtro é um campo de p8 com LIKE no
''' texto digitado. Ao escolher uma linha chama p1.&lt;p2&gt;(valores das colunas p10) e fecha.
''' </summary>
Public Class frmPesquisaSimples

    ''' <summary>Formulário que recebe o resultado.</summary>
    Public p1FormOrigem As Form
    ''' <summary>Nome do método Public de p1 chamado com os valores das colunas p10.</summary>
    Public p2MetodoOrigem As String = ""
    ''' <summary>Texto do FROM (tabela, ou tabelas com apelidos e junções).</summary>
    Public p3Tabela As String = ""
    ''' <summary>Critério fixo do WHERE; pode ficar vazio.</summary>
    Public p4CriterioOpcional As String = ""
    Public p5OrdemListagem As String = ""
    ''' <summary>Uma linha por coluna exibida: {título, alinhamento "C", "E" ou outro (direita)}.</summary>
    Public p6Colunas(,) As String
    ''' <summary>Expressões do SELECT; as que não têm título em p6 ficam ocultas.</summary>
    Public p7ColunasLista() As String
    ''' <summary>Campos oferecidos no filtro.</summary>
    Public p8ColunasFiltro() As String
    ''' <summary>Aceito dos chamadores; a escolha é sempre devolvida a p1.</summary>
    Public p9RetornarResultado As Boolean = False
    ''' <summary>Índices de p7, separados por vírgula, cujos valores vão a p2, na ordem dada.</summary>
    Public p10ColunasRetorno As String = "0"

    Private Sub frmPesquisaSimples_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim intTitulos As Integer = 0
        If p6Colunas IsNot Nothing Then intTitulos = p6Colunas.GetLength(0)

        lvResultado.Columns.Clear()
        For i As Integer = 0 To UBound(p7ColunasLista)
            Dim col As ColumnHeader = lvResultado.Columns.Add(p7ColunasLista(i))
            If i < intTitulos Then
                col.Text = p6Colunas(i, 0)
                Select Case UCase(Trim(p6Colunas(i, 1)))
                    Case "C" : col.TextAlign = HorizontalAlignment.Center
                    Case "E" : col.TextAlign = HorizontalAlignment.Left
                    Case Else : col.TextAlign = HorizontalAlignment.Right
                End Select
            Else
                col.Width = 0
            End If
        Next

        ' Cada campo de filtro aparece com o título da coluna que o exibe (p7 igual ou contendo o
        ' campo, como ROUND(a.valor,2) para a.valor); sem coluna, com o próprio nome.
        cbxCampo.Items.Clear()
        If p8ColunasFiltro IsNot Nothing Then
            For Each strCampo As String In p8ColunasFiltro
                Dim strTitulo As String = strCampo
                For i As Integer = 0 To Math.Min(intTitulos, p7ColunasLista.Length) - 1
                    If Regex.IsMatch(p7ColunasLista(i), "(?<![\w.`])" & Regex.Escape(strCampo) & "(?![\w.`])", RegexOptions.IgnoreCase) Then
                        strTitulo = Trim(p6Colunas(i, 0))
                        Exit For
                    End If
                Next
                cbxCampo.Items.Add(strTitulo)
            Next
        End If
        If cbxCampo.Items.Count > 0 Then cbxCampo.SelectedIndex = 0

        Call Listar()
        Me.ActiveControl = txtFiltro
    End Sub

    Private Sub Listar()
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim strCriterio As String = ""
        Dim parametros As New List(Of Object)

        strSQL = "SELECT " & Join(p7ColunasLista, ", ") & " FROM " & p3Tabela
        If Len(Trim(p4CriterioOpcional)) > 0 Then strCriterio = "(" & p4CriterioOpcional & ")"
        If Len(txtFiltro.Text) > 0 And cbxCampo.SelectedIndex >= 0 Then
            If strCriterio <> "" Then strCriterio &= " AND "
            strCriterio &= p8ColunasFiltro(cbxCampo.SelectedIndex) & " LIKE ?"
            parametros.Add("%" & txtFiltro.Text & "%")
        End If
        If strCriterio <> "" Then strSQL &= " WHERE " & strCriterio
        If Len(Trim(p5OrdemListagem)) > 0 Then strSQL &= " ORDER BY " & p5OrdemListagem

        lvResultado.BeginUpdate()
        lvResultado.Items.Clear()
        If ConsultarParametros(strSQL, rs, parametros.ToArray()) Then
            With rs
                Do Until .EOF
                    Dim item As ListViewItem = Nothing
                    For i As Integer = 0 To .Fields.Count - 1
                        Dim strValor As String
                        If IsDBNull(.Fields(i).Value) Then
                            strValor = ""
                        ElseIf TypeOf .Fields(i).Value Is Date Then
                            strValor = Format(.Fields(i).Value, "dd/MM/yyyy")
                        Else
                            strValor = .Fields(i).Value.ToString
                        End If
                        If i = 0 Then
                            item = lvResultado.Items.Add(strValor)
                        Else
                            item.SubItems.Add(strValor)
                        End If
                    Next
                    .MoveNext()
                Loop
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
        lvResultado.EndUpdate()

        ' Colunas visíveis na largura do título ou do conteúdo, o que for maior.
        For i As Integer = 0 To lvResultado.Columns.Count - 1
            If lvResultado.Columns(i).Width > 0 Then
                lvResultado.AutoResizeColumn(i, ColumnHeaderAutoResizeStyle.HeaderSize)
                Dim intLargura As Integer = lvResultado.Columns(i).Width
                If lvResultado.Items.Count > 0 Then lvResultado.AutoResizeColumn(i, ColumnHeaderAutoResizeStyle.ColumnContent)
                If lvResultado.Columns(i).Width < intLargura Then lvResultado.Columns(i).Width = intLargura
            End If
        Next
        ListViewZebrada(lvResultado)

        If lvResultado.Items.Count > 0 Then
            lvResultado.Items(0).Selected = True
            lvResultado.Items(0).Focused = True
        End If
        lblTotal.Text = lvResultado.Items.Count & " registro(s)"
    End Sub

    ''' <summary>
    ''' Devolve a linha escolhida: chama p1.&lt;p2&gt; com os textos das colunas de p10 (ligação
    ''' tardia, como CallByName; o método converte, ex. "12" para Integer) e fecha.
    ''' </summary>
    Private Sub Selecionar()
        If lvResultado.SelectedItems.Count = 0 Then
            MsgBox("Selecione um registro da lista.", MsgBoxStyle.Information, gstrTituloMensagem)
            Exit Sub
        End If

        Dim item As ListViewItem = lvResultado.SelectedItems(0)
        Dim strIndices() As String = Split(p10ColunasRetorno, ",")
        Dim valores(UBound(strIndices)) As Object
        For i As Integer = 0 To UBound(strIndices)
            valores(i) = item.SubItems(CInt(Trim(strIndices(i)))).Text
        Next

        CallByName(p1FormOrigem, p2MetodoOrigem, CallType.Method, valores)
        Me.Close()
    End Sub

    Private Sub btFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFiltrar.Click
        Call Listar()
    End Sub

    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click
        Call Selecionar()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub lvResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResultado.DoubleClick
        Call Selecionar()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True
            ' Enter no filtro filtra; na lista (ou em outro lugar) escolhe a linha.
            If txtFiltro.Focused Or cbxCampo.Focused Then
                Call Listar()
                lvResultado.Focus()
            Else
                Call Selecionar()
            End If
        End If
    End Sub

End Class
