Imports ADODB

''' <summary>
''' Maintenance form for the cad_consorcio table: it loads, saves and deletes one record at a time,
''' identified by the text in txtId_consorcio.
''' </summary>
Public Class frmCadConsorcio

    'Variável da SQL em nível de Formulário
    Dim pstrSQL As String = ""

    ''' <summary>
    ''' When the form is enabled again, it reloads the record whose id is in the first column of the
    ''' row selected in frmCadPesquisa's result list; nothing happens if no row is selected.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                BuscaDados(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is turned into upper case before it reaches the focused control.
    ''' </summary>
    Private Sub TudoMaiusculo(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        e.KeyChar = CChar(e.KeyChar.ToString.ToUpper)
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

    ''' <summary>
    ''' The search form gets this form and the method name "BuscaDados", the public loader below
    ''' that takes the chosen id as a string, plus the table, the sort column and the column sets
    ''' shared for this table.
    ''' </summary>
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim frmPesquisa As New frmPesquisaSimples
        With frmPesquisa
            .p1FormOrigem = Me
            .p2MetodoOrigem = "BuscaDados"
            .p3Tabela = "cad_consorcio"
            .p4CriterioOpcional = ""
            .p5OrdemListagem = "id_consorcio"
            .p6Colunas = p6Consorcio
            .p7ColunasLista = p7Consorcio
            .p8ColunasFiltro = p8Consorcio
            .Show(Me)
        End With
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each required-field check runs even after an earlier one fails, so all problems can be shown
    ''' together; only a True result from MostrarCamposNaoPreenchidos leads to Salvar.
    ''' </summary>
    Private Function ValidarForm()
        'Validando o DESCRICAO
        ValidarCampoObrigatorio(txtDescricao, "Descrição deve ser informada", "")
        'Validando o Sigla
        ValidarCampoObrigatorio(txtSigla, "Sigla deve ser informada", "")
        'Validando o CNPJ
        ValidarCampoObrigatorio(txtCnpj, "CNPJ deve ser informado", "./-")
        'Validando o Percentual
        ValidarCampoObrigatorio(txtPercentual, "Percentual deve ser informado", "")

        'CNPJ Informado deve ser Válido
        ValidarCampoCPF_CNPJ(txtCnpj, "CPF/CNPJ Inválido", "J")
        'Se NÃO existe campos para serem exibidos, executa a gravação.
        ValidarForm = MostrarCamposNaoPreenchidos()
        If ValidarForm Then
            Salvar()
        End If
    End Function

    ''' <summary>
    ''' Backslashes are doubled first, then double quotes get a backslash, so the text can sit
    ''' inside the double-quoted literals Salvar builds; reversing the order would double the
    ''' backslashes just added.
    ''' </summary>
    Private Function EscaparTexto(ByVal astrTexto As String) As String
        Return Replace(Replace(astrTexto, "\", "\\"), """", "\""")
    End Function

    ''' <summary>
    ''' Both INSERT and UPDATE use the "SET column = value" form, so one list of assignments serves
    ''' both, and only UPDATE gets a WHERE clause.
    ''' </summary>
    Private Sub Salvar()

        'Sem valor de Id_consorcio, faz um INSERT.
        If Len(Trim(txtId_consorcio.Text)) = 0 Then
            'INSERT
            pstrSQL = "INSERT INTO cad_consorcio SET "
        Else
            'UPDATE 
            pstrSQL = "UPDATE cad_consorcio SET "
        End If

        'montando a instrução SQL
        pstrSQL += "descricao  = """ & EscaparTexto(txtDescricao.Text) & """, "
        pstrSQL += "sigla      = """ & EscaparTexto(txtSigla.Text) & """, "
        pstrSQL += "cnpj       = """ & EscaparTexto(txtCnpj.Text) & """, "
        ' CDbl parses with the current culture, and the result is turned back into text with a
        ' comma decimal, so the comma becomes a dot: "12,50" gives 12.5, then "12,5", then "12.5".
        pstrSQL += "percentual = """ & Replace(CDbl(txtPercentual.Text), ",", ".") & """, "
        pstrSQL += "data_hora_usuario = """ & Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL += "id_usuario = """ & usuario.id & """ "

        'Para alterar, acrescenta WHERE ao final da instrução SQL
        If Len(Trim(txtId_consorcio.Text)) > 0 Then
            ' The id goes in without quotes, so it must be plain numeric text.
            pstrSQL += "WHERE id_consorcio = " & txtId_consorcio.Text
        End If
        ' After the statement runs, the fields are cleared, so a following save starts as an
        ' INSERT.
        Executar(pstrSQL)
        'Limpando as variáveis.
        LimparCamposLocal()
    End Sub

    Private Sub LimparCamposLocal()
        LimparCamposDoForm(Me, txtDescricao)
    End Sub


    Public Sub BuscaDados(ByVal astrId As String)
        Dim rs As New Recordset
        pstrSQL = "SELECT * FROM  cad_consorcio " & _
                  "WHERE id_consorcio = " & astrId

        ' If several rows came back, each overwrites the fields and the last one wins; with a
        ' single id there is normally one row.
        If Consultar(pstrSQL, rs) Then
            With rs
                If .RecordCount > 0 Then
                    Do Until .EOF

                        txtDescricao.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                        txtSigla.Text = IIf(String.IsNullOrEmpty(.Fields("sigla").Value.ToString), "", .Fields("sigla").Value.ToString)
                        txtCnpj.Text = IIf(String.IsNullOrEmpty(.Fields("cnpj").Value.ToString), "", .Fields("cnpj").Value.ToString)
                        ' The "standard" format matches what the LostFocus handler applies, so
                        ' loaded and edited percentages look the same.
                        txtPercentual.Text = Format(IIf(String.IsNullOrEmpty(.Fields("percentual").Value.ToString), "", .Fields("percentual").Value.ToString), "standard")
                        txtId_consorcio.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_consorcio").Value.ToString), "", .Fields("id_consorcio").Value.ToString), "######")

                        .MoveNext()
                    Loop
                End If
                ' The recordset is closed only when it is still open.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    Private Sub Excluir()
        'Sem valor de id, não faz exclusão.
        If Len(Trim(txtId_consorcio.Text)) = 0 Then Exit Sub

        ' The delete runs only on a Yes answer; the description is quoted in the prompt so the
        ' user can see which record is meant.
        If MsgBox("Tem certeza de que deseja excluir o Consórcio `" & txtDescricao.Text & "`?", vbYesNo + vbQuestion, gstrTituloMensagem) = vbYes Then
            'DELETE
            pstrSQL = "DELETE FROM cad_consorcio WHERE id_consorcio = " & txtId_consorcio.Text
            Executar(pstrSQL)
            LimparCamposLocal()
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Ao pressionar <esc> fecha o formulário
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
            ' Enter moves focus to the next control, the same as pressing Tab.
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub ExecutarGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       txtSigla.GotFocus, txtCnpj.GotFocus, txtDescricao.GotFocus, txtPercentual.GotFocus
        ' The sender is late-bound; selecting all the text on focus lets typing replace the whole
        ' value.
        sender.SelectAll()
    End Sub

    Private Sub txtPercentual_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercentual.KeyPress
        ' Which keys the percentage field accepts is decided by somenteDouble.
        somenteDouble(e.KeyChar, txtPercentual, False)
    End Sub

    Private Sub FormatarDecimal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercentual.LostFocus

        'Se NÃO existe algum número no campo, limpa o campo.
        If Len(Trim(RetirarCaracter(txtPercentual.Text, ",.-"))) > 0 Then
            ' The string "100,00" is converted for the numeric comparison, so "150" becomes
            ' "100,00" while "85" stays as it is.
            If CDbl(txtPercentual.Text) > "100,00" Then
                txtPercentual.Text = "100,00"
            End If
        Else
            txtPercentual.Text = ""
        End If

        ' Runs on both branches, so the field always ends up in the standard two-decimal form, for
        ' example "85" becomes "85,00".
        txtPercentual.Text = Format(txtPercentual.Text, "standard")
    End Sub

    Private Sub frmCadConsorcio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btNovo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

    End Sub
End Class
