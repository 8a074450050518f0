''' <summary>
''' Exports cost entries and their items for a chosen period into the journal tables of an
''' accounting database, grouped under a named batch. On load, the form sets the period to the whole
''' configured accounting month and builds a default batch code. The export button first validates
''' the required fields. It then runs two phases in a fixed order: Apaga_Todas_Exportacoes_Contabil
''' removes journal headers left by earlier exports of the same period and batch, and
''' Executa_Lancamentos reads the cost items and writes one header per cost entry plus one detail
''' row per item. The phases share the schema name and the configured year and month held in the
''' fields, and report progress through Atualizar_Barra_Progresso. Lotes_Abertos_String_v2015 must
''' run before Get_Lote, because it creates the batch that Get_Lote later looks up.
''' </summary>
Public Class FrmExportarContabilidade
    ''' <summary>
    ''' Name of the accounting schema, read once from config with an empty default. It prefixes the
    ''' diario, diario_det and lote tables in every statement built here. The chart of accounts is
    ''' always read from the fixed ctb schema instead.
    ''' </summary>
    Private istrBD_Contabil As String = getConfig("integracao.bd.contabil", "")
    ''' <summary>
    ''' Configured accounting year and month, reloaded on every export click. They are used only to
    ''' fill anomes when Lotes_Abertos_String_v2015 inserts a batch that does not exist yet.
    ''' </summary>
    Private istr_Ano_Contabil As String = CStr(0)
    Private istr_Mes_Contabil As String = CStr(0)

    ''' <summary>
    ''' Builds the default batch code from the order model prefix, a space, the two-digit month, a
    ''' slash and the last two digits of the year. For example, prefix X with month 7 of a year
    ''' ending in 25 gives "X 07/25".
    ''' </summary>
    Private Sub FrmExportarContabilidade_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim strAno As String
        Dim strMes As String
        Dim dtCont As Date


        'Seta icones
        If Not Owner Is Nothing Then Icon = Owner.Icon

        ' Year and month arrive as strings, and DateSerial converts them implicitly. An empty or
        ' non-numeric config value therefore raises an error here and the form fails to load.
        strAno = getConfig("ANO_CONTABIL", "")
        strMes = getConfig("MES_CONTABIL", "")

        'Seta data
        dtCont = DateSerial(strAno, strMes, 1)

        ' The period starts on day 1. The end date uses DaysInMonth to reach the last day, so
        ' month 2 of a leap year ends on day 29 and month 4 ends on day 30.
        Txt_Dt_Inicio.Text = dtCont
        Txt_Dt_Fim.Text = DateSerial(dtCont.Year, dtCont.Month, Date.DaysInMonth(dtCont.Year, dtCont.Month))

        'Seta o lote
        Txt_Cod_Lote.Text = gstrModeloOrdem & " " & dtCont.Month.ToString("00") & "/" & Microsoft.VisualBasic.Right(dtCont.Year, 2)
    End Sub
    ''' <summary>
    ''' Shortcuts go through PerformClick, so they run exactly the same handlers as the toolbar
    ''' buttons. Ctrl+E exports and Ctrl+F closes.
    ''' </summary>
    Private Sub FrmExportarContabilidade_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'atalhos para controlar as acoes da janela
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.E : Tsp_Barra_Opcoes_Tsb_Exportar.PerformClick()
                Case Keys.F : Tsp_Barra_Opcoes_Tsb_Fechar.PerformClick()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    ' SuppressKeyPress stops Escape from also reaching the focused control before
                    ' the form closes.
                    e.SuppressKeyPress = True
                    Tsp_Barra_Opcoes_Tsb_Fechar.PerformClick()
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    ' Enter moves forward to the next control that has a tab stop, including
                    ' controls nested in containers, and does not wrap past the last one.
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Returns focus to the owning window and disposes the form, so a closed instance cannot be
    ''' shown again.
    ''' </summary>
    Private Sub FrmExportarContabilidade_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not Owner Is Nothing Then Owner.BringToFront()
        Me.Dispose()
    End Sub
    Private Sub FrmExportarContabilidade_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Every typed character is uppercased. The String result is converted back to a Char on
        ' assignment.
        e.KeyChar = e.KeyChar.ToString.ToUpper
    End Sub
    ''' <summary>
    ''' Year and month are reread right before exporting, so a batch created during this run carries
    ''' the currently configured month, not the value from load time.
    ''' </summary>
    Private Sub Tsp_Barra_Opcoes_Tsb_Exportar_Click(sender As System.Object, e As System.EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Exportar.Click
        istr_Ano_Contabil = getConfig("ANO_CONTABIL", "").ToString
        istr_Mes_Contabil = getConfig("MES_CONTABIL", "").ToString

        ' Nothing is deleted or written unless all required fields are filled.
        If Validar_Form() Then Exportar()
    End Sub
    Private Sub Tsp_Barra_Opcoes_Tsb_Fechar_Click(sender As System.Object, e As System.EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Fechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the two phases in order, and posting starts only after the earlier export was cleared
    ''' or found absent. Each phase returns False when the user cancels or a step fails, and that
    ''' produces the cancel message. Both phases catch their own errors, so this handler catches
    ''' only what escapes them.
    ''' </summary>
    Private Sub Exportar()
        'Inicia a transferencia dos dados
        Try
            'Primeiro, apaga registros de exportacoes anteriores ja feitas
            If Apaga_Todas_Exportacoes_Contabil() Then
                'Monta os lancamentos dos detalhes e cabecalhos
                If Executa_Lancamentos() Then
                    'Terminado o processamento
                    MessageBox.Show("Fim do processamento.", gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Processamento cancelado", gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                MessageBox.Show("Processamento cancelado", gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show("Erro: " & vbCrLf & ex.Message, gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True both after deleting and when nothing matched the filter. It returns False when
    ''' the query fails, the recordset is not open, the user declines, or a batch is closed. The
    ''' filter uses origin 4 with VIDA and a string_origem starting with the model prefix, which is
    ''' the same tagging that Executa_Lancamentos writes, so only rows from this export are touched.
    ''' </summary>
    Private Function Apaga_Todas_Exportacoes_Contabil() As Boolean
        'Apaga todos os lancamentos feito anteriormente para exportacao, 
        'para garantir que nao duplique os mesmos historicos

        Dim bln_OK As Boolean = True
        ' Ids and batch ids are read as Double. A null value becomes 0 through IIf.
        Dim dbl_Lcto_Anterior As Double = 0
        Dim dbl_Lote_Anterior As Double = 0
        Dim str_IDs_Deletar As String = String.Empty
        Dim arr_IDs_A_Deletar() As String = Nothing
        Dim strSql As String = String.Empty
        Dim rs As New ADODB.Recordset
        ' Keyed by the batch id as text, so each batch is checked only once however many headers
        ' belong to it.
        Dim col_Lotes As New Collection

        Try
            'Sql que identifica os cabecalhos que foram criados anteriormente pela exportacao
            strSql = "SELECT `id`, `id_lote` " & _
                    " FROM `" & istrBD_Contabil & "`.`diario`" & _
                    " WHERE `data` BETWEEN '" & TratarData(Txt_Dt_Inicio.Text) & "'" & _
                    " AND '" & TratarData(Txt_Dt_Fim.Text) & "' " & _
                    "  AND `id_string_lote` = '" & EscaparSql(Txt_Cod_Lote.Text) & "' " & _
                    "   AND `id_origem` = 4" & _
                    "   AND `descricao_origem` = 'VIDA'" & _
                    "   AND `string_origem` LIKE '" & gstrModeloOrdem & "%'"

            ' Any query failure makes the whole export stop through bln_OK = False.
            If Consultar(strSql, rs, True, False) Then
                With rs
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        ' With no earlier export in the period, bln_OK stays True and posting goes
                        ' ahead without asking the user.
                        If .RecordCount > 0 Then

                            ' The default button is No, so pressing Enter on this dialog cancels
                            ' instead of deleting.
                            If MessageBox.Show("Existem lançamentos de " & gstrModeloOrdem & " no período e lote informados." & vbNewLine & vbNewLine & _
                                               "O sistema estornará estes lançamentos antes de continuar." & vbNewLine & vbNewLine & _
                                               "Tem certeza de que deseja continuar?", _
                                               gstrTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                                Lbl_Info.Text = "Estornando..."
                                Lbl_Info.Refresh()
                                ' Yields to the message loop so the new label text appears before
                                ' the loop starts.
                                Application.DoEvents()

                                'Varre os resultados
                                Do While Not .EOF
                                    dbl_Lcto_Anterior = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                                    dbl_Lote_Anterior = IIf(IsDBNull(.Fields("id_lote").Value), 0, .Fields("id_lote").Value)
                                    ' The Contains check prevents the duplicate-key error that
                                    ' Collection.Add raises. For example, thirty headers in batch
                                    ' 12 add the key "12" only once.
                                    If Not col_Lotes.Contains(dbl_Lote_Anterior.ToString) Then col_Lotes.Add(dbl_Lote_Anterior.ToString, dbl_Lote_Anterior.ToString)

                                    ' A comma is added only when the list already has content. For
                                    ' example, ids 5 and 9 produce "5,9" with no leading comma.
                                    str_IDs_Deletar = str_IDs_Deletar & IIf(str_IDs_Deletar.Trim.Length > 0, ",", "") & dbl_Lcto_Anterior.ToString
                                    .MoveNext()
                                Loop

                                'Verifica se existe algum lote fechado no sistema contabil
                                If Verifica_Lote_Integer_v2015(col_Lotes) Then

                                    ' At least one row was read, so the split array always has at
                                    ' least one element here.
                                    arr_IDs_A_Deletar = Split(str_IDs_Deletar, ",")

                                    'Apaga os registros 
                                    Atualizar_Barra_Progresso(0, arr_IDs_A_Deletar.GetUpperBound(0) + 1)

                                    For i As Integer = arr_IDs_A_Deletar.GetLowerBound(0) To arr_IDs_A_Deletar.GetUpperBound(0)
                                        'Exclui o lancamento
                                        strSql = "DELETE FROM `" & istrBD_Contabil & "`.`diario`" & _
                                                " WHERE `id` =" & arr_IDs_A_Deletar(i)
                                        ' Each header is deleted with its own statement, and the
                                        ' loop moves on to the next id whatever Executar returns.
                                        Executar(strSql, True, 0, "")

                                        Atualizar_Barra_Progresso(1)
                                    Next i

                                    'Reorganiza o autoincrement
                                    Executar("ALTER TABLE `" & istrBD_Contabil & "`.`diario` AUTO_INCREMENT = 1", True, 0, "")
                                    ' Lets the progress labels repaint after the last deletion.
                                    Application.DoEvents()
                                Else
                                    ' A closed batch was reported to the user, so the export is
                                    ' cancelled.
                                    bln_OK = False
                                End If 'Verifica_Lote_Integer_v2015
                            Else
                                ' The user chose not to remove the earlier entries, so the export
                                ' is cancelled.
                                bln_OK = False
                            End If 'Sim: apagar

                        End If 'Registros retornados
                        .Close()
                    Else
                        bln_OK = False
                    End If
                End With
            Else
                bln_OK = False
            End If 'Consulta

            Return bln_OK

Sair:
        Catch ex As Exception
            ' No message is shown here. The caller only reports that processing was cancelled.
            Return False
        Finally
            rs = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Checks every batch id through Lotes_Abertos_Integer_v2015 and lists each failing one on its
    ''' own line as " - id". It shows a single message and returns False if any batch is closed or
    ''' missing, and returns True when the list stays empty. An empty collection returns True.
    ''' </summary>
    Private Function Verifica_Lote_Integer_v2015(ByVal Col_Lotes As Collection) As Boolean
        Dim b_Tudo_Aberto As Boolean = True
        Dim str_Lcto_Com_Problema As String = String.Empty
        Dim int_Enumerador As Integer = 0
        Dim str_Lote_Str1 As String = String.Empty

        ' The collection holds strings, and each is converted to Integer as it is iterated, for
        ' example "12" becomes 12.
        For Each int_Lote As Integer In Col_Lotes
            If Not Lotes_Abertos_Integer_v2015(int_Lote) Then
                str_Lcto_Com_Problema = str_Lcto_Com_Problema & " - " & int_Lote.ToString & vbNewLine
                int_Enumerador += 1
            End If
        Next

        ' int_Enumerador counts the failing batches. It is used only to choose between the
        ' singular and plural heading of the message.
        If int_Enumerador <= 1 Then
            str_Lote_Str1 = "O lote abaixo está fechado no sistema contábil:"
        Else
            str_Lote_Str1 = "Os lotes abaixo estão fechados no sistema contábil:"
        End If

        If str_Lcto_Com_Problema.Trim.Length = 0 Then
            b_Tudo_Aberto = True
        Else
            MessageBox.Show("Existem problemas com os lotes que você está tentando estornar!" & vbNewLine & vbNewLine & _
            str_Lote_Str1 & vbNewLine & vbNewLine & str_Lcto_Com_Problema & _
            vbNewLine & vbNewLine & "Verifique os problemas encontrados e tente novamente.", gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            b_Tudo_Aberto = False
        End If

        Return b_Tudo_Aberto

    End Function
    ''' <summary>
    ''' Returns True only when a batch with this numeric id exists and its status is null or "A". A
    ''' missing batch, a failed query or an exception all give False, so the caller treats them as
    ''' closed.
    ''' </summary>
    Private Function Lotes_Abertos_Integer_v2015(ByVal Lote As Integer) As Boolean
        Dim b_Aberto As Boolean = False
        Dim strSqlBuffer As String = String.Empty
        Dim rs As New ADODB.Recordset

        Try
            strSqlBuffer = "SELECT `status`" & _
                    " FROM `" & istrBD_Contabil & "`.`lote`" & _
                    " WHERE `id` = " & Lote

            If Consultar(strSqlBuffer, rs, False, False) Then
                With rs
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' A null status counts as open. Any value other than "A" counts as
                            ' closed.
                            b_Aberto = (IIf(IsDBNull(.Fields("status").Value), "A", .Fields("status").Value).ToString = "A")
                        End If
                        .Close()
                    End If
                End With
            End If

            Return b_Aberto

Sair:
        Catch ex As Exception
            Return False
        Finally
            rs = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the loop finishes, including when the period has no entries. In that case
    ''' the "no entries" message is followed by the caller's success message. It returns False when
    ''' the batch is closed or cannot be created, the user cancels on a missing account, a batch
    ''' lookup returns 0, a detail insert fails, or an error occurs.
    ''' </summary>
    Private Function Executa_Lancamentos() As Boolean
        'Executa todos os lancamentos dos detalhes e cabecalhos
        Dim id_lancamento As Integer = 0
        Dim str_conta_contabil As String = String.Empty
        Dim dt_data_custo As Date = Nothing
        Dim str_deb_cred As String = String.Empty
        Dim str_complemento As String = String.Empty
        Dim dbl_valor As Double = 0
        Dim str_conta_debito_contabil As String = String.Empty
        Dim dbl_conta_debito_id As Double = 0
        Dim str_conta_debito_descricao As String = String.Empty
        Dim dbl_debito_total As Double = 0
        Dim dbl_credito_total As Double = 0
        Dim int_id_lote As Integer = 0
        Dim int_id_lancamento_contabil As Integer = 0
        Dim strDescricao_Lote As String = String.Empty
        ' The same origin code 4 is hard-coded in the queries of Apaga_Todas_Exportacoes_Contabil
        ' and Get_Id_Diario_E_Verifica_Existe_Cabecalho. The three places must stay equal for
        ' reruns to find earlier headers.
        Dim int_diario_Origem As Integer = 4 '1 Folha 2 Importado 3 Generico 4 Sistema Vida[VIDA]
        Dim str_String_Origem As String = String.Empty
        Dim bln_continuar As Boolean = True
        Dim strSql As String = String.Empty
        Dim rs As New ADODB.Recordset

        Try
            ' Makes sure a batch with this code exists and is open, inserting it when missing,
            ' before any rows are read.
            If Lotes_Abertos_String_v2015(Txt_Cod_Lote.Text) Then
                ' The chart of accounts is a LEFT JOIN, so an item whose account is not an active
                ' level-7 account of the company still appears, with a null conta_impressao. The
                ' complement joins the standard history text, the document number and the free
                ' complement when a history id is set, and otherwise uses only the free
                ' complement. Both the entry and the item must match the model prefix.
                strSql = "SELECT " & _
                    "       `c`.`id_lan_custo`" & _
                    "     , `i`.`cod_conta_contab`" & _
                    "     , `c`.`data`" & _
                    "     , `i`.`tipo`" & _
                    "     , IF(`c`.`id_hp` IS NOT NULL, CONCAT(`h`.`descricao`, ' ', `c`.`num_doc`, ' ', `c`.`compl_hp`), `c`.`compl_hp`) `complemento`" & _
                    "     , `i`.`valor`" & _
                    "     , `cp`.`conta_impressao`" & _
                    "     , `cp`.`id` `cp_id`" & _
                    "     , `cp`.`descricao` `cp_descricao` " & _
                    " FROM (`lan_custo_item` `i`" & _
                    " LEFT JOIN `ctb`.`plano_contas` `cp`" & _
                    " ON((`cp`.`conta_impressao` = `i`.`cod_conta_contab`" & _
                    " AND `cp`.`grau` = 7" & _
                    " AND `cp`.`ativo` = 1" & _
                    " AND `id_empresa` = " & intIdEmpresa & ")))" & _
                    "     , (`lan_custo` `c`" & _
                    " LEFT OUTER JOIN `cad_hp` `h`" & _
                    " ON((`c`.`id_hp` = `h`.`id_hp`)))" & _
                    " WHERE `c`.`id_lan_custo` = `i`.`id_lan_custo`" & _
                    "   AND `c`.`data` BETWEEN '" & TratarData(Txt_Dt_Inicio.Text) & "' AND '" & TratarData(Txt_Dt_Fim.Text) & "'" & _
                    "   AND `c`.`modelo_ordem` = '" & gstrModeloOrdem & "'" & _
                    "   AND `i`.`modelo_ordem` = '" & gstrModeloOrdem & "'"


                If Consultar(strSql, rs, True, False) Then
                    With rs
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            ' The progress maximum equals the row count, so one increment per row
                            ' fills the bar exactly.
                            If .RecordCount > 0 Then
                                Atualizar_Barra_Progresso(0, .RecordCount)

                                Do While Not .EOF
                                    ' Null fields fall back to 0 or an empty string. A null date
                                    ' becomes Nothing, which is the minimum Date value.
                                    id_lancamento = IIf(IsDBNull(.Fields("id_lan_custo").Value), 0, .Fields("id_lan_custo").Value)
                                    str_conta_contabil = IIf(IsDBNull(.Fields("cod_conta_contab").Value), "", .Fields("cod_conta_contab").Value)
                                    dt_data_custo = IIf(IsDBNull(.Fields("data").Value), Nothing, .Fields("data").Value)
                                    str_deb_cred = IIf(IsDBNull(.Fields("tipo").Value), "", .Fields("tipo").Value)
                                    str_complemento = IIf(IsDBNull(.Fields("complemento").Value), "", .Fields("complemento").Value)
                                    dbl_valor = IIf(IsDBNull(.Fields("valor").Value), 0, .Fields("valor").Value)
                                    str_conta_debito_contabil = IIf(IsDBNull(.Fields("conta_impressao").Value), "", .Fields("conta_impressao").Value)
                                    dbl_conta_debito_id = IIf(IsDBNull(.Fields("cp_id").Value), 0, .Fields("cp_id").Value)
                                    str_conta_debito_descricao = IIf(IsDBNull(.Fields("cp_descricao").Value), "", .Fields("cp_descricao").Value)

                                    'Verifica o tipo de lancamento
                                    If str_deb_cred.Trim.ToUpper = "D" Then
                                        dbl_debito_total = dbl_debito_total + dbl_valor
                                        With Lbl_Valor_Debitos
                                            .Text = Format(dbl_debito_total, "standard")
                                            .Refresh()
                                        End With
                                    Else
                                        dbl_credito_total = dbl_credito_total + dbl_valor
                                        With Lbl_Valor_Creditos
                                            .Text = Format(dbl_credito_total, "standard")
                                            .Refresh()
                                        End With
                                    End If

                                    Application.DoEvents()

                                    'Verifica se a conta esta cadastrada no plano de contas
                                    If str_conta_debito_contabil.Trim.Length = 0 Then

                                        If MessageBox.Show("Conta não cadastrada (" & str_conta_contabil & ")." & vbNewLine & vbNewLine & _
                                                       "Deseja cancelar?", _
                                                       gstrTituloMensagem, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                                            bln_continuar = False
                                            Exit Do
                                        End If
                                    Else

                                        ' Zero-value items create no header or detail, but the
                                        ' progress bar still advances through the label below.
                                        If dbl_valor = 0 Then GoTo vai


                                        ' The entry id is padded to five digits, so id 42 with
                                        ' prefix X gives "X00042". Because the string starts with
                                        ' the prefix, the LIKE filter in
                                        ' Apaga_Todas_Exportacoes_Contabil matches it on a rerun.
                                        str_String_Origem = gstrModeloOrdem & Format(id_lancamento, "00000")

                                        'Get dados do lote
                                        int_id_lote = Get_Lote(CInt(Format(dt_data_custo, "yyyyMM")), Txt_Cod_Lote.Text, strDescricao_Lote)

                                        If int_id_lote = 0 Then
                                            'Havendo um lote nao criado, obrigo a parar pois os demais tambem nao existem
                                            bln_continuar = False
                                            Exit Do
                                        End If

                                        'Verifica se ja nao existe uma contabilizacao para este lancamento
                                        int_id_lancamento_contabil = Get_Id_Diario_E_Verifica_Existe_Cabecalho(dt_data_custo, str_String_Origem)

                                        ' A new header is inserted only when none exists.
                                        ' Set_Cabecalho returns the generated id, which the
                                        ' details then reference.
                                        If int_id_lancamento_contabil = 0 Then
                                            'Cria o cabecalho
                                            int_id_lancamento_contabil = Set_Cabecalho(int_id_lote, _
                                                                                Txt_Cod_Lote.Text, _
                                                                                strDescricao_Lote, _
                                                                                dt_data_custo, _
                                                                                int_diario_Origem, _
                                                                                str_String_Origem)
                                        End If


                                        'Grava o detalhe
                                        If Not Set_Detalhe(int_id_lancamento_contabil, _
                                                    str_conta_contabil, _
                                                    Replace(Replace(UCase(str_complemento), ControlChars.Quote, ""), "'", ""), _
                                                    dbl_valor, _
                                                    str_deb_cred, _
                                                    dbl_conta_debito_id, _
                                                    str_conta_debito_descricao) Then
                                            bln_continuar = False
                                            Exit Do
                                        End If
                                    End If 'verifica contabilidade

' Jump target for skipped zero-value items, so they still advance the recordset and the progress
' bar.
vai:                                'Proximo registro
                                    .MoveNext()

                                    Atualizar_Barra_Progresso(1)
                                Loop

                            Else
                                'Nada encontrado
                                MessageBox.Show("Não foram encontrados lançamentos no período!", gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                            .Close()
                        End If
                    End With
                End If 'Consulta
            Else
                'Lote Fechado!
                MessageBox.Show("O lote " & Txt_Cod_Lote.Text & " não existe ou está fechado!", gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The batch exists with a status other than "A", or it could not be created.
                bln_continuar = False
            End If

            Return bln_continuar

Sair:
        Catch ex As Exception
            ' Errors are reported here and converted to False, so the caller shows the cancel
            ' message after this one.
            MessageBox.Show("Erro: " & vbCrLf & ex.Message, gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            rs = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Inserts one journal header with tipo R and partida S, and anomes taken from the entry date.
    ''' For example, a date in month 3 of year Y gives Y03. It also stores the batch data, the
    ''' origin code, the origin string, the current user and the current time. It returns the id of
    ''' the inserted row through getLastInsertID, so it must be called right after the insert.
    ''' </summary>
    Private Function Set_Cabecalho(ByVal Id_Lote As Integer, ByVal Id_String_Lote As String, ByVal Descricao_Lote As String, ByVal Data_Lcto As Date, ByVal Cod_Ident As Long, ByVal Cod_Lcto_Ident As String) As Integer
        'Cabecalho
        Dim strSql As String = String.Empty

        strSql = "INSERT INTO `" & istrBD_Contabil & "`.`diario`" & _
            " SET " & _
            " `data` = '" & Format(Data_Lcto, "yyyy-MM-dd") & "'," & _
            " `tipo` = 'R'," & _
            " `partida` = 'S'," & _
            " `anomes` = " & Format(Data_Lcto, "yyyyMM") & "," & _
            " `id_lote` = " & Id_Lote & "," & _
            " `id_string_lote` = '" & EscaparSql(Id_String_Lote) & "'," & _
            " `descricao_lote` = '" & EscaparSql(Descricao_Lote) & "'," & _
            " `conciliado` = 0," & _
            " `obs` = ''," & _
            " `id_origem` = " & Cod_Ident & "," & _
            " `descricao_origem` = 'VIDA'," & _
            " `string_origem` = '" & EscaparSql(Cod_Lcto_Ident) & "'," & _
            " `id_usuario` = " & usuario.id & "," & _
            " `nome_usuario` = '" & EscaparSql(usuario.nome) & "'," & _
            " `data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "'"
        Executar(strSql, True, 0, "")
        Return getLastInsertID("`" & istrBD_Contabil & "`.`diario`")

    End Function
    ''' <summary>
    ''' A negative value is stored as positive on the opposite side. For example, -150 with type D
    ''' becomes 150 as C. Any type other than exactly "C" becomes "C" when flipped. The function
    ''' returns Executar's result, or False after showing any error.
    ''' </summary>
    Private Function Set_Detalhe(ByVal Id_Header As Long, ByVal Nr_Conta As String, ByVal Desc_Hp As String, ByVal Valor As Double, ByVal Deb_Cred As String, ByVal Cp_Id As Double, ByVal Cp_Descricao As String) As Boolean
        'Detalhe

        Dim strDeb_Cred As String
        Dim blnLogou As Boolean = False
        Dim blnOK As Boolean = True
        Dim strSql As String = ""

        Try
            strDeb_Cred = Deb_Cred
            If Valor < 0 Then
                Valor = Valor * (-1)
                strDeb_Cred = IIf(Deb_Cred = "C", "D", "C")
            End If

            strSql = "INSERT INTO `" & istrBD_Contabil & "`.`diario_det`" & _
                     " SET " & _
                     "  `id_diario` = " & Id_Header & "," & _
                     " `id_conta` = " & Cp_Id & "," & _
                     " `descricao_conta` = '" & EscaparSql(Trim(Cp_Descricao)) & "'," & _
                     " `conta_formatada` = '" & EscaparSql(Nr_Conta) & "'," & _
                     " `valor` = " & Replace(Valor, ",", ".") & "," & _
                     " `id_historico_padrao` = 0," & _
                     " `descricao_historico_padrao` = '" & EscaparSql(Desc_Hp.ToUpper) & "'," & _
                     " `deb_cred` = '" & EscaparSql(strDeb_Cred) & "'"

            blnOK = Executar(strSql, True, 0, "")
            Set_Detalhe = blnOK

        Catch ex As Exception

            MessageBox.Show("Erro: " & vbCrLf & ex.Message, gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Set_Detalhe = False

        End Try
    End Function
    ''' <summary>
    ''' Nothing becomes an empty string. Backslashes are doubled and single quotes are doubled, so
    ''' A\B becomes A\\B and D'AGUA becomes D''AGUA.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        'Protege os textos gravados na instrucao SQL
        If valor Is Nothing Then Return String.Empty
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Looks up a batch by its code. When a row exists, the result is True only for a null or "A"
    ''' status. When no row exists, an open batch is inserted and the result is Executar's success.
    ''' A failed query or an exception returns False.
    ''' </summary>
    Private Function Lotes_Abertos_String_v2015(ByVal Lote As String) As Boolean
        Dim b_Aberto As Boolean = False
        Dim strSqlBuffer As String = String.Empty
        Dim rs As New ADODB.Recordset

        Try
            strSqlBuffer = "SELECT `status`" & _
                    " FROM `" & istrBD_Contabil & "`.`lote`" & _
                    " WHERE `id_string` = '" & EscaparSql(Lote) & "' "

            If Consultar(strSqlBuffer, rs, False, False) Then
                With rs
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            b_Aberto = (IIf(IsDBNull(.Fields("status").Value), "A", .Fields("status").Value).ToString = "A")
                        Else
                            strSqlBuffer = "INSERT INTO `" & istrBD_Contabil & "`.`lote`" & _
                                  " SET " & _
                                  " `id_string` = '" & EscaparSql(Lote) & "'," & _
                                  " `descricao` = 'LANÇAMENTOS " & gstrModeloOrdem & " DO MÊS'," & _
                                  " `anomes` = " & istr_Ano_Contabil & istr_Mes_Contabil.PadLeft(2, "0"c) & "," & _
                                  " `status`= 'A'," & _
                                  " `tipo` = 'P'," & _
                                  " `ativo` = 1," & _
                                  " `id_usuario` = " & usuario.id & "," & _
                                  " `data_hora_usuario` = '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "'"
                            b_Aberto = Executar(strSqlBuffer, True, 0, "")
                        End If
                        .Close()
                    End If
                End With
            Else
                'Problemas! por isso o False
                b_Aberto = False
            End If

            Return b_Aberto

Sair:
        Catch ex As Exception
            Return False
        Finally
            rs = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns an empty string when the account exists as an active level-7 account of the company.
    ''' It returns a "cancel?" prompt when no such account is found, and an error prompt when the
    ''' query throws. A failed query or a closed recordset also returns an empty string.
    ''' </summary>
    Private Function Verifica_Existe_Contabilidade(ByVal Conta_Contabil As String) As String
        Dim str_mensagem As String = String.Empty
        Dim strSqlBuffer As String = String.Empty
        Dim rs As New ADODB.Recordset

        Try
            strSqlBuffer = "SELECT `conta_impressao` " & _
             " FROM `ctb`.`plano_contas`" & _
             " WHERE `conta_impressao` = '" & EscaparSql(Conta_Contabil) & "'" & _
             "   AND `grau` = 7" & _
             "   AND `ativo`" & _
             "   AND `id_empresa` = " & intIdEmpresa

            If Consultar(strSqlBuffer, rs, True, False) Then
                With rs
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        'Consulta ok, mas nenhum registro foi encontrado
                        If .RecordCount = 0 Then str_mensagem = "Conta não cadastrada (" & Conta_Contabil & ")." & vbNewLine & vbNewLine & _
                                                                "Deseja cancelar?"
                        .Close()
                    End If
                End With
            End If

            Return str_mensagem

Sair:
        Catch ex As Exception
            'Se a consulta deu erro, retorna a mensagem de erro
            Return "Ocorreu um erro ao consultar a Conta " & Conta_Contabil & "!" & vbNewLine & vbNewLine & "Deseja cancelar?"
        Finally
            rs = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the id of the first header with this date, origin 4, VIDA and this origin string. It
    ''' returns 0 when there is no match, the query fails, or an error occurs, and the caller then
    ''' creates a new header.
    ''' </summary>
    Private Function Get_Id_Diario_E_Verifica_Existe_Cabecalho(ByVal Data_Lacto As Date, ByVal Cod_Lacto_Ident As String) As Integer
        'Verifica se ja foi criado um cabecalho para este valor
        Dim int_id_cabecalho As Integer = 0
        Dim strSqlBuffer As String = String.Empty
        Dim rs As New ADODB.Recordset

        Try
            strSqlBuffer = "SELECT `id` " & _
                " FROM `" & istrBD_Contabil & "`.`diario`" & _
                " WHERE `data` = '" & Format(Data_Lacto, "yyyy-MM-dd") & "'" & _
                "   AND `id_origem` = 4" & _
                "   AND `descricao_origem` = 'VIDA'" & _
                "   AND `string_origem` = '" & Cod_Lacto_Ident & "'"

            If Consultar(strSqlBuffer, rs, True, False) Then
                With rs
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            int_id_cabecalho = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                        End If
                        .Close()
                    End If
                End With
            End If

            Return int_id_cabecalho

Sair:
        Catch ex As Exception
            Return 0
        Finally
            rs = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the id of the batch with this month and code, and fills Descricao through ByRef.
    ''' When nothing is found the id is 0 and Descricao keeps the value it had on entry.
    ''' </summary>
    Private Function Get_Lote(ByVal Ano_Mes As Integer, ByVal Id_String As String, ByRef Descricao As String) As Integer
        'Retorna o id do lote
        Dim int_id_lote As Integer = 0
        Dim strSqlBuffer As String = String.Empty
        Dim rs As New ADODB.Recordset

        Try
            strSqlBuffer = "SELECT `id`, `id_string`, `descricao` " & _
                " FROM `" & istrBD_Contabil & "`.`lote`" & _
                " WHERE `anomes` = " & Ano_Mes & _
                " AND `id_string` = '" & EscaparSql(Id_String) & "' "

            If Consultar(strSqlBuffer, rs, True, False) Then
                With rs
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            int_id_lote = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                            Descricao = IIf(IsDBNull(.Fields("descricao").Value), "", .Fields("descricao").Value)

                        End If
                        .Close()
                    End If
                End With
            End If

            Return int_id_lote

Sair:
        Catch ex As Exception
            Return 0
        Finally
            rs = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Checks a collection of batch codes through Lotes_Abertos_String_v2015, so a missing code is
    ''' inserted as an open batch and passes when the insert succeeds. The closed ones are shown in
    ''' one message and False is returned, while an empty problem list returns True.
    ''' </summary>
    Private Function Verifica_Lote_String_v2015(ByVal Col_Lotes As Collection) As Boolean
        Dim b_Tudo_Aberto As Boolean = False
        Dim str_Lcto_Com_Problema As String = ""
        Dim int_Enumerador As Integer = (Col_Lotes.Count - 1)
        Dim str_Lote_Str1 As String = String.Empty

        If int_Enumerador <= 1 Then
            str_Lote_Str1 = "O lote abaixo está fechado no sistema contábil:"
        Else
            str_Lote_Str1 = "Os lotes abaixo estão fechados no sistema contábil:"
        End If

        For Each str_Lote As String In Col_Lotes
            If Not Lotes_Abertos_String_v2015(str_Lote) Then
                str_Lcto_Com_Problema = str_Lcto_Com_Problema & " - " & str_Lote.ToString & vbNewLine
            End If
        Next

        If str_Lcto_Com_Problema.Trim.Length = 0 Then
            b_Tudo_Aberto = True
        Else
            MessageBox.Show("Existem problemas com os lotes que você está tentando estornar!" & vbNewLine & vbNewLine & _
            str_Lote_Str1 & vbNewLine & vbNewLine & str_Lcto_Com_Problema & _
            vbNewLine & vbNewLine & "Verifique os problemas encontrados e tente novamente.", gstrTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            b_Tudo_Aberto = False
        End If

        Return b_Tudo_Aberto
    End Function
    ''' <summary>
    ''' Each call registers a required field with its message, and MostrarCamposNaoPreenchidos then
    ''' decides the result. The three registrations must therefore come before that final call.
    ''' </summary>
    Private Function Validar_Form() As Boolean
        Dim blnOK As Boolean

        With Me
            ValidarCampoObrigatorio(Txt_Dt_Inicio, "Data inicial deve ser informada", "/_")
            ValidarCampoObrigatorio(Txt_Dt_Fim, "Data final deve ser informada ", "/_")
            ValidarCampoObrigatorio(Txt_Cod_Lote, "Código do lote deve ser informado", "")
            blnOK = MostrarCamposNaoPreenchidos()
        End With

        Return blnOK
    End Function
    ''' <summary>
    ''' Type 0 resets the bar and sets its maximum. Any other type adds one and updates the labels.
    ''' The percentage is truncated, so 3 of 8 gives Fix(37.5) = 37, shown as "37%".
    ''' </summary>
    Private Sub Atualizar_Barra_Progresso(ByVal aintTipo As Integer, Optional ByVal alngReg As Long = 0)
        'Rotina que atualiza a barra de progresso
        ' > aintTipo=0: Seta valor maximo da barra
        '           1: Incrementa valor da barra
        Dim pgb As ProgressBar = Pgb_Progresso

        Select Case aintTipo
            Case 0
                'Seta valor maximo
                pgb.Minimum = 0
                ' alngReg is converted implicitly to the Integer type of Maximum.
                pgb.Maximum = alngReg
                pgb.Value = 0
                pgb.Refresh()
            Case Else
                'Incrementa barra
                pgb.Value += 1
                Lbl_Info.Text = " Processando: " & pgb.Value & " de " & pgb.Maximum
                Lbl_Info.Refresh()
                Lbl_Perc.Text = Format(Fix((pgb.Value * 100) / pgb.Maximum), "###0") & "%"
                Lbl_Perc.Refresh()
        End Select

        'Libera o processador para fazer outros eventos
        pgb = Nothing
        ' Processes pending window messages so the labels repaint during the long loops.
        Application.DoEvents()
    End Sub
    Private Sub Lixo()
    End Sub

End Class
