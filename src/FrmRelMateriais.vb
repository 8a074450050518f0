''' <summary>
''' Builds a filtered report of materials and lets the user fill its filters by typing codes or by
''' picking them through the shared search form frmCadPesquisa. Each search button configures
''' frmCadPesquisa, records in pstrAtributoOrigem which box it serves, and shows it; when this form
''' becomes enabled again, ExecutarEnabledChanged reads the selected row and routes it to
''' BuscaDadosUC, BuscaDadosBem, BuscaDadosAtributos or BuscaDadosUAR. Leaving a code box runs the
''' same lookups. Choosing an asset type stores the lookup-table names for attributes A2 to A6 in
''' pstrTabelaA2 to pstrTabelaA6, and those names decide which attribute boxes are usable and what
''' their searches list. The print button turns every filled filter into a WHERE clause on material
''' and hands a loaded Crystal report to frmRelatorio.
''' </summary>
Public Class frmRelMateriais

    ''' <summary>
    ''' Lookup-table name in vida.cad_tabela for attribute A2 (A3 to A6 follow on the next lines).
    ''' BuscaDadosBem fills these names from the asset type row. The btnPesA handlers use them as
    ''' the search filter, and ControlarCamposAtributos uses them to decide whether each attribute
    ''' box is enabled.
    ''' </summary>
    Private pstrTabelaA2 As String = ""
    Private pstrTabelaA3 As String = ""
    Private pstrTabelaA4 As String = ""
    Private pstrTabelaA5 As String = ""
    Private pstrTabelaA6 As String = ""
    ''' <summary>
    ''' Set by each search button to "uc", "uc2", "uc3" or "A2".."A6", so ExecutarEnabledChanged
    ''' knows which box receives the picked row. The asset-type and UAR buttons leave it unchanged,
    ''' because those results are routed by table name alone.
    ''' </summary>
    Private pstrAtributoOrigem As String = ""
    ''' <summary>
    ''' Shared SQL text that is overwritten by every lookup method. btImprimir_Click declares a
    ''' local variable with the same name, which hides this field inside that method.
    ''' </summary>
    Private pstrSQL As String = ""

    ''' <summary>
    ''' Runs on every change of Enabled, but acts only when the form becomes enabled and the search
    ''' list still has a selected row. Printing also sets Enabled back to True, so a lookup runs
    ''' again if a search row is still selected at that point.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        If Me.Enabled = True Then

            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then

                ' The search form's first table decides which lookup runs and which list columns
                ' are read. UC and UAR take column 0 as the id. An asset type passes column 0 as
                ' the UC code and column 1 as the asset code. cad_tabela rows take column 1 as the
                ' code. CInt throws if the chosen column is not numeric.
                Select Case frmCadPesquisa.BuscarPrimeiraTabela()

                    Case "vida.cad_tipo_uc"

                        ' pstrAtributoOrigem here is "uc", "uc2" or "uc3", whichever was set by
                        ' the button that opened the search.
                        BuscaDadosUC(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text), pstrAtributoOrigem)

                    Case "vida.cad_tipo_bem"

                        BuscaDadosBem(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text, frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text)

                    Case "vida.cad_tabela"

                        ' pstrAtributoOrigem here is "A2".."A6". BuscaDadosAtributos uses its last
                        ' character to find the matching lookup table.
                        BuscaDadosAtributos(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(1).Text), pstrAtributoOrigem)

                    Case "vida.cad_uar"

                        BuscaDadosUAR(CInt(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text))

                    Case Else

                        MsgBox("Pesquisa não econtrada", MsgBoxStyle.Exclamation, gstrTituloMensagem)

                End Select

            End If

        End If

    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.DestroyHandle()
    End Sub

    ''' <summary>
    ''' Escape closes the form, Ctrl+P prints, and Enter is turned into Tab. Moving focus with Enter
    ''' therefore also fires the LostFocus lookups on the code boxes.
    ''' </summary>
    Private Sub frmRelMateriais_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'Teclas de atalho
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then 'Impressão
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Makes a value fit inside a double-quoted SQL literal by doubling each backslash and each
    ''' double quote. For example, Ab"c\d becomes Ab""c\\d. The result is only meaningful between
    ''' double quotes, never inside single quotes or as an identifier.
    ''' </summary>
    Private Function EscaparValorSQL(ByVal astrValor As String) As String
        'Protege o valor colocado entre aspas duplas na consulta
        Return Replace(Replace(astrValor, "\", "\\"), """", """""")
    End Function

    ''' <summary>
    ''' Disables the form and shows the wait form, then ANDs together one exact-match condition per
    ''' filled filter, queries material, and opens the report viewer only if at least one row comes
    ''' back.
    ''' </summary>
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rst As New ADODB.Recordset
        Dim pstrSQL As String = ""
        Dim pstrWhere As String = ""
        Dim pstrOrderBy As String

        Me.Enabled = False
        AbrirFormAguarde("", Nothing)

        ' Trim is used only for the emptiness test. The untrimmed text is what gets escaped and
        ' compared, so leading or trailing spaces become part of the match.
        If Len(Trim(txtCod_tipo_uc.Text)) > 0 Then
            pstrWhere &= (" AND tipo_uc = """ & EscaparValorSQL(txtCod_tipo_uc.Text) & """ ")
        End If

        If Len(Trim(txtCod_tipo_uc2.Text)) > 0 Then
            pstrWhere &= (" AND tipo_uc2 = """ & EscaparValorSQL(txtCod_tipo_uc2.Text) & """ ")
        End If

        If Len(Trim(txtCod_tipo_uc3.Text)) > 0 Then
            pstrWhere &= (" AND tipo_uc3 = """ & EscaparValorSQL(txtCod_tipo_uc3.Text) & """ ")
        End If

        If Len(Trim(txtCod_tipo_bem.Text)) > 0 Then
            pstrWhere &= (" AND tipo_bem = """ & EscaparValorSQL(txtCod_tipo_bem.Text) & """ ")
        End If

        If Len(Trim(txtA2.Text)) > 0 Then
            pstrWhere &= (" AND a2 = """ & EscaparValorSQL(txtA2.Text) & """ ")
        End If

        If Len(Trim(txtA3.Text)) > 0 Then
            pstrWhere &= (" AND a3 = """ & EscaparValorSQL(txtA3.Text) & """ ")
        End If

        If Len(Trim(txtA4.Text)) > 0 Then
            pstrWhere &= (" AND a4 = """ & EscaparValorSQL(txtA4.Text) & """ ")
        End If

        If Len(Trim(txtA5.Text)) > 0 Then
            pstrWhere &= (" AND a5 = """ & EscaparValorSQL(txtA5.Text) & """ ")
        End If

        If Len(Trim(txtA6.Text)) > 0 Then
            pstrWhere &= (" AND a6 = """ & EscaparValorSQL(txtA6.Text) & """ ")
        End If

        If Len(Trim(txtId_uar.Text)) > 0 Then
            pstrWhere &= (" AND uar = """ & EscaparValorSQL(txtId_uar.Text) & """ ")
        End If

        ' Only the first letter of the combo text matters: "U" filters uc = 1, "C" filters uc = 0,
        ' and any other letter adds no condition.
        If Microsoft.VisualBasic.Left(cbxTipo.Text, 1) = "U" Then
            pstrWhere &= " AND uc = 1 "
        ElseIf Microsoft.VisualBasic.Left(cbxTipo.Text, 1) = "C" Then
            pstrWhere &= " AND uc = 0 "
        End If

        ' Likewise, "M" or "I" as the first letter filters forma_cadast to that letter; any other
        ' choice leaves it unfiltered.
        If Microsoft.VisualBasic.Left(cbxForma_cadast.Text, 1) = "M" Then
            pstrWhere &= " AND forma_cadast = 'M' "
        ElseIf Microsoft.VisualBasic.Left(cbxForma_cadast.Text, 1) = "I" Then
            pstrWhere &= " AND forma_cadast = 'I' "
        End If


        'Where do relatório

        If Len(pstrWhere) > 0 Then
            ' Every clause starts with " AND " (five characters), so Mid from position 5 drops
            ' only the first " AND". For example, " AND a2 = "7" " becomes " WHERE  a2 = "7" ".
            pstrWhere = " WHERE " & Mid(pstrWhere, 5)
        End If

        'Order By do relatório
        If Microsoft.VisualBasic.Left(cbxOrdCampo.Text, 1) = "D" Then
            pstrOrderBy = " ORDER BY descricao "
        Else
            pstrOrderBy = " ORDER BY id "
        End If

        'SQL
        pstrSQL = "SELECT * "
        pstrSQL = pstrSQL & "FROM material " & pstrWhere

        pstrSQL &= pstrOrderBy

        ' The report is prepared only when Consultar returns True. If it returns False, no message
        ' is shown here and the code skips straight to the cleanup below.
        If Consultar(pstrSQL, rst, True, False) Then
            If (rst.RecordCount > 0) Then
                ' The report file is read from the rel folder under the executable's directory.
                ' The standard header subreport gets its own data source from
                ' getCabecalhoRelatorio.
                rpt.Load(Application.StartupPath & "\rel\relMaterial.rpt")
                rpt.SetDataSource(rst)
                rpt.Subreports.Item("relCabecPadraoP.rpt").SetDataSource(getCabecalhoRelatorio())
                rpt.SetParameterValue("p_titulo", "Relatório de Materiais")
                rpt.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                rpt.SetParameterValue("p_descricao", "")

                'Repassa o relatório configurado para o formulário que irá imprimi-lo
                Dim frm As New frmRelatorio
                ' The loaded document goes to frmRelatorio, which is shown without blocking, so
                ' rpt is neither closed nor disposed here.
                frm.cryRpt = rpt
                frm.Show(Me)
            Else

                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")

            End If
        End If

        ' Runs after both the found and the empty paths. Setting Enabled back to True fires
        ' ExecutarEnabledChanged.
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
        Me.Enabled = True
        frmAguarde.Close()


    End Sub

    Private Sub btnPesTipoUC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoUC.Click

        ' Opens the UC-type search with no filter, join or order. The three UC buttons differ only
        ' in the origin tag they record.
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc", "", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "uc"

        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnPesTipoUC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoUC2.Click

        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc", "", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "uc2"

        frmCadPesquisa.Show(Me)
    End Sub

    Private Sub btnPesTipoUC3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoUC3.Click

        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_uc", "", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "uc3"

        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Looks up a UC type by its numeric code and writes the result into the slot named by
    ''' astrTabela ("uc", "uc2" or "uc3"). The integer is placed in quotes as is, so it needs no
    ''' escaping.
    ''' </summary>
    Public Sub BuscaDadosUC(ByVal aintId As Integer, ByVal astrTabela As String)
        
        Dim rstBuscaDados As New ADODB.Recordset

        pstrSQL = "SELECT * FROM vida.cad_tipo_uc " & _
                  "WHERE cod_tipo_uc = """ & aintId & """ "

        If Consultar(pstrSQL, rstBuscaDados, True, False) Then

            With rstBuscaDados
                If .RecordCount > 0 Then
                    Select Case astrTabela
                        Case "uc"
                            ' A DBNull field gives "" from ToString, so an empty code is shown as
                            ' "0". IIf evaluates both branches, so the field is read twice.
                            txtCod_tipo_uc.Text = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("cod_tipo_uc").Value.ToString), "0", rstBuscaDados.Fields("cod_tipo_uc").Value.ToString)
                            txtDescri_uc.Text = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("descricao").Value.ToString), "", rstBuscaDados.Fields("descricao").Value.ToString)
                        Case "uc2"
                            txtCod_tipo_uc2.Text = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("cod_tipo_uc").Value.ToString), "0", rstBuscaDados.Fields("cod_tipo_uc").Value.ToString)
                            txtDescri_uc2.Text = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("descricao").Value.ToString), "", rstBuscaDados.Fields("descricao").Value.ToString)
                        Case "uc3"
                            txtCod_tipo_uc3.Text = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("cod_tipo_uc").Value.ToString), "0", rstBuscaDados.Fields("cod_tipo_uc").Value.ToString)
                            txtDescri_uc3.Text = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("descricao").Value.ToString), "", rstBuscaDados.Fields("descricao").Value.ToString)
                    End Select

                    'Esvazia as outras caixas para dar espaço a nova descrição encontrada
                    txtCod_tipo_bem.Text = ""
                    txtDescri_bem.Text = ""
                    txtA2.Text = ""
                    txtDescri_a2.Text = ""
                    btPesA2.Enabled = False
                    txtA2.Enabled = False

                    txtA3.Text = ""
                    txtDescri_a3.Text = ""
                    btPesA3.Enabled = False
                    txtA3.Enabled = False

                    txtA4.Text = ""
                    txtDescri_a4.Text = ""
                    btPesA4.Enabled = False
                    txtA4.Enabled = False

                    txtA5.Text = ""
                    txtDescri_a5.Text = ""
                    btPesA5.Enabled = False
                    txtA5.Enabled = False

                    txtA6.Text = ""
                    txtDescri_a6.Text = ""
                    btPesA6.Enabled = False
                    txtA6.Enabled = False

                Else
                    ' When no row is found, only that slot's description is cleared; the typed
                    ' code stays in the box.
                    Select Case astrTabela
                        Case "uc"
                            txtDescri_uc.Text = ""
                        Case "uc2"
                            txtDescri_uc2.Text = ""
                        Case "uc3"
                            txtDescri_uc3.Text = ""
                    End Select
                End If

                ' The asset type is cleared whether or not the UC type was found.
                txtCod_tipo_bem.Text = ""
                txtDescri_bem.Text = ""

                'fecha o recordset
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()

            End With

        End If


    End Sub

    ''' <summary>
    ''' Text that is not numeric, or is blank, skips the query and clears the description and the
    ''' asset type, but it does not clear the attribute boxes.
    ''' </summary>
    Private Sub txtId_tipo_uc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_uc.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtCod_tipo_uc.Text)) > 0 AndAlso Integer.TryParse(txtCod_tipo_uc.Text, intCodigo) Then
            BuscaDadosUC(intCodigo, "uc")
        Else
            txtDescri_uc.Text = ""
            txtCod_tipo_bem.Text = ""
            txtDescri_bem.Text = ""
        End If
    End Sub

    Private Sub txtId_tipo_uc2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_uc2.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtCod_tipo_uc2.Text)) > 0 AndAlso Integer.TryParse(txtCod_tipo_uc2.Text, intCodigo) Then
            BuscaDadosUC(intCodigo, "uc2")
        Else
            txtDescri_uc2.Text = ""
            txtCod_tipo_bem.Text = ""
            txtDescri_bem.Text = ""
        End If
    End Sub

    Private Sub txtId_tipo_uc3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_uc3.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtCod_tipo_uc3.Text)) > 0 AndAlso Integer.TryParse(txtCod_tipo_uc3.Text, intCodigo) Then
            BuscaDadosUC(intCodigo, "uc3")
        Else
            txtDescri_uc3.Text = ""
            txtCod_tipo_bem.Text = ""
            txtDescri_bem.Text = ""
        End If
    End Sub

    Private Sub btnPesTipoBem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoBem.Click

        ' Asset types are listed for the code in the first UC box only; uc2 and uc3 do not narrow
        ' this search.
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_bem, vida.cad_tipo_uc", "b.cod_tipo_uc = """ & EscaparValorSQL(txtCod_tipo_uc.Text) & """", _
                                          "a.cod_tipo_uc = b.cod_tipo_uc", " a.cod_tipo_bem ")
        frmCadPesquisa.Show(Me)

    End Sub

    ''' <summary>
    ''' Loads an asset type by UC code and asset code, stores its five attribute table names, clears
    ''' the attribute boxes, and enables each box whose table exists. Both codes are escaped
    ''' strings.
    ''' </summary>
    Public Sub BuscaDadosBem(ByVal astrCod_uc As String, ByVal astrCod_bem As String)

        Dim rstBuscaDados As New ADODB.Recordset

        pstrSQL = "SELECT * FROM vida.cad_tipo_bem " & _
                  "WHERE cod_tipo_bem = """ & EscaparValorSQL(astrCod_bem) & """ AND cod_tipo_uc = """ & EscaparValorSQL(astrCod_uc) & """ "

        If Consultar(pstrSQL, rstBuscaDados, True, False) Then

            'Reseta as variáveis de controle do descritor dos atributos
            pstrTabelaA2 = ""
            pstrTabelaA3 = ""
            pstrTabelaA4 = ""
            pstrTabelaA5 = ""
            pstrTabelaA6 = ""

            With rstBuscaDados
                If .RecordCount > 0 Then
                    txtCod_tipo_bem.Text = (Formatar(IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("cod_tipo_bem").Value.ToString), "0", rstBuscaDados.Fields("cod_tipo_bem").Value.ToString), "##", True))
                    txtDescri_bem.Text = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("descricao").Value.ToString), "", rstBuscaDados.Fields("descricao").Value.ToString)

                    pstrTabelaA2 = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("a2").Value.ToString), "", rstBuscaDados.Fields("a2").Value.ToString)
                    pstrTabelaA3 = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("a3").Value.ToString), "", rstBuscaDados.Fields("a3").Value.ToString)
                    pstrTabelaA4 = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("a4").Value.ToString), "", rstBuscaDados.Fields("a4").Value.ToString)
                    pstrTabelaA5 = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("a5").Value.ToString), "", rstBuscaDados.Fields("a5").Value.ToString)
                    pstrTabelaA6 = IIf(String.IsNullOrEmpty(rstBuscaDados.Fields("a6").Value.ToString), "", rstBuscaDados.Fields("a6").Value.ToString)

                    txtA2.Text = ""
                    txtDescri_a2.Text = ""
                    txtA3.Text = ""
                    txtDescri_a3.Text = ""
                    txtA4.Text = ""
                    txtDescri_a4.Text = ""
                    txtA5.Text = ""
                    txtDescri_a5.Text = ""
                    txtA6.Text = ""
                    txtDescri_a6.Text = ""

                    ' Each call runs its own query against vida.cad_tabela, so choosing an asset
                    ' type costs up to five extra round trips.
                    ControlarCamposAtributos(txtA2, txtDescri_a2, btPesA2, pstrTabelaA2)
                    ControlarCamposAtributos(txtA3, txtDescri_a3, btPesA3, pstrTabelaA3)
                    ControlarCamposAtributos(txtA4, txtDescri_a4, btPesA4, pstrTabelaA4)
                    ControlarCamposAtributos(txtA5, txtDescri_a5, btPesA5, pstrTabelaA5)
                    ControlarCamposAtributos(txtA6, txtDescri_a6, btPesA6, pstrTabelaA6)

                Else
                    ' When the asset type is not found, only its description is cleared. The
                    ' attribute boxes keep their earlier enabled state even though their table
                    ' names are now empty.
                    txtDescri_bem.Text = ""
                End If

                'fecha o recordset
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Enables the code box and search button only if vida.cad_tabela has at least one row whose
    ''' tabela equals astrVariavel; otherwise it disables both. If Consultar fails, both controls
    ''' keep their current state.
    ''' </summary>
    Private Sub ControlarCamposAtributos(ByVal atxtCodigo As System.Windows.Forms.TextBox, ByVal atxtDescricao As System.Windows.Forms.TextBox, _
                                         ByVal abtnBotao As System.Windows.Forms.Button, Optional ByVal astrVariavel As String = "")

        Dim rst As New ADODB.Recordset

        pstrSQL = "SELECT * FROM vida.cad_tabela " & _
                  "WHERE tabela = """ & EscaparValorSQL(astrVariavel) & """ "

        If Consultar(pstrSQL, rst, True, False) Then
            With rst
                If .RecordCount > 0 Then
                    atxtCodigo.Enabled = True
                    abtnBotao.Enabled = True

                Else
                    atxtCodigo.Enabled = False
                    abtnBotao.Enabled = False
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If

    End Sub

    ''' <summary>
    ''' The UC code is passed as raw text from txtCod_tipo_uc, so an asset type is always matched
    ''' against the first UC box.
    ''' </summary>
    Private Sub txtId_tipo_bem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_bem.LostFocus
        If Len(Trim(txtCod_tipo_bem.Text)) > 0 Then
            BuscaDadosBem(txtCod_tipo_uc.Text, txtCod_tipo_bem.Text)
        Else
            txtDescri_bem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resolves an attribute code to its description. The last character of astrAtributo becomes
    ''' the attribute number, and LocalizarTabela runs its own query to find the table name for that
    ''' number. For example, "A4" with code 15 becomes LocalizarTabela(4), which reads column a4 of
    ''' the current asset type, and the result is used as tabela together with codigo = 15. The UC
    ''' and asset boxes must therefore already hold the current asset type.
    ''' </summary>
    Public Sub BuscaDadosAtributos(ByVal aintCodigo As Integer, ByVal astrAtributo As String)

        Dim rstBuscaDados As New ADODB.Recordset

        pstrSQL = "SELECT * FROM vida.cad_tabela " & _
                  "WHERE codigo = " & aintCodigo & "   AND tabela = """ & EscaparValorSQL(LocalizarTabela(Microsoft.VisualBasic.Right(astrAtributo, 1))) & """ "


        If Consultar(pstrSQL, rstBuscaDados, True, False) Then
            Dim pstrCodigo, pstrDescri As String
            With rstBuscaDados
                If .RecordCount > 0 Then
                    pstrCodigo = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                    pstrDescri = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)

                    ' Only the uppercase values "A2".."A6" match; any other value reads the row
                    ' but changes no box.
                    Select Case astrAtributo
                        Case "A2"
                            txtA2.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a2.Text = pstrDescri
                        Case "A3"
                            txtA3.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a3.Text = pstrDescri
                        Case "A4"
                            txtA4.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a4.Text = pstrDescri
                        Case "A5"
                            txtA5.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a5.Text = pstrDescri
                        Case "A6"
                            txtA6.Text = IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            txtDescri_a6.Text = pstrDescri
                    End Select

                Else
                    ' When no row is found, only that attribute's description is cleared; the
                    ' typed code stays.
                    Select Case astrAtributo
                        Case "A2"
                            txtDescri_a2.Text = ""
                        Case "A3"
                            txtDescri_a3.Text = ""
                        Case "A4"
                            txtDescri_a4.Text = ""
                        Case "A5"
                            txtDescri_a5.Text = ""
                        Case "A6"
                            txtDescri_a6.Text = ""
                    End Select
                End If

                'fecha o recordset
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()

            End With

        End If

    End Sub

    ''' <summary>
    ''' Returns the lookup-table name stored in column a&lt;Atributo&gt; of the asset type currently
    ''' in the UC and asset boxes. The column name is backtick-quoted, and since Atributo is an
    ''' Integer it can only insert digits. The function returns "" when the query fails, finds no
    ''' row, or the read throws; a thrown error is logged through GravaErro with the SQL text.
    ''' </summary>
    Private Function LocalizarTabela(ByVal Atributo As Integer) As String

        Dim rst As New ADODB.Recordset

        pstrSQL = "SELECT `a" & Atributo & "` FROM vida.cad_tipo_bem " & _
                  "WHERE cod_tipo_bem = """ & EscaparValorSQL(txtCod_tipo_bem.Text) & """   " & _
                  "AND cod_tipo_uc = """ & EscaparValorSQL(txtCod_tipo_uc.Text) & """ "

        If Consultar(pstrSQL, rst, True, False) Then

            If rst.RecordCount > 0 Then
                Try
                    LocalizarTabela = rst.Fields("a" & Atributo).Value & ""
                Catch ex As Exception
                    LocalizarTabela = ""
                    GravaErro(ex.Message, pstrSQL)
                End Try
            Else
                LocalizarTabela = ""
            End If

        Else
            LocalizarTabela = ""

        End If

    End Function
    Private Sub btnPesA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA2.Click

        ' The attribute search lists only rows of the table name stored for A2, and it tags the
        ' origin so the picked code lands in txtA2. A3 to A6 repeat this with their own fields.
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparValorSQL(pstrTabelaA2) & """ ", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "A2"

        frmCadPesquisa.Show(Me)

    End Sub

    Private Sub btnPesA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA3.Click

        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparValorSQL(pstrTabelaA3) & """ ", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "A3"

        frmCadPesquisa.Show(Me)

    End Sub
    Private Sub btnPesA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA4.Click

        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparValorSQL(pstrTabelaA4) & """ ", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "A4"

        frmCadPesquisa.Show(Me)

    End Sub

    Private Sub btnPesA5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA5.Click

        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparValorSQL(pstrTabelaA5) & """ ", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "A5"

        frmCadPesquisa.Show(Me)

    End Sub

    Private Sub btnPesA6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA6.Click

        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparValorSQL(pstrTabelaA6) & """ ", "", "")

        'Guarda a tabela ao qual o botão pertence
        pstrAtributoOrigem = "A6"

        frmCadPesquisa.Show(Me)

    End Sub

    ''' <summary>
    ''' A blank or non-numeric code clears only the description and skips the query. The same
    ''' applies to A3 to A6 below.
    ''' </summary>
    Private Sub txtA2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA2.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA2.Text)) > 0 AndAlso Integer.TryParse(txtA2.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A2")
        Else
            txtDescri_a2.Text = ""
        End If
    End Sub

    Private Sub txtA3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA3.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA3.Text)) > 0 AndAlso Integer.TryParse(txtA3.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A3")
        Else
            txtDescri_a3.Text = ""
        End If
    End Sub

    Private Sub txtA4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA4.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA4.Text)) > 0 AndAlso Integer.TryParse(txtA4.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A4")
        Else
            txtDescri_a4.Text = ""
        End If
    End Sub

    Private Sub txtA5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA5.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA5.Text)) > 0 AndAlso Integer.TryParse(txtA5.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A5")
        Else
            txtDescri_a5.Text = ""
        End If
    End Sub

    Private Sub txtA6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA6.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(txtA6.Text)) > 0 AndAlso Integer.TryParse(txtA6.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A6")
        Else
            txtDescri_a6.Text = ""
        End If
    End Sub
    Private Sub btPesUAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesUAR.Click

        ' UARs are searched within the first UC box's code. The origin tag is not set, because the
        ' EnabledChanged handler routes vida.cad_uar by table name.
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_uar", " id_tipo_uc = """ & EscaparValorSQL(txtCod_tipo_uc.Text) & """ ", "", "")
        frmCadPesquisa.Show(Me)

    End Sub

    ''' <summary>
    ''' Looks up a UAR by id within the UC type in txtCod_tipo_uc, so a UAR that belongs to another
    ''' UC type is treated as not found and its description is cleared.
    ''' </summary>
    Public Sub BuscaDadosUAR(ByVal id As Integer)
        'Busca os dados da UAR com o código 

        Dim rst As New ADODB.Recordset

        'Consulta chamada no método
        pstrSQL = "SELECT id_uar, descricao FROM vida.cad_uar " & _
                  "WHERE id_tipo_uc = """ & EscaparValorSQL(txtCod_tipo_uc.Text) & """ " & _
                  "  AND id_uar = """ & id & """ "

        If Consultar(pstrSQL, rst, True, False) Then

            With rst
                If .RecordCount > 0 Then

                    txtId_uar.Text = (Formatar(IIf(String.IsNullOrEmpty(.Fields("id_uar").Value.ToString), "", .Fields("id_uar").Value.ToString), "##", True))
                    txtDescri_uar.Text = (IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString))

                Else
                    txtDescri_uar.Text = ""
                End If

                'fecha o recordset
                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()

            End With

        End If

    End Sub

    Private Sub btNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting the first item of each combo makes the type and registration-mode filters follow
    ''' that item's first letter until the user changes it.
    ''' </summary>
    Private Sub frmRelMateriais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbxTipo.SelectedIndex = 0
        cbxForma_cadast.SelectedIndex = 0
    End Sub

End Class
