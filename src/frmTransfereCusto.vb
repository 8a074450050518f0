''' <summary>
''' Moves one cost entry to another order. The user loads the source cost through BuscaDadosCusto
''' and the destination order through BuscaDadosOrdem, either from the search forms opened by the
''' two search buttons or from frmCadPesquisa when this form is re-enabled. Both fill text boxes,
''' and HistoricoDestino rebuilds the destination history from those boxes and the date. The
''' transfer button or Ctrl+T runs ValidarForm, which checks the required boxes, sends one UPDATE
''' through Transferir and then clears the form. The pstrSQL field is shared scratch space that each
''' query method overwrites.
''' </summary>
Public Class frmTransfereCusto

    ''' <summary>
    ''' Holds the last SQL built by Transferir, BuscaDadosCusto or BuscaDadosOrdem. Each method
    ''' assigns it before use, so no value carries over between calls.
    ''' </summary>
    Dim pstrSQL As String = ""

    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        ' Fires whenever the form is re-enabled. Nothing happens unless frmCadPesquisa has a
        ' selection. The first column of the first selected row is taken as the id, and the table
        ' reported by BuscarPrimeiraTabela decides whether it loads the source cost or the
        ' destination order.
        If Me.Enabled = True Then
            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                Select Case frmCadPesquisa.BuscarPrimeiraTabela
                    Case "lan_custo" : Me.BuscaDadosCusto(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                    Case "cad_ordem" : Me.BuscaDadosOrdem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                    Case Else : MsgBox("Pesquisa não econtrada", vbExclamation, gstrTituloMensagem)
                End Select

            End If
        End If
        
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the history first and then normalises the date, so the history holds the date text
    ''' as it was before formatting. The UPDATE runs only when MostrarCamposNaoPreenchidos reports
    ''' that every required box is filled. The return value is untyped, so it is an Object holding
    ''' that result.
    ''' </summary>
    Private Function ValidarForm()

        HistoricoDestino()
        txtData.Text = FormatarData(txtData, 2)

        ValidarCampoObrigatorio(txtId_custo, "Custo deve ser selecionado", "")
        ValidarCampoObrigatorio(txtId_ordem_destino, "Ordem de destino deve ser selecionada", "")
        ValidarCampoObrigatorio(txtData, "Data deve ser informada", "/")
        Dim lbln = MostrarCamposNaoPreenchidos()

        If lbln Then
            Transferir()
        End If
        Return lbln
    End Function

    ''' <summary>
    ''' Doubles each backslash and each double quote so a value stays inside the double-quoted
    ''' literals in Transferir. For example, ab"c\ becomes ab""c\\.
    ''' </summary>
    Private Function EscaparSQL(ByVal astrValor As String) As String
        Return astrValor.Replace("\", "\\").Replace("""", """""")
    End Function

    Private Sub Transferir()

        ' Text values pass through EscaparSQL. The date goes through CDate and is written as
        ' yyyy-MM-dd, so an unparseable txtData throws here. The user id and the cost id are
        ' concatenated as they stand, and the WHERE clause targets only the row in txtId_custo.
        pstrSQL = "UPDATE lan_custo SET " & _
                  "id_ordem = """ & EscaparSQL(txtId_ordem_destino.Text) & """, " & _
                  "id_tipo_ordem = """ & EscaparSQL(txtIdTipoOrdem.Text) & """, " & _
                  "cod_ordem = """ & EscaparSQL(txtCod_tipo_ordem_destino.Text) & """, " & _
                  "sub_ordem = """ & EscaparSQL(txtSub_ordem_destino.Text) & """, " & _
                  "titulo = """ & EscaparSQL(txtTitulo_destino.Text) & """, " & _
                  "conta = """ & EscaparSQL(txtConta_contab_destino.Text) & """, " & _
                  "data = """ & Format(CDate(txtData.Text), "yyyy-MM-dd") & """, " & _
                  "compl_hp = """ & EscaparSQL(txtHistorico_destino.Text) & """, " & _
                  "data_hora_usuario = """ & Format(Now(), "yyyy-MM-dd HH:mm:ss") & """, " & _
                  "id_usuario = """ & usuario.id & """ " & _
                   "WHERE id_lan_custo = " & txtId_custo.Text

        ' The form is cleared after a failure as well as after a success, so the user must reload
        ' both sides before retrying.
        If Executar(pstrSQL, True, 0, "") = True Then
            MsgBox("Custos transferidos com sucesso.", vbInformation, gstrTituloMensagem)
        Else
            MsgBox("Problemas ao transferir custos.", vbCritical + vbOKOnly, gstrTituloMensagem)
        End If
        LimparCamposLocal()

    End Sub


    Private Sub LimparCamposLocal()

        ' Passes btnPesCusto to the shared clearing helper along with the form.
        LimparCamposDoForm(Me, btnPesCusto)

    End Sub


    ''' <summary>
    ''' Joins the cost to its order on cod_ordem, sub_ordem and modelo_ordem, then joins the order
    ''' to its type for the code and account. Only the recordset's current row is copied into the
    ''' source boxes.
    ''' </summary>
    Public Sub BuscaDadosCusto(ByVal aintId As Integer)

        Dim rst As New ADODB.Recordset
        pstrSQL = "SELECT " & _
                  "c.id_lan_custo, " & _
                  "c.compl_hp, " & _
                  "o.id_ordem, " & _
                  "t.cod_tipo_ordem, " & _
                  "o.sub_ordem, " & _
                  "o.descricao, " & _
                  "t.cod_conta " & _
                  "FROM " & _
                  "lan_custo AS c, " & _
                  "cad_ordem AS o, " & _
                  "cad_tipo_ordem AS t " & _
                  "WHERE " & _
                  "c.cod_ordem = o.cod_ordem " & _
                  "  AND c.sub_ordem = o.sub_ordem " & _
                  "  AND c.modelo_ordem = o.modelo_ordem " & _
                  "  AND o.id_tipo_ordem = t.id_tipo_ordem " & _
                  "  AND c.id_lan_custo = " & aintId

        If Consultar(pstrSQL, rst, True, False) = True Then

            With rst

                ' Each field is turned into text, and an empty value is stored as "". IIf
                ' evaluates both branches, so ToString runs twice for every field.
                txtId_custo.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("id_lan_custo").Value.ToString), "", .Fields("id_lan_custo").Value.ToString), _
                                            "######", True)
                txtHistorico_origem.Text = IIf(String.IsNullOrEmpty(.Fields("compl_hp").Value.ToString), "", .Fields("compl_hp").Value.ToString)
                txtId_ordem_origem.Text = IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString), "", .Fields("id_ordem").Value.ToString)
                txtCod_tipo_ordem_origem.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), "", .Fields("cod_tipo_ordem").Value.ToString), _
                                                    "######", True)

                txtSub_ordem_origem.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString), "", .Fields("sub_ordem").Value.ToString)
                txtCod_conta_origem.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)
                txtTitulo_origem.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)

                ' Closes the recordset only if Consultar left it open.
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If

            End With
        End If

    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.T Then
            btTransferir.PerformClick()
        End If

    End Sub

    Private Sub btnPesOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesCusto.Click

        Dim objPesquisa As New frmPesquisaSimples

        With objPesquisa
            .p1FormOrigem = Me
            .p2MetodoOrigem = "BuscaDadosCusto"
            ' Lists costs joined to their cost types. Both tables are restricted to the current
            ' modelo_ordem, and the newest id comes first.
            .p3Tabela = "lan_custo AS a, cad_tipo_custo AS b"
            ' gstrModeloOrdem is placed inside double-quoted literals without EscaparSQL.
            .p4CriterioOpcional = " a.cod_tipo_custo = b.cod_tipo_custo " & _
                                  "AND a.modelo_ordem = """ & gstrModeloOrdem & """ " & _
                                  "AND b.modelo_ordem = """ & gstrModeloOrdem & """ "
            .p5OrdemListagem = " a.id_lan_custo DESC"
            .p6Colunas = p6Custos
            .p7ColunasLista = p7Custos
            .p8ColunasFiltro = p8Custos
            .Show(Me)
        End With

    End Sub

    Private Sub btnPesOrdemDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesOrdemDestino.Click

        Dim objPesquisa As New frmPesquisaSimples

        With objPesquisa
            .p1FormOrigem = Me
            .p2MetodoOrigem = "BuscaDadosOrdem"
            .p3Tabela = "cad_ordem"
            ' Limits destination orders to the current modelo_ordem, newest first.
            .p4CriterioOpcional = " modelo_ordem = """ & gstrModeloOrdem & """ "
            .p5OrdemListagem = "id_ordem DESC"
            .p6Colunas = p6EspelhoSimplesComACOC
            .p7ColunasLista = p7EspelhoSimplesComACOC
            .p8ColunasFiltro = p8EspelhoSimplesComACOC
            .Show(Me)
        End With

    End Sub

    ''' <summary>
    ''' Fills the destination boxes. An empty id becomes 0, and an empty cod_tipo_ordem becomes "0"
    ''' before the five-place mask is applied. HistoricoDestino then runs so the history reflects
    ''' the new destination.
    ''' </summary>
    Public Sub BuscaDadosOrdem(ByVal aintid As Integer)
        Dim rst As New ADODB.Recordset
        pstrSQL = "SELECT o.id_ordem, " & _
                  "o.id_tipo_ordem, " & _
                  "t.cod_tipo_ordem, " & _
                  "o.sub_ordem, " & _
                  "o.descricao, " & _
                  "t.cod_conta " & _
                  "FROM " & _
                  "cad_ordem AS o, " & _
                  "cad_tipo_ordem AS t " & _
                  "WHERE " & _
                  "id_ordem = " & aintid & _
                  "   AND o.id_tipo_ordem = t.id_tipo_ordem "

        If Consultar(pstrSQL, rst, True, False) = True Then

            With rst

                txtId_ordem_destino.Text = IIf(String.IsNullOrEmpty(.Fields("id_ordem").Value.ToString), 0, .Fields("id_ordem").Value.ToString)
                txtIdTipoOrdem.Text = IIf(String.IsNullOrEmpty(.Fields("id_tipo_ordem").Value.ToString), 0, .Fields("id_tipo_ordem").Value.ToString)
                txtCod_tipo_ordem_destino.Text = Formatar(IIf(String.IsNullOrEmpty(.Fields("cod_tipo_ordem").Value.ToString), "0", .Fields("cod_tipo_ordem").Value.ToString), _
                                                    "#####", True)

                txtSub_ordem_destino.Text = IIf(String.IsNullOrEmpty(.Fields("sub_ordem").Value.ToString), "", .Fields("sub_ordem").Value.ToString)
                txtTitulo_destino.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                txtConta_contab_destino.Text = IIf(String.IsNullOrEmpty(.Fields("cod_conta").Value.ToString), "", .Fields("cod_conta").Value.ToString)
                HistoricoDestino()

                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    .Close()
                End If
            End With
        End If

    End Sub


    Private Sub HistoricoDestino()

        ' Uses origin fields, not destination ones. For example, model M, origin code 12 and
        ' suborder 3 give "... CUSTO DA M 12-3 NA DATA DE " followed by the current date text.
        txtHistorico_destino.Text = "TRANSF. DE RECLASSIFICAÇÃO DE CUSTO DA " & gstrModeloOrdem & " " & txtCod_tipo_ordem_origem.Text & "-" & txtSub_ordem_origem.Text & " NA DATA DE " & txtData.Text

    End Sub

    ''' <summary>
    ''' Leaving the date box normalises the date and rebuilds the history, which keeps the history's
    ''' date in step with the box.
    ''' </summary>
    Private Sub txtData_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtData.LostFocus
        txtData.Text = FormatarData(txtData, 2)
        HistoricoDestino()
    End Sub


    Private Sub btTransferir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTransferir.Click

        ' The validation result is ignored, because ValidarForm already performs the transfer and
        ' shows the messages.
        ValidarForm()

    End Sub
End Class
