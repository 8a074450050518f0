' Lets the user pick a company schema and an order model, checks the user's access, switches the
' connection to that schema and fills the main form's captions. Load fills both lists. The shared
' SelectedIndexChanged handler enables the select button only while both lists have a selection.
' The select click writes the chosen names to module-level globals, issues USE, checks permission,
' then calls carregaDadosEmpresa and SelecionarOrdem. Those two query the unqualified `empresa`
' table, so they depend on the USE having run first.
Imports System.IO

Public Class frmSelecionarRegional
    Dim ls As New ListViewItem
    ''' <summary>
    ''' Holds the item just added in MontarListOrdens so its description subitem can be attached.
    ''' </summary>
    Dim lvOrdensItens As System.Windows.Forms.ListViewItem

    Private Sub frmSelecionarRegional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stays disabled until the selection handler sees items chosen in both lists.
        btSelecionar.Enabled = False
        Call listarEmpresas()
        Call MontarListOrdens()
    End Sub

    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click
        Dim sSQL As String = ""
        Dim rsAux As New ADODB.Recordset
        Dim idSistema As Integer = 0

        ' Builds the schema name from the prefix and the lower-cased item text, e.g. prefix "abc"
        ' and item "XYZ" give "abc_xyz".
        mySqlDataBase = strPrefixoTabelas & "_" & LCase(lvEmpresas.Items(lvEmpresas.SelectedIndices(0)).Text)

        ' Switches the connection's default schema, so later unqualified queries hit the chosen
        ' company.
        Call Executar("USE " & strPrefixoTabelas & "_" & LCase(lvEmpresas.Items(lvEmpresas.SelectedIndices(0)).Text), True, 0, "")

        strBancoDados = strPrefixoTabelas & "_" & LCase(lvEmpresas.Items(lvEmpresas.SelectedIndices(0)).Text)
        strNomeEmpresa = LCase(lvEmpresas.Items(lvEmpresas.SelectedIndices(0)).Text)

        '' VERIFICAR SE O USUARIO TEM PERMISSAO PARA ACESSAR A EMPRESA
        '' DESCOBRIR O ID DO SIATEMA
        sSQL = "SELECT id FROM nss.sistemas WHERE prefixo_tabelas = '" & Replace(strPrefixoTabelas, "'", "''") & "_' "
        ' If the prefix row is not found, idSistema stays 0 and the permission query below filters
        ' on 0.
        If Consultar(sSQL, rsAux, True, False) Then
            If rsAux.RecordCount > 0 Then
                idSistema = rsAux.Fields("id").Value
            End If
        End If
        rsAux.Close()
        '' PARA USUARIOS COMUNS
        If usuario.id > 0 And usuario.id <> 999 Then '' USUARIO COMUM
            '' VEIRICAR PERMISSAO
            sSQL = "SELECT `empresa`, `id_permissao` "
            sSQL = sSQL & "FROM nss.`usuarios_empresas` "
            sSQL = sSQL & "WHERE `id_usuario` = " & usuario.id & " "
            sSQL = sSQL & "AND `empresa` = '" & Replace(LCase(strNomeEmpresa), "'", "''") & "' "
            sSQL = sSQL & "AND `id_sistema` = '" & idSistema & "' "
            Consultar(sSQL, rsAux, True, False)
            ' Access needs a matching row with a true id_permissao. A missing row or a false flag
            ' both warn, disable the button and leave the form open.
            If rsAux.RecordCount > 0 Then '' TEM PERMISSAO PARA ACESSAR A EMPRESA
                If rsAux.Fields("id_permissao").Value Then '' TEM PERMISSAO
                Else '' NAO TEM PERMISSAO
                    MsgBox("Você não tem permissão para acessar a empresa selecionada!", 48)
                    btSelecionar.Enabled = False
                    Exit Sub
                End If
            Else '' NAO TEM PERMISSAO PARA ACESSAR A EMPRESA
                MsgBox("Você não tem permissão para acessar a empresa selecionada!", 48)
                btSelecionar.Enabled = False
                Exit Sub
            End If
        End If

        ' Only the common-user branch leaves rsAux open here, hence the state check.
        If rsAux.State = ADODB.ObjectStateEnum.adStateOpen Then rsAux.Close()

        CarregaDadosEmpresa()
        Call SelecionarOrdem()

        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' End terminates the whole application, not just this form.
    ''' </summary>
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        End
    End Sub
    
    Private Sub listarEmpresas()
        Dim sSQL As String
        Dim rsAux As New ADODB.Recordset
        ' Matches schemas whose first Len+1 characters equal prefix plus underscore, e.g. prefix
        ' "abc" gives LEFT(name, 4) = 'abc_'.
        sSQL = "SELECT schema_name FROM information_schema.SCHEMATA " & _
               "WHERE LEFT(SCHEMA_NAME, " & Len(strPrefixoTabelas) + 1 & ") = '" & Replace(strPrefixoTabelas, "'", "''") & "_' " & _
               "ORDER BY SCHEMA_NAME "

        lvEmpresas.Items.Clear()

        Consultar(sSQL, rsAux, True, False)

        If rsAux.RecordCount > 0 Then
            Do While Not rsAux.EOF
                ' Mid from Len+2 strips the prefix and underscore, so "abc_xyz" becomes "xyz".
                Dim imgLogo As Image = getLogoEmpresa(Mid(rsAux("schema_name").Value, Len(strPrefixoTabelas) + 2))
                ' A blank bitmap of the list's image size keeps one image per row when a schema
                ' has no logo.
                If imgLogo Is Nothing Then imgLogo = New Bitmap(imgListEmpresa.ImageSize.Width, imgListEmpresa.ImageSize.Height)
                imgListEmpresa.Images.Add(UCase(Mid(rsAux("schema_name").Value, Len(strPrefixoTabelas) + 2)), imgLogo)
                ' AbsolutePosition is 1-based, so minus 1 points to the image added in this same
                ' pass when the image list starts empty.
                lvEmpresas.Items.Add(UCase(Mid(rsAux("schema_name").Value, Len(strPrefixoTabelas) + 2)), rsAux.AbsolutePosition - 1)
                rsAux.MoveNext()
            Loop
        End If
        '' MARCAR O UNICO ITEM COMO SELECIONADOS
        If lvEmpresas.Items.Count = 1 Then
            lvEmpresas.Items(0).Selected = True
            strBancoEmpresa = strPrefixoTabelas & "_" & lvEmpresas.SelectedItems(0).Text
        End If
    End Sub

    Private Sub lvEmpresas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvEmpresas.Click
        strBancoEmpresa = strPrefixoTabelas & "_" & lvEmpresas.SelectedItems(0).Text
    End Sub

    Private Sub carregaDadosEmpresa()

        Dim sSQL As String
        Dim rsAux As New ADODB.Recordset
        Dim Logotipo() As Byte
        Dim mstream As System.IO.MemoryStream

        sSQL = "SELECT `id_empresa`, `negocio`, `nome`, `logotipo` FROM `empresa` "
        ' Reads only the first row of the current schema's `empresa` table.
        If Consultar(sSQL, rsAux, True, False) AndAlso rsAux.RecordCount > 0 Then
            ' A null logo leaves the main form's existing picture unchanged.
            If Not IsDBNull(rsAux.Fields("logotipo").Value) Then
                Logotipo = rsAux.Fields("logotipo").Value
                mstream = New System.IO.MemoryStream(Logotipo)
                frmPrincipal.PictureBox2.Image = Image.FromStream(mstream)
            End If

            intIdEmpresa = rsAux.Fields("id_empresa").Value
            strRazaoSocial = rsAux.Fields("nome").Value.ToString
            frmPrincipal.Text = "Vida.NET - " + rsAux.Fields("nome").Value.ToString
        End If
        If rsAux.State = ADODB.ObjectStateEnum.adStateOpen Then rsAux.Close()
    End Sub
    Function getLogoEmpresa(ByVal nomeEmpresa As String) As Image
        Dim sSQL As String = ""
        Dim rsAux As New ADODB.Recordset
        Dim Logotipo() As Byte
        Dim mstream As System.IO.MemoryStream
        ' Qualifies the table with the schema, so it works before any USE. It returns Nothing on
        ' query failure, no row or a null logo.
        sSQL = "SELECT logotipo FROM " & strPrefixoTabelas & "_" & nomeEmpresa & ".empresa "
        If Consultar(sSQL, rsAux, True, False) AndAlso rsAux.RecordCount > 0 AndAlso Not IsDBNull(rsAux.Fields("logotipo").Value) Then
            Logotipo = rsAux.Fields("logotipo").Value
            mstream = New System.IO.MemoryStream(Logotipo)
            getLogoEmpresa = Image.FromStream(mstream)
        Else
            getLogoEmpresa = Nothing
        End If
        If rsAux.State = ADODB.ObjectStateEnum.adStateOpen Then rsAux.Close()
    End Function

    Private Sub lvEmpresas_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvEmpresas.KeyDown
        If e.KeyCode = Keys.Enter Then
            btSelecionar.PerformClick()
        End If
        ' Ctrl+W closes the application through the close button.
        If e.Control = True Then
            If e.KeyCode = Keys.W Then
                btFechar.PerformClick()
            End If
        End If
    End Sub

    Sub MontarListOrdens()
        Dim sSQL As String
        Dim rsAux As New ADODB.Recordset
        Dim strModelo As String
        Dim strDescricao As String

        ' Lists every order model except 'NLA', in the table's `ordem` sequence.
        sSQL = "SELECT * FROM vida.cad_modelo_ordem " & _
               "WHERE modelo_ordem <> 'NLA' ORDER BY ordem ASC"

        Consultar(sSQL, rsAux, True, False)

        lvOrdens.Items.Clear()

        With rsAux
            If .RecordCount > 0 Then
                Do While Not .EOF
                    ' Turns the field into a string, so an empty value becomes "".
                    strModelo = IIf(String.IsNullOrEmpty(.Fields("modelo_ordem").Value.ToString), "", .Fields("modelo_ordem").Value.ToString)
                    strDescricao = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)

                    lvOrdensItens = lvOrdens.Items.Add(strModelo)
                    lvOrdensItens.SubItems.Add(strDescricao)

                    ' Shades every second row: after adding the 2nd, 4th and later rows, the count
                    ' is even.
                    If (lvOrdens.Items.Count Mod 2 = 0) Then
                        lvOrdens.Items(lvOrdens.Items.Count - 1).BackColor = Color.WhiteSmoke
                    End If


                    .MoveNext()
                Loop

                If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
            End If
        End With

        ' During Load, this selection fires SelectedIndexChanged after the company list is filled,
        ' which enables the button if a company was preselected.
        lvOrdens.Items(0).Selected = True
    End Sub

    Private Sub SelecionarOrdem()

        Dim rsAux As New ADODB.Recordset
        Dim sSQL As String
        If lvOrdens.SelectedIndices.Count > 0 Then
            ' SubItems(0) is the item's own text (the model) and SubItems(1) is the description.
            gstrModeloOrdem = lvOrdens.SelectedItems(0).SubItems(0).Text
            gstrDescricaoOrdem = lvOrdens.SelectedItems(0).SubItems(1).Text

            sSQL = "SELECT nome_reduzido FROM empresa"
            If Consultar(sSQL, rsAux, True, False) Then
                If rsAux.RecordCount > 0 Then
                    frmPrincipal.labelNomeEmpresa.Text = rsAux.Fields("nome_reduzido").Value.ToString
                End If
            End If
            If rsAux.State = ADODB.ObjectStateEnum.adStateOpen Then
                rsAux.Close()
            End If

            frmPrincipal.labelHostname.Text = mySqlHostName
            frmPrincipal.labelUsername.Text = usuario.nome
            ' Shows month/year from config, e.g. "3/2020" style, with "" for a missing key.
            frmPrincipal.labelMesAno.Text = getConfig("MES_CONTABIL", "") + "/" + getConfig("ANO_CONTABIL", "")
            frmPrincipal.labelOrdem.Text = gstrModeloOrdem + " - " + gstrDescricaoOrdem

            ' Needs an Owner set when the form is shown; re-enables it before closing.
            Me.Owner.Enabled = True
            Me.Close()

        Else
            ' Reached only when no order row is selected; the form stays open.
            MsgBox("É necessário selecionar pelo menos um tipo de Ordem.", MsgBoxStyle.Information, "Atenção!")
        End If

    End Sub

    Private Sub lvEmpresas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvEmpresas.MouseUp
        ' After clicking a company, focus moves to the orders list with its first row focused.
        lvOrdens.Focus()
        lvOrdens.Items(0).Focused = True
    End Sub

    Private Sub lvOrdens_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvOrdens.DoubleClick
        ' Double-click behaves like the select button only when both lists have a selection.
        If lvOrdens.SelectedItems.Count > 0 And lvEmpresas.SelectedItems.Count > 0 Then
            btSelecionar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both lists, so a change in either re-evaluates the button.
    ''' </summary>
    Private Sub lvOrdens_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvEmpresas.SelectedIndexChanged, lvOrdens.SelectedIndexChanged
        If lvOrdens.SelectedItems.Count > 0 And lvEmpresas.SelectedItems.Count > 0 Then
            btSelecionar.Enabled = True
        Else
            btSelecionar.Enabled = False
        End If
    End Sub

End Class
