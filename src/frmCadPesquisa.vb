''' <summary>
''' A search dialog whose filter fields and result columns are built from rows of the `pesquisa`
''' table for the first table named in pstrTabelaDePesquisa, and whose results fill lvResultado. The
''' caller passes the tables, a fixed condition, a join clause and an order through
''' SetarDadosPesquisa before the form loads. Load disables the owner and then runs MontarCriterios,
''' MontarCabecalhoColunas, BuscarPesquisa and ajustarColunas, in that order. BuscarPesquisa turns
''' the typed criteria into a WHERE clause through MontarFiltro, and it runs again on each search
''' click. Only a double-click close keeps the list selection, and every close re-enables the owner.
''' </summary>
Public Class frmCadPesquisa

    Public quem_chama As String

    Dim pstrTabelaDePesquisa As String = ""
    Dim pstrCondicaoPadrao As String = ""
    Dim pstrRelacionamento As String = ""

    ''' <summary>
    ''' Both arrays are indexed by the tlpDetalhe row the control sits on. Each criterion takes two
    ''' rows, so text boxes land on even rows and check boxes on odd rows.
    ''' </summary>
    Dim ptxtTexto(10) As TextBox
    Dim pchkCheckBox(10) As CheckBox
    ''' <summary>
    ''' Holds the last statement built, and is shared by MontarCabecalhoColunas and BuscarPesquisa.
    ''' </summary>
    Dim pstrSQL As String = ""

    ''' <summary>
    ''' BuscarPesquisa reads this to choose which item to select and focus after it fills the list.
    ''' </summary>
    Private pintUltimoRegistroSelecionado As Integer = 0

    ''' <summary>
    ''' Holds either the whole " ORDER BY ..." clause or nothing, and is appended last to the search
    ''' SQL.
    ''' </summary>
    Dim pstrOrdem As String = ""
    ''' <summary>
    ''' Only the double-click handler sets this. FormClosed reads it to decide whether to keep the
    ''' selection.
    ''' </summary>
    Dim pblnDeuUmDuploClique As Boolean = False

    ''' <summary>
    ''' The row being filled. Field 0 creates it, and each later field adds a sub-item to it.
    ''' </summary>
    Dim ListItens As New ListViewItem

    'Este cód serve para poder pintar o listview, mas é necessário configurar no designer
    < _
    System.Runtime.InteropServices.DllImport("uxtheme.dll", CharSet:=System.Runtime.InteropServices.CharSet.Unicode)> _
    Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal textSubAppName As String, _
    ByVal textSubIdList As String) As Integer
    End Function

    ''' <summary>
    ''' Call this before the form loads, because Load reads these fields. The condition and join
    ''' text are appended to the WHERE clause as they are. For example, astrOrdem "nome" gives "
    ''' ORDER BY nome", while a blank value or spaces gives no clause.
    ''' </summary>
    Public Sub SetarDadosPesquisa(ByVal astrTabelaPesquisa As String, Optional ByVal astrCondicaoPadrao As String = "", Optional ByVal astrRelacionamento As String = "", Optional ByVal astrOrdem As String = "")
        pstrTabelaDePesquisa = astrTabelaPesquisa
        pstrCondicaoPadrao = astrCondicaoPadrao
        pstrRelacionamento = astrRelacionamento

        If Len(Trim(astrOrdem)) > 0 Then
            pstrOrdem = " ORDER BY " & astrOrdem
        Else
            pstrOrdem = ""
        End If

    End Sub

    ''' <summary>
    ''' Replaces each typed character with its upper-case form. Assigning the String to KeyChar
    ''' keeps its first character.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub

    ''' <summary>
    ''' Splits pstrTabelaDePesquisa on commas into at most three names and gives them the aliases a,
    ''' b and c in order. Blank slots are skipped, and the trailing ", " is cut, so "material,
    ''' grupo" becomes "material a, grupo b". It needs at least one non-blank name.
    ''' </summary>
    Public Function BuscarTabelaPesquisa()
        Dim lstrR_Valor As Object = ""
        Dim i As Integer
        Dim strAuxiliar As String = ""
        Dim lstrIdentifica_Tabela As String = ""
        Dim intVezesPassadas As Integer
        Dim vv(2) As String

        intVezesPassadas = 0
        ' Each comma closes the current name. The check at the last character stores the final
        ' name, which has no comma after it.
        For i = 1 To Len(pstrTabelaDePesquisa)
            If Mid(pstrTabelaDePesquisa, i, 1) = "," Then
                vv(intVezesPassadas) = Trim(strAuxiliar)
                strAuxiliar = ""

                intVezesPassadas = intVezesPassadas + 1
            Else
                strAuxiliar = strAuxiliar & Mid(pstrTabelaDePesquisa, i, 1)
            End If
            If i = Len(pstrTabelaDePesquisa) Then
                vv(intVezesPassadas) = Trim(strAuxiliar)
            End If
        Next

        lstrR_Valor = ""
        For i = 0 To 2
            Select Case i
                Case 0
                    lstrIdentifica_Tabela = " a"
                Case 1
                    lstrIdentifica_Tabela = " b"
                Case 2
                    lstrIdentifica_Tabela = " c"
            End Select
            If Len(Trim(vv(i))) > 0 Then
                lstrR_Valor = lstrR_Valor & vv(i) & lstrIdentifica_Tabela & ", "
            End If
        Next

        lstrR_Valor = Mid(lstrR_Valor, 1, Len(lstrR_Valor) - 2)

        Return (lstrR_Valor)

    End Function

    ''' <summary>
    ''' Returns the text before the first comma, untrimmed, so "material, grupo" gives "material".
    ''' This is the key used to look up the table's setup rows in pesquisa.
    ''' </summary>
    Public Function BuscarPrimeiraTabela()
        Dim strRetorno As String = ""
        Dim i As Integer
        For i = 1 To Len(pstrTabelaDePesquisa)
            If Mid(pstrTabelaDePesquisa, i, 1) = "," Then
                Exit For
            Else
                strRetorno = strRetorno & Mid(pstrTabelaDePesquisa, i, 1)
            End If
        Next
        Return (strRetorno)
    End Function

    Private Sub frmCadPesquisa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The "explorer" theme gives the list the same look as Windows Explorer lists (uxtheme.dll: Windows only).
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then SetWindowTheme(lvResultado.Handle, "explorer", Nothing)
        ' The form must be shown with an owner, because the owner is disabled here and re-enabled
        ' in FormClosed.
        Me.Owner.Enabled = False
        ' Order matters. The filter boxes must exist before MontarFiltro reads them, and the
        ' columns must exist before BuscarPesquisa fills one value per column.
        MontarCriterios()
        MontarCabecalhoColunas()
        BuscarPesquisa()
        ajustarColunas()
    End Sub

    'MONTA OS CRITÉRIOS DE PESQUISA
    Private Sub MontarCriterios()
        'Obtem e carrega os dados da tabela na tela
        Dim lstrSQL As String = ""
        Dim adoRS As New ADODB.Recordset
        Dim lblCriterios(10) As Label
        Dim lstrDescricao_Objeto As String
        Dim lstrNome_Objeto As String
        Dim lstrTipo_Campo As String

        Dim lstrTipo_Pesquisa As String

        'Vai aumentando a linha conforme for adicionando... Sempre começa com 0
        Dim intLinha As Integer = 0

        ' Each pesquisa row with filtro = 'S' becomes one criterion, taken in ordem order.
        ' descricao is the caption, campo names the control, tipo_pesquisa is the match type, and
        ' formato chooses a check box.
        lstrSQL = "SELECT * "
        lstrSQL = lstrSQL & "FROM pesquisa "
        lstrSQL = lstrSQL & "WHERE `tabela` = '" & BuscarPrimeiraTabela() & "' "
        lstrSQL = lstrSQL & "AND `filtro` = 'S' "
        lstrSQL = lstrSQL & "ORDER BY `ordem` "

        If Consultar(lstrSQL, adoRS, True, False) = True Then
            With adoRS

                'Só trabalho com a tela se algum campo estiver configurado na "pesquisa"
                If .RecordCount > 0 Then
                    'Loop no RecordSet...
                    While Not .EOF

                        ' A NULL field gives "" through ToString, so every value here is a string.
                        lstrDescricao_Objeto = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString) = True, "", .Fields("descricao").Value.ToString)
                        lstrNome_Objeto = IIf(String.IsNullOrEmpty(.Fields("campo").Value.ToString) = True, "", .Fields("campo").Value.ToString)
                        lstrTipo_Pesquisa = IIf(String.IsNullOrEmpty(.Fields("tipo_pesquisa").Value.ToString) = True, "", .Fields("tipo_pesquisa").Value.ToString)
                        lstrTipo_Campo = IIf(String.IsNullOrEmpty(.Fields("formato").Value.ToString) = True, "", .Fields("formato").Value.ToString)


                        ' Any formato other than "checkbox", in any case, becomes a caption label
                        ' on one row and a text box on the next row, both in column 1.
                        If lstrTipo_Campo.ToLower <> "checkbox" Then
                            intLinha = intLinha + 1

                            'Cria um label
                            lblCriterios(intLinha) = New Label
                            lblCriterios(intLinha).Text = lstrDescricao_Objeto & ":"
                            lblCriterios(intLinha).Dock = DockStyle.Fill
                            lblCriterios(intLinha).Margin = New Padding(15, 5, 15, 0)
                            tlpDetalhe.Controls.Add(lblCriterios(intLinha), 1, intLinha)

                            intLinha = intLinha + 1
                            'Cria um textBox
                            ptxtTexto(intLinha) = New TextBox
                            ptxtTexto(intLinha).Dock = DockStyle.Fill
                            ptxtTexto(intLinha).Margin = New Padding(15, 0, 15, 5)
                            tlpDetalhe.Controls.Add(ptxtTexto(intLinha), 1, intLinha)
                            ' The text box takes the column's name because MontarFiltro writes
                            ' Name straight into the WHERE clause.
                            ptxtTexto(intLinha).Name = lstrNome_Objeto

                            'Guarda nela o tipo de pesquisa: "I" é exato, os demais são aproximados
                            ptxtTexto(intLinha).Tag = lstrTipo_Pesquisa

                        Else

                            ' A check box takes one row and leaves the next row empty. This keeps
                            ' every criterion at two rows, so the height table below fits.
                            intLinha = intLinha + 1
                            pchkCheckBox(intLinha) = New CheckBox
                            pchkCheckBox(intLinha).Text = lstrDescricao_Objeto
                            pchkCheckBox(intLinha).Dock = DockStyle.Fill
                            pchkCheckBox(intLinha).Margin = New Padding(15, 0, 15, 5)
                            tlpDetalhe.Controls.Add(pchkCheckBox(intLinha), 1, intLinha)
                            pchkCheckBox(intLinha).Name = lstrNome_Objeto
                            intLinha = intLinha + 1


                        End If

                        .MoveNext()

                    End While

                    'Fecha o Recordset
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        .Close()
                    End If

                    'Linhas que não vou usar, devo jogá-las com altura = 0
                    For i As Integer = intLinha + 1 To 14
                        Me.tlpDetalhe.RowStyles(i).Height = 0
                    Next

                    ' intLinha + 1 is the first unused row. Two, three, four or five criteria give
                    ' 5, 7, 9 or 11, and the panel height grows by 45 pixels per step from 190.
                    ' Any other count keeps the designer height.
                    Select Case intLinha + 1
                        Case 5
                            Me.tlpDetalhe.Height = 190
                        Case 7
                            Me.tlpDetalhe.Height = 235
                        Case 9
                            Me.tlpDetalhe.Height = 280
                        Case 11
                            Me.tlpDetalhe.Height = 325
                    End Select
                Else
                    MsgBox("Parâmetros de Pesquisa não configurados!", MsgBoxStyle.Exclamation, "Atenção!")
                    Me.Close()
                End If
            End With
        End If
    End Sub

    Private Sub MontarCabecalhoColunas()
        Dim adoRS As New ADODB.Recordset
        Dim strCabecalho As String
        Dim intTamanho_Coluna As Integer
        Dim strAlinhamento As String

        ' This is the same query BuscarPesquisa runs, so column i of the list matches field i of
        ' the data query.
        pstrSQL = "SELECT * FROM pesquisa WHERE tabela = """ & BuscarPrimeiraTabela() & """ " & _
                    "  AND coluna = 'S' " & _
                    "ORDER BY ordem"

        Consultar(pstrSQL, adoRS, True, False)
        With adoRS

            If .RecordCount > 0 Then
                While Not .EOF

                    strCabecalho = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString) = True, "", .Fields("descricao").Value.ToString)
                    ' A blank width becomes 0. ajustarColunas widens it later.
                    intTamanho_Coluna = IIf(String.IsNullOrEmpty(.Fields("tamanho_coluna").Value.ToString) = True, 0, .Fields("tamanho_coluna").Value.ToString)
                    strAlinhamento = IIf(String.IsNullOrEmpty(.Fields("alinhamento").Value.ToString) = True, "", .Fields("alinhamento").Value.ToString)

                    ' "C" centres the column, "E" aligns it left, and any other value aligns it
                    ' right.
                    lvResultado.Columns.Add(strCabecalho, intTamanho_Coluna, IIf(strAlinhamento = "C", HorizontalAlignment.Center, IIf(strAlinhamento = "E", HorizontalAlignment.Left, HorizontalAlignment.Right)))
                    .MoveNext()

                End While

                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End If
        End With
    End Sub

    Private Sub BuscarPesquisa()
        Dim adoRS As New ADODB.Recordset
        Dim strColuna_Banco As String = ""
        Dim bytControleBuscarDados As Integer
        Dim strNomeColuna As String = ""
        Dim strTipoColuna As String = ""
        Dim intQuantidade_Colunas As Integer
        Dim strValor_Coluna As String = ""


        lvResultado.Items.Clear()

        ' Reads the column rows again, this time to collect the field names for the SELECT list
        ' and each column's formato.
        pstrSQL = "SELECT * FROM pesquisa WHERE tabela = """ & BuscarPrimeiraTabela() & """ " & _
                    "  AND coluna = 'S' " & _
                    "ORDER BY ordem"

        Consultar(pstrSQL, adoRS, True, False)
        ' Sized from RecordCount, so the recordset must report a real count. vv holds each
        ' column's formato, indexed by zero-based position.
        Dim vv(adoRS.RecordCount - 1) As String


        With adoRS
            If .RecordCount > 0 Then
                While Not .EOF
                    strNomeColuna = IIf(String.IsNullOrEmpty(.Fields("campo").Value.ToString) = True, "", .Fields("campo").Value.ToString)

                    'os campos não podem acabar com vírgula. 
                    If .RecordCount = .AbsolutePosition Then
                        strColuna_Banco = strColuna_Banco & strNomeColuna
                    Else
                        strColuna_Banco = strColuna_Banco & strNomeColuna & ", "
                    End If

                    vv(.AbsolutePosition - 1) = IIf(String.IsNullOrEmpty(.Fields("formato").Value.ToString) = True, "", .Fields("formato").Value.ToString)
                    .MoveNext()
                End While

                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End If
        End With

        ' Example: columns codigo and nome, table "material", an exact filter codigo 5 and order
        ' "nome" give SELECT codigo, nome FROM material a WHERE codigo = "5"  ORDER BY nome.
        pstrSQL = "SELECT " & strColuna_Banco & " FROM " & BuscarTabelaPesquisa() & MontarFiltro() & pstrOrdem


        Consultar(pstrSQL, adoRS, True, False)
        With adoRS
            If .RecordCount > 0 Then
                While Not .EOF
                    ' Fields are read by position and must line up with the list columns. A
                    ' formato of "standard" uses VB's Standard number format, a blank formato
                    ' keeps the raw text, and any other value is passed to Formatar.
                    intQuantidade_Colunas = lvResultado.Columns.Count - 1
                    For bytControleBuscarDados = 0 To intQuantidade_Colunas
                        If LCase(Trim(vv(bytControleBuscarDados))) = "standard" Then
                            strValor_Coluna = Format(IIf(String.IsNullOrEmpty(.Fields(bytControleBuscarDados).Value.ToString) = True, "", .Fields(bytControleBuscarDados).Value.ToString), "Standard")
                        ElseIf Len(Trim(vv(bytControleBuscarDados))) = 0 Then
                            strValor_Coluna = IIf(String.IsNullOrEmpty(.Fields(bytControleBuscarDados).Value.ToString) = True, "", .Fields(bytControleBuscarDados).Value.ToString)
                        Else
                            strValor_Coluna = Formatar(IIf(String.IsNullOrEmpty(.Fields(bytControleBuscarDados).Value.ToString) = True, "", .Fields(bytControleBuscarDados).Value.ToString), vv(bytControleBuscarDados), True)
                        End If

                        ' Field 0 starts a new item with image index 0, and each later field
                        ' becomes a sub-item of that same item.
                        If bytControleBuscarDados = 0 Then
                            ListItens = lvResultado.Items.Add(strValor_Coluna, 0)
                        Else
                            ListItens.SubItems.Add(strValor_Coluna)
                        End If

                        ' Runs for each field but always targets the newest item. Every second
                        ' item (the 2nd, 4th, and so on) gets a WhiteSmoke background.
                        If (lvResultado.Items.Count Mod 2 = 0) Then
                            lvResultado.Items(lvResultado.Items.Count - 1).BackColor = System.Drawing.Color.WhiteSmoke
                        End If

                    Next
                    .MoveNext()
                End While

                StatusStrip.Items(0).Text = lvResultado.Items.Count & " objetos(s)"
                ajustarColunas()

            Else
                lvResultado.Items.Clear()
                StatusStrip.Items(0).Text = "0 objetos(s)"
            End If

            If .State = ADODB.ObjectStateEnum.adStateOpen Then
                .Close()
            End If
        End With

        lvResultado.Focus()
        ' With no results, nothing is selected. Otherwise the item at
        ' pintUltimoRegistroSelecionado is selected and focused.
        If lvResultado.Items.Count > 0 Then
            lvResultado.Items(pintUltimoRegistroSelecionado).Selected = True
            lvResultado.Items(pintUltimoRegistroSelecionado).Focused = True
        End If

    End Sub

    Private Function MontarFiltro() As String

        Dim lstrR_Filtro As String
        Dim objControles As Object
        ' Starts with " WHERE " and appends "condition AND " for each filled text box, in control
        ' order. intControle counts the conditions added.
        Dim lstrFiltro As String = " WHERE "
        Dim intControle As Integer = 0

        For Each objControles In tlpDetalhe.Controls

            'Só trabalho com textbox...
            If TypeOf objControles Is TextBox Then

                'Verifica se o controle possui um valor
                If Len(Trim(objControles.Text)) > 0 Then

                    'Se o filtro for exato
                    If objControles.Tag = "I" Then
                        ' Tag "I" gives an exact match, and any other tag gives a LIKE with % on
                        ' both sides. Either way the value goes inside double quotes after
                        ' EscaparTexto.
                        lstrFiltro = lstrFiltro & objControles.Name & " = """ & EscaparTexto(objControles.Text) & """ AND "
                    Else    'Se o filtro for aproximado
                        lstrFiltro = lstrFiltro & objControles.Name & " LIKE ""%" & EscaparTexto(objControles.Text) & "%"" AND "
                    End If
                    intControle = intControle + 1
                End If

            ElseIf TypeOf objControles Is CheckBox Then
                'Material apenas tem um CheckBox (baixado) onde mostro só os ativos. se estivar checado mostra baixados
                'Considerando que campo vazio na tabela material é igual a mostrar apenas os ativos
                If pstrTabelaDePesquisa = "material" Then
                    If (objControles.checked = False) Then
                        lstrFiltro = lstrFiltro & "(" & objControles.Name & " IS NULL OR " & objControles.Name & " = '') AND "
                        intControle = intControle + 1
                    End If
                End If


            End If
        Next

        ' With criteria but no extra condition or join, the last 4 characters ("AND ") are cut,
        ' leaving a trailing space. If extra text exists, the " AND " stays so that text can
        ' follow it.
        If intControle > 0 Then
            lstrR_Filtro = lstrFiltro
            ' Len gives 0 for blank text, and comparing with Nothing compares with 0 here.
            If Len(Trim(pstrCondicaoPadrao)) = Nothing And Len(Trim(pstrRelacionamento)) = Nothing Then
                lstrR_Filtro = Mid(lstrFiltro, 1, Len(lstrFiltro) - 4)
            End If
        Else
            lstrR_Filtro = ""
            ' With no criteria, " WHERE " is kept only when a condition or join follows it.
            ' Otherwise the filter is empty.
            If Len(Trim(pstrCondicaoPadrao)) > 0 Or Len(Trim(pstrRelacionamento)) > 0 Then
                lstrR_Filtro = lstrFiltro & lstrR_Filtro
            End If
        End If

        lstrR_Filtro = lstrR_Filtro & pstrCondicaoPadrao
        ' A condition and a join are joined by AND. For example, no criteria plus "a.ativo = 1"
        ' and "a.id = b.id" give " WHERE a.ativo = 1 AND a.id = b.id".
        If Len(Trim(pstrCondicaoPadrao)) > 0 And Len(Trim(pstrRelacionamento)) > 0 Then
            lstrR_Filtro = lstrR_Filtro & " AND " & pstrRelacionamento
        Else
            lstrR_Filtro = lstrR_Filtro & pstrRelacionamento
        End If
        Return (lstrR_Filtro)
    End Function

    'Protege o texto digitado antes de colocá-lo entre aspas no SQL
    Private Function EscaparTexto(ByVal astrTexto As String) As String
        ' Backslashes are doubled first, and then each double quote is doubled. For example, a\"b
        ' becomes a\\""b.
        Return Replace(Replace(astrTexto, "\", "\\"), """", """""")
    End Function

    Private Sub btnPesquisa_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        ' Rebuilds the list from the current criteria, then selects and focuses the first item
        ' instead of pintUltimoRegistroSelecionado.
        BuscarPesquisa()
        lvResultado.Focus()
        If lvResultado.Items.Count > 0 Then
            lvResultado.Items(0).Selected = True
            lvResultado.Items(0).Focused = True
        End If
    End Sub

    Private Sub lvResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResultado.DoubleClick
        ' Flags this close route so FormClosed keeps the double-clicked item selected.
        pblnDeuUmDuploClique = True
        Me.Close()
    End Sub

    Private Sub lvResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvResultado.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Closes without setting the double-click flag, so FormClosed clears the
                ' selection.
                Me.Close()
        End Select
    End Sub

    Private Sub frmCadPesquisa_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Unless the form closed by double-click, the selection is cleared. SelectedItems is then
        ' empty after Enter, Escape or the close button.
        If pblnDeuUmDuploClique = False Then
            lvResultado.SelectedItems.Clear()
        End If
        ' Balances the disable in Load on every close route.
        Me.Owner.Enabled = True
        Me.Owner.BringToFront()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Handles Escape at form level, so it closes the dialog from any control.
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Sizes each column to the wider of its header and its contents. It auto-sizes once for each
    ''' and keeps the larger width, so a header of 80 px and content of 120 px give 120.
    ''' </summary>
    Private Sub ajustarColunas()
        'Tamanho das colunas
        Dim intAumenta As Integer
        Dim intAumenta_Conteudo As Integer

        For i As Integer = 0 To lvResultado.Columns.Count - 1
            intAumenta = 0
            intAumenta_Conteudo = 0
            lvResultado.Columns(i).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            intAumenta = lvResultado.Columns(i).Width

            lvResultado.Columns(i).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            intAumenta_Conteudo = lvResultado.Columns(i).Width

            'Compara qual tem o maior conteudo
            If intAumenta < intAumenta_Conteudo Then
                intAumenta = intAumenta_Conteudo
            End If

            'Seta o maior valor de comparação
            lvResultado.Columns(i).Width = intAumenta

        Next
    End Sub

    Private Sub lvResultado_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResultado.SelectedIndexChanged
    End Sub
End Class
