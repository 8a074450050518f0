' Handles the unit-type, asset-type and attribute lookups of the individual unitization form, plus
' a cost share calculation. Typing a unit-type code loads it and wipes and locks the asset-type
' and A2–A6 attribute fields. Typing an asset-type code then reads the asset row, stores its a2–a6
' table names in pstrTabelaA2 to pstrTabelaA6, and enables only those attributes whose table has
' rows in vida.cad_tabela. Attribute codes are checked against vida.cad_tabela, and the search
' buttons open frmCadPesquisa filtered by the stored table name after recording the source
' attribute in pstrAtributoOrigem. Queries are built by concatenation, with text values passed
' through EscaparTexto and most methods sharing the pstrSQL field.
Partial Public Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

#Region "Tipo UC"
    ''' <summary>
    ''' Looks up the unit type by its numeric code, which is wrapped in double quotes in the SQL.
    ''' When Consultar fails, nothing on the form changes.
    ''' </summary>
    Sub BuscaDadosUC(ByVal aintId As Integer)
        Dim rs As New ADODB.Recordset
        Dim strTabelaAtributos As String

        pstrSQL = "" & _
                 "SELECT * FROM vida.cad_tipo_uc " & _
                 "WHERE cod_tipo_uc = """ & aintId & """ "

        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                ' On a match the asset type is cleared below, so the attribute tables it defined
                ' no longer apply; all five attribute boxes and their search buttons are emptied
                ' and locked until a new asset type is read.
                If .RecordCount > 0 Then
                    'Carrega os dados do registro na tela:
                    Me.txtCod_tipo_uc.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("cod_tipo_uc").Value.ToString), "0", .Fields("cod_tipo_uc").Value.ToString)
                    Me.txtDescri_uc.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)

                    Me.txtCod_tipo_bem.Text = _
                        ""
                    Me.txtDescri_bem.Text = _
                        ""

                    Me.txtA2.Text = ""
                    Me.txtDescri_a2.Text = _
                        ""
                    Me.btPesA2.Enabled = False
                    Me.txtA2.Enabled = False
                    Me.txtA3.Text = ""
                    Me.txtDescri_a3.Text = _
                        ""
                    Me.btPesA3.Enabled = False
                    Me.txtA3.Enabled = False
                    Me.txtA4.Text = ""
                    Me.txtDescri_a4.Text = _
                        ""
                    Me.btPesA4.Enabled = False
                    Me.txtA4.Enabled = False
                    Me.txtA5.Text = ""
                    Me.txtDescri_a5.Text = _
                        ""
                    Me.btPesA5.Enabled = False
                    Me.txtA5.Enabled = False
                    Me.txtA6.Text = ""
                    Me.txtDescri_a6.Text = _
                        ""
                    Me.btPesA6.Enabled = False
                    Me.txtA6.Enabled = False
                Else
                    ' When no row matches, only the description is cleared; the typed code and the
                    ' attribute fields keep their current state.
                    Me.txtDescri_uc.Text = ""

                End If

                ' Runs whether or not a row was found, so any previous asset type is dropped after
                ' every successful query.
                Me.txtCod_tipo_bem.Text = _
                    ""
                Me.txtDescri_bem.Text = _
                    ""

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only a non-blank integer reaches BuscaDadosUC. Anything else, e.g. "12a", clears the unit
    ''' description and the asset code and description, but leaves the attribute fields untouched.
    ''' </summary>
    Private Sub txtId_tipo_uc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_uc.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(Me.txtCod_tipo_uc.Text)) > 0 AndAlso Integer.TryParse(Me.txtCod_tipo_uc.Text, intCodigo) Then
            BuscaDadosUC(intCodigo)
        Else
            Me.txtDescri_uc.Text = ""
            Me.txtCod_tipo_bem.Text = ""
            Me.txtDescri_bem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Points the shared frmCadPesquisa instance at the asset-type and unit-type tables joined on
    ''' cod_tipo_uc. The search is restricted to the unit-type code currently typed, and
    ''' cod_tipo_bem is passed as the last argument.
    ''' </summary>
    Private Sub btnPesTipoBem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesTipoBem.Click
        'Envia o Comando select para a pesquisa:
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tipo_bem, vida.cad_tipo_uc", "b.cod_tipo_uc = """ & EscaparTexto(Me.txtCod_tipo_uc.Text) & """", "a.cod_tipo_uc = b.cod_tipo_uc", " a.cod_tipo_bem ")

        'Exibe a pesquisa:
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Both codes are passed as escaped text, because an asset type is looked up only together with
    ''' its unit type.
    ''' </summary>
    Sub BuscaDadosBem(ByVal astrCod_uc As String, ByVal astrCod_bem As String)
        Dim rs As New ADODB.Recordset
        Dim strTabelaAtributos As String

        pstrSQL = "" & _
                 "SELECT * FROM vida.cad_tipo_bem " & _
                 "WHERE cod_tipo_bem = """ & EscaparTexto(astrCod_bem) & """ " & _
                 "AND cod_tipo_uc = """ & EscaparTexto(astrCod_uc) & """ "
        If Consultar(pstrSQL, rs, True, False) Then

            ' The five table names are wiped as soon as the query succeeds. An unknown asset code
            ' therefore leaves every attribute search filtering on an empty table name.
            Me.pstrTabelaA2 = ""
            Me.pstrTabelaA3 = ""
            Me.pstrTabelaA4 = ""
            Me.pstrTabelaA5 = ""
            Me.pstrTabelaA6 = ""

            With rs
                If .RecordCount > 0 Then
                    'Carrega os dados do registro na tela:
                    Me.txtCod_tipo_bem.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("cod_tipo_bem").Value.ToString), "0", .Fields("cod_tipo_bem").Value.ToString)
                    Me.txtDescri_bem.Text = _
                        IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    ' Columns a2 to a6 hold the vida.cad_tabela table name each attribute draws
                    ' its codes from; an empty column gives an empty name.
                    Me.pstrTabelaA2 = _
                        IIf(String.IsNullOrEmpty(.Fields("a2").Value.ToString), "", .Fields("a2").Value.ToString)
                    Me.pstrTabelaA3 = _
                        IIf(String.IsNullOrEmpty(.Fields("a3").Value.ToString), "", .Fields("a3").Value.ToString)
                    Me.pstrTabelaA4 = _
                        IIf(String.IsNullOrEmpty(.Fields("a4").Value.ToString), "", .Fields("a4").Value.ToString)
                    Me.pstrTabelaA5 = _
                        IIf(String.IsNullOrEmpty(.Fields("a5").Value.ToString), "", .Fields("a5").Value.ToString)
                    Me.pstrTabelaA6 = _
                        IIf(String.IsNullOrEmpty(.Fields("a6").Value.ToString), "", .Fields("a6").Value.ToString)

                    ' Previous attribute codes and descriptions are cleared because they came from
                    ' the old asset type's tables.
                    Me.txtA2.Text = ""
                    Me.txtDescri_a2.Text = ""
                    Me.txtA3.Text = ""
                    Me.txtDescri_a3.Text = ""
                    Me.txtA4.Text = ""
                    Me.txtDescri_a4.Text = ""
                    Me.txtA5.Text = ""
                    Me.txtDescri_a5.Text = ""
                    Me.txtA6.Text = ""
                    Me.txtDescri_a6.Text = ""


                    ' Each attribute box and its button are enabled only if the table name has at
                    ' least one row in vida.cad_tabela. A name with rows unlocks the pair, while
                    ' an empty or unknown name locks it.
                    ControlarCamposAtributos(Me.txtA2, Me.txtDescri_a2, Me.btPesA2, pstrTabelaA2)
                    ControlarCamposAtributos(Me.txtA3, Me.txtDescri_a3, Me.btPesA3, pstrTabelaA3)
                    ControlarCamposAtributos(Me.txtA4, Me.txtDescri_a4, Me.btPesA4, pstrTabelaA4)
                    ControlarCamposAtributos(Me.txtA5, Me.txtDescri_a5, Me.btPesA5, pstrTabelaA5)
                    ControlarCamposAtributos(Me.txtA6, Me.txtDescri_a6, Me.btPesA6, pstrTabelaA6)


                Else
                    ' For an unknown asset code only the description is cleared, so the attribute
                    ' fields keep whatever enabled state they had before.
                    Me.txtDescri_bem.Text = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Decides whether an attribute can be edited by checking whether any vida.cad_tabela row
    ''' carries the given table name. A failed query leaves both controls as they were.
    ''' </summary>
    Private Sub ControlarCamposAtributos( _
        ByVal atxtCodigo As TextBox, _
        ByVal atxtDescricao As TextBox, _
        ByVal abtnBotao As Button, _
    Optional ByVal astrVariavel As String = "")

        Dim rs As New ADODB.Recordset
        pstrSQL = "SELECT * FROM vida.cad_tabela WHERE tabela = """ & EscaparTexto(astrVariavel) & """ "
        If Consultar(pstrSQL, rs, True, False) Then
            With rs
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

    Private Function BuscarValorCA() As Double
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim dTotalCI As Double
        Dim dTotalVARA As Double
        Dim strTipo As String
        Dim dTotal As Double
        'Adiciona as cláusulas FROM e WHERE ao SQL com os parâmetros adicionais:
        strSQL = "" & _
     "SELECT SUM(valor) AS totais, t.tipo FROM lan_custo AS c, cad_tipo_custo AS t " & _
     "WHERE c.cod_tipo_custo = t.cod_tipo_custo " & _
       "  AND t.modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ " & _
       "  AND c.modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ " & _
       "  AND c.cod_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ " & _
       "  AND c.sub_ordem = """ & EscaparTexto(txtSub_ordem.Text) & """ " & _
       "  AND c.cod_tipo_custo <> 12 " & _
     "GROUP BY t.tipo "

        ' First total covers every cost of the current order and sub-order except cost type 12,
        ' grouped by the cost type's tipo.
        If modMySQL.Consultar(strSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF()
                    strTipo = IIf(String.IsNullOrEmpty(rs.Fields("tipo").Value.ToString), "", rs.Fields("tipo").Value.ToString)
                    dTotal = IIf(String.IsNullOrEmpty(rs.Fields("totais").Value.ToString), "", rs.Fields("totais").Value.ToString)

                    ' Rows of tipo "D" add to the net and all other tipos subtract. For example, D
                    ' 1000 and another tipo 200 give a net of 800.
                    If strTipo = "D" Then
                        dTotalVARA += dTotal
                    Else
                        dTotalVARA -= dTotal
                    End If

                    rs.MoveNext()
                End While
            Else
                ' With no cost rows there is nothing to divide by, so the function returns 0, as
                ' it also does when the query fails.
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
                Return 0
            End If
        Else

            Return 0

        End If
        ' The recordset is closed here so the same object is handed back closed to the second
        ' query.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        Dim vperc As Double

        'Faz o calculo da porcentagem 
        If dTotalVARA > 0 Then
            ' txtValor.Text is converted to a number implicitly. A net of zero or less gives a
            ' ratio of 0 instead of a division by zero; e.g. 200 / 800 = 0.25.
            vperc = txtValor.Text / dTotalVARA
        Else
            vperc = 0
        End If

        ' Second total uses the same filters but also leaves out cost types 1 and 2, and it is
        ' netted the same way into dTotalCI.
        strSQL = "" & _
     "SELECT SUM(valor) AS totais, t.tipo FROM lan_custo AS c, cad_tipo_custo AS t " & _
     "WHERE c.cod_tipo_custo = t.cod_tipo_custo " & _
       "  AND t.modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ " & _
       "  AND c.modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ " & _
       "  AND c.cod_ordem = """ & EscaparTexto(txtCod_ordem.Text) & """ " & _
       "  AND c.sub_ordem = """ & EscaparTexto(txtSub_ordem.Text) & """ " & _
       "  AND c.cod_tipo_custo <> 1 " & _
       "  AND c.cod_tipo_custo <> 2 " & _
       "  AND c.cod_tipo_custo <> 12 " & _
     "GROUP BY t.tipo "

        If modMySQL.Consultar(strSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF()
                    strTipo = IIf(String.IsNullOrEmpty(rs.Fields("tipo").Value.ToString), "", rs.Fields("tipo").Value.ToString)
                    dTotal = IIf(String.IsNullOrEmpty(rs.Fields("totais").Value.ToString), "", rs.Fields("totais").Value.ToString)

                    If strTipo = "D" Then
                        dTotalCI += dTotal
                    Else
                        dTotalCI -= dTotal
                    End If

                    rs.MoveNext()
                End While
            End If
        End If
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        ' E.g. a ratio of 0.25 and a second net of 600 − 100 = 500 give 125. If this query fails
        ' or returns no rows, dTotalCI stays 0 and so does the result.
        Return (vperc * dTotalCI)
    End Function

    ''' <summary>
    ''' Unlike the unit-type box, the asset code is not parsed as an integer, because BuscaDadosBem
    ''' compares it as escaped text.
    ''' </summary>
    Private Sub txtId_tipo_bem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCod_tipo_bem.LostFocus
        If Len(Trim(Me.txtCod_tipo_bem.Text)) > 0 Then
            BuscaDadosBem(Me.txtCod_tipo_uc.Text, Me.txtCod_tipo_bem.Text)
        Else
            Me.txtDescri_bem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Makes a value fit inside a double-quoted SQL literal by doubling backslashes and then double
    ''' quotes. Appending "" turns Nothing into an empty string. E.g. a"b\c becomes a""b\\c.
    ''' </summary>
    Private Function EscaparTexto(ByVal astrValor As String) As String
        Return Replace(Replace(astrValor & "", "\", "\\"), """", """""")
    End Function
#End Region

#Region "Atributos Genéricos"
    ''' <summary>
    ''' Checks an attribute code against vida.cad_tabela. The last character of astrAtributo, e.g.
    ''' "4" from "A4", selects column a4 of the current asset type through LocalizarTabela. The
    ''' table name is therefore re-read from the database rather than taken from pstrTabelaA4.
    ''' </summary>
    Sub BuscaDadosAtributos(ByVal aintCodigo As Integer, ByVal astrAtributo As String)
        Dim rs As New ADODB.Recordset
        Dim strTabelaAtributos As String

        ' LocalizarTabela also writes pstrSQL, but it runs while this expression is being
        ' evaluated. Its query is then replaced by this one before Consultar is called.
        pstrSQL = "" & _
                     "SELECT * FROM vida.cad_tabela " & _
                     "WHERE codigo = " & aintCodigo & " " & _
                     "  AND tabela = """ & EscaparTexto(LocalizarTabela(Microsoft.VisualBasic.Right(astrAtributo, 1))) & """ "

        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                Dim strCodigo As String
                Dim strDescricao As String
                ' On a match the code box is rewritten from the stored codigo and the description
                ' is filled in. An astrAtributo outside A2 to A6 changes nothing.
                If .RecordCount > 0 Then
                    'Carrega os dados do registro na tela:
                    strCodigo = _
                        IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                    strDescricao = _
                        IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    Select Case astrAtributo
                        Case "A2"
                            Me.txtA2.Text = _
                                    IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            Me.txtDescri_a2.Text = _
                                strDescricao
                        Case "A3"
                            Me.txtA3.Text = _
                                    IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            Me.txtDescri_a3.Text = _
                                strDescricao
                        Case "A4"
                            Me.txtA4.Text = _
                                    IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            Me.txtDescri_a4.Text = _
                                strDescricao
                        Case "A5"
                            Me.txtA5.Text = _
                                    IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            Me.txtDescri_a5.Text = _
                                strDescricao
                        Case "A6"
                            Me.txtA6.Text = _
                                    IIf(String.IsNullOrEmpty(.Fields("codigo").Value.ToString), "", .Fields("codigo").Value.ToString)
                            Me.txtDescri_a6.Text = _
                                strDescricao
                    End Select

                Else
                    ' When the code is not in the table, only the description is cleared and the
                    ' typed code stays in its box.
                    Select Case astrAtributo
                        Case "A2"
                            Me.txtDescri_a2.Text = ""
                        Case "A3"
                            Me.txtDescri_a3.Text = ""
                        Case "A4"
                            Me.txtDescri_a4.Text = ""
                        Case "A5"
                            Me.txtDescri_a5.Text = ""
                        Case "A6"
                            Me.txtDescri_a6.Text = ""
                    End Select

                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads column a&lt;Atributo&gt; of the asset type whose unit and asset codes are currently
    ''' typed, with the built column name quoted in backticks. A failed query, a missing row or an
    ''' error reading the field yields an empty string; a read error is also logged through
    ''' GravaErro together with the SQL.
    ''' </summary>
    Private Function LocalizarTabela(ByVal Atributo As Integer) As String
        Dim rs As New ADODB.Recordset

        pstrSQL = "SELECT `a" & Atributo & "` FROM vida.cad_tipo_bem WHERE cod_tipo_bem = """ & EscaparTexto(Me.txtCod_tipo_bem.Text) & """   AND cod_tipo_uc = """ & EscaparTexto(Me.txtCod_tipo_uc.Text) & """ "

        If Consultar(pstrSQL, rs, True, False) Then
            With rs
                If .RecordCount > 0 Then
                    Try
                        LocalizarTabela = .Fields("a" & Atributo).Value & ""
                    Catch ex As Exception
                        LocalizarTabela = ""
                        GravaErro(ex.Message, pstrSQL)
                    End Try
                Else
                    LocalizarTabela = ""
                End If

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End With
        Else
            LocalizarTabela = ""
        End If
    End Function

    ''' <summary>
    ''' Restricts the shared search form to the rows of the table name that BuscaDadosBem stored for
    ''' A2. pstrAtributoOrigem is set before Show so it marks which attribute started the search.
    ''' </summary>
    Private Sub btnPesA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA2.Click
        'Envia o Comando select para a pesquisa:
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA2) & """ ", "", "")

        'Verifica o atributo de origem:
        pstrAtributoOrigem = "A2"

        'Exibe a pesquisa:
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Same as the A2 search, but using pstrTabelaA3 and marking the search as A3.
    ''' </summary>
    Private Sub btnPesA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA3.Click
        'Envia o Comando select para a pesquisa:
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA3) & """ ", "", "")

        'Verifica o atributo de origem:
        pstrAtributoOrigem = "A3"

        'Exibe a pesquisa:
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Same as the A2 search, but using pstrTabelaA4 and marking the search as A4.
    ''' </summary>
    Private Sub btnPesA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA4.Click
        'Envia o Comando select para a pesquisa:
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA4) & """ ", "", "")

        'Verifica o atributo de origem:
        pstrAtributoOrigem = "A4"

        'Exibe a pesquisa:
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Same as the A2 search, but using pstrTabelaA5 and marking the search as A5.
    ''' </summary>
    Private Sub btnPesA5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA5.Click
        'Envia o Comando select para a pesquisa:
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA5) & """ ", "", "")

        'Verifica o atributo de origem:
        pstrAtributoOrigem = "A5"

        'Exibe a pesquisa:
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Same as the A2 search, but using pstrTabelaA6 and marking the search as A6.
    ''' </summary>
    Private Sub btnPesA6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesA6.Click
        'Envia o Comando select para a pesquisa:
        frmCadPesquisa.SetarDadosPesquisa("vida.cad_tabela", " tabela = """ & EscaparTexto(pstrTabelaA6) & """ ", "", "")

        'Verifica o atributo de origem:
        pstrAtributoOrigem = "A6"

        'Exibe a pesquisa:
        frmCadPesquisa.Show(Me)
    End Sub

    ''' <summary>
    ''' Codes that are blank or not integers skip the lookup and only clear the description, leaving
    ''' the text as typed.
    ''' </summary>
    Private Sub txtA2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA2.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(Me.txtA2.Text)) > 0 AndAlso Integer.TryParse(Me.txtA2.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A2")
        Else
            Me.txtDescri_a2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule as A2: only a non-blank integer is looked up; otherwise the A3 description is
    ''' cleared.
    ''' </summary>
    Private Sub txtA3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA3.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(Me.txtA3.Text)) > 0 AndAlso Integer.TryParse(Me.txtA3.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A3")
        Else
            Me.txtDescri_a3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule as A2: only a non-blank integer is looked up; otherwise the A4 description is
    ''' cleared.
    ''' </summary>
    Private Sub txtA4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA4.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(Me.txtA4.Text)) > 0 AndAlso Integer.TryParse(Me.txtA4.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A4")
        Else
            Me.txtDescri_a4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule as A2: only a non-blank integer is looked up; otherwise the A5 description is
    ''' cleared.
    ''' </summary>
    Private Sub txtA5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA5.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(Me.txtA5.Text)) > 0 AndAlso Integer.TryParse(Me.txtA5.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A5")
        Else
            Me.txtDescri_a5.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same rule as A2: only a non-blank integer is looked up; otherwise the A6 description is
    ''' cleared.
    ''' </summary>
    Private Sub txtA6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA6.LostFocus
        Dim intCodigo As Integer
        If Len(Trim(Me.txtA6.Text)) > 0 AndAlso Integer.TryParse(Me.txtA6.Text, intCodigo) Then
            BuscaDadosAtributos(intCodigo, "A6")
        Else
            Me.txtDescri_a6.Text = ""
        End If
    End Sub
#End Region

#Region "Pesquisa de Ordem"
    ''' <summary>
    ''' Each click creates a new frmPesquisaSimples over cad_ordem for the current gstrModeloOrdem,
    ''' listing the newest id_ordem first, with column sets from modPesquisa's EspelhoSimplesComACOC
    ''' presets. This form and the method name BuscaDadosOrdem are handed over, the name as text,
    ''' and p10ColunasRetorno lists columns 1, 2 and 4. It is shown non-modally, owned by this form.
    ''' </summary>
    Private Sub btnPesOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesOrdem.Click
        Dim frmLocal As New frmPesquisaSimples

        frmLocal.p1FormOrigem = Me
        frmLocal.p2MetodoOrigem = "BuscaDadosOrdem"
        frmLocal.p3Tabela = "cad_ordem"
        frmLocal.p4CriterioOpcional = " modelo_ordem = """ & EscaparTexto(gstrModeloOrdem) & """ "
        frmLocal.p5OrdemListagem = "id_ordem DESC"
        frmLocal.p6Colunas = modPesquisa.p6EspelhoSimplesComACOC
        frmLocal.p7ColunasLista = modPesquisa.p7EspelhoSimplesComACOC
        frmLocal.p8ColunasFiltro = modPesquisa.p8EspelhoSimplesComACOC
        frmLocal.p10ColunasRetorno = "1,2,4"

        'Exibe a pesquisa:
        frmLocal.Show(Me)
    End Sub
#End Region

End Class
