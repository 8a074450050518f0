' Hosts the main window of the application. On load it sets the spreadsheet license, closes the
' login screen, checks the Windows date/time format, asks for a regional and applies per-profile
' menu permissions. It then updates the database, may start the auto-update check and, when the
' executable version is newer than the stored one, records that version and writes out the menu
' tree. Permissions go from permissao_menu_det rows through setMenuEnabled and setChildNodes,
' which walk the whole menu tree matching items by name. Most menu handlers open a child form
' owned by this window, and when this window closes every owned form is closed, depth first.
Imports GemBox
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Pré-definição da licença do GEMBOX
        Try
            ' Any exception from setting the spreadsheet license is swallowed, so a failure here
            ' never stops the main window from loading.
            Spreadsheet.SpreadsheetInfo.SetLicense(Crypt("ÅÔÆÖ­ÆÔ¸×­¶Ò·È­´ÅÂÂ"))
        Catch ex As Exception
        End Try

        ' fecha a tela de login
        My.Forms.frmLogin.Close()
        ' Disposing the login form means the next access to My.Forms.frmLogin, as in the
        ' switch-user and switch-company handlers, gets a fresh instance rather than this one.
        My.Forms.frmLogin.Dispose()

        'guarda o ID do novo Sistema
        intIdSistema = GetIdSistema(strPrefixoTabelas & "_")

        ' verifica parâmetros do sistema relacionados ao computador em uso
        Dim agora As DateTime = Now
        ' The same instant is rendered two ways, and any difference between the strings is treated
        ' as a non-conforming regional setting.
        If Format(agora, "standard").ToString <> Format(agora, "dd/MM/yyyy HH:mm:ss").ToString Then
            ' After the warning, End stops the whole process at once, so nothing later in Load
            ' runs and no other form gets a chance to close normally.
            MsgBox("O Formato de Data/Hora do Windows está fora dos padrões estabelecidos pelo sistema." & vbCr & _
                   "Altere-os conforme o exemplo abaixo:" & vbCr & _
                   "Formato de data: ""dd/MM/aaaa"" " & vbCr & _
                   "Formato de hora: ""HH:mm:ss"" " & vbCr & _
                   "O sistema será fechado automaticamente!", _
                   MsgBoxStyle.Exclamation, gstrTituloMensagem)
            End
        End If

        ' seleciona a regional
        My.Forms.frmSelecionarRegional.ShowDialog(Me)
        ' coloca o numero da versão, quando encontra
        labelNumeroVersao.Text = "v" & Application.ProductVersion

        ' configura menus de acordo com as permissões
        If usuario.perfil_menus > 0 Then
            ' With a profile of zero or less no permission rows are read, and the menus keep the
            ' state they had at design time.
            confMenus()
        End If

        ' Desativa verificações para software aberto pela central de atualizações
        If launchedByLauncher Then
            ' The item is both disabled and hidden, so the update check cannot be started from the
            ' menu when an external launcher manages updates.
            MenuAjudaVerificarAtualizacoes.Enabled = False
            MenuAjudaVerificarAtualizacoes.Visible = False
        End If

        'Executa atualização do banco de dados
        Call atualizaBancoDeDados()

        ' ControlarItensMenu runs after confMenus and the database update, so it has the last word
        ' on menu state before the toolbar copies it below.
        Call ControlarItensMenu()

        ' Toolbar buttons copy the final Enabled state of their menu items, so they must be set
        ' after every step that changes those menus.
        btCadastroEspelho.Enabled = mnuEspelhoOrdem.Enabled
        btClassificacao.Enabled = mnuCadClassificar.Enabled
        btACOC.Enabled = mnuCadAcoc.Enabled

        ' --------------------------- AUTOUPDATE ---------------------------
        If System.Diagnostics.Debugger.IsAttached = False And launchedByLauncher = False Then

            ' The AutoUpdate module reads these shared fields, so all of them are set before
            ' IniciaVerificacao is called.
            AutoUpdate.modPrincipal.strAssemblyName = System.Reflection.Assembly.GetEntryAssembly().GetName().Name
            AutoUpdate.modPrincipal.strNomeSistema = nomeSistema
            AutoUpdate.modPrincipal.intIdEmpresa = intIdEmpresa
            ' A user id of 999 is sent to the updater as 0; every other id is passed through
            ' unchanged.
            AutoUpdate.modPrincipal.intIdUsuario = IIf(usuario.id = 999, 0, usuario.id)
            AutoUpdate.modUpdate.strAtualizacaoDisponivel = ""

            ' The check timer is enabled and the initial-check flag set before the first check
            ' starts.
            TimerCheckUpdate.Enabled = True
            AutoUpdate.modUpdate.bolVerificacaoInicial = True
            AutoUpdate.modUpdate.IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.Normal)

        End If
        ' ------------------------------------------------------------------

        ' checa se o numero da versão precisa atualizar os menus
        Dim sv As String = Application.ProductVersion
        Dim cv As String = getConfig("sistema.versaoExecutavel", "0.0.0.0")
        ' The versions are compared part by part as numbers, and the block runs only when the
        ' running version is greater than the stored one.
        If New Version(sv).CompareTo(New Version(cv)) > 0 Then
            ' o número de versão utilizado ainda nao foi armazenado,
            ' logo, trata da atualização de menus
            Dim frmAguarde As New frmAguarde
            ' A non-modal wait form is shown, owned by this window, while the menus are written,
            ' and it is closed afterwards.
            frmAguarde.Show(Me)
            ' The new version is stored first, so later loads with the same executable skip this
            ' block.
            setConfig("sistema.versaoExecutavel", "String", sv)
            GravaMenusSistema(mnuPrincipal, False)
            frmAguarde.Close()

        End If

    End Sub


    ''' <summary>
    ''' Reads every permission row for this system and the user's menu profile and applies each one
    ''' to the main menu by item name. Rows come ordered by id_detalhe, so if two rows name the same
    ''' item the later row's habilitado value is the one that remains. The recordset is closed only
    ''' when Consultar reports success.
    ''' </summary>
    Private Sub confMenus()
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset

        strSQL = "SELECT * "
        strSQL += "FROM `nss`.`permissao_menu_det` "
        strSQL += "WHERE `id_sistema` = " & intIdSistema & " "
        strSQL += "AND `id_permissao` = " & usuario.perfil_menus & " "
        strSQL += "ORDER BY `id_detalhe` "

        If modMySQL.Consultar(strSQL, rs, True, False) Then
            While rs.EOF = False
                ' Each row's name column is matched against the Name of items anywhere in
                ' mnuPrincipal, not only at the top level.
                Call setMenuEnabled(mnuPrincipal, rs.Fields("name").Value, rs.Fields("habilitado").Value)
                rs.MoveNext()
            End While
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Walks each top-level item and its whole submenu tree, setting Enabled and Visible together
    ''' for every item whose Name equals pMenuOptionName. The recursion runs for every item, matched
    ''' or not, so the same name at several depths is updated everywhere.
    ''' </summary>
    Public Sub setMenuEnabled(ByRef pMenu As ToolStrip, ByVal pMenuOptionName As String, ByVal pEnabled As Boolean)
        For Each tsmiMenu As ToolStripMenuItem In pMenu.Items
            If tsmiMenu.Name = pMenuOptionName Then
                tsmiMenu.Enabled = pEnabled
                tsmiMenu.Visible = pEnabled
            End If
            ' The recursion runs even after a match, since a deeper item may carry the same name.
            setChildNodes(tsmiMenu, pMenuOptionName, pEnabled)
        Next
    End Sub

    ''' <summary>
    ''' Recursive helper for setMenuEnabled. Each child is late bound as Object, so Name, Enabled,
    ''' Visible and the recursive call resolve at run time. For example, a matching item two levels
    ''' down is reached from the top item, then through its child, then found on the next call.
    ''' </summary>
    Private Sub setChildNodes(ByVal pDropDownItem As ToolStripDropDownItem, ByVal pMenuOptionName As String, ByVal pEnabled As Boolean)
        For Each child As Object In pDropDownItem.DropDownItems
            ' Separators are not ToolStripDropDownItem, so they are skipped before they could be
            ' passed to the recursive call.
            If TypeOf child Is ToolStripSeparator Then
                Continue For
            End If
            If child.Name = pMenuOptionName Then
                child.Enabled = pEnabled
                child.Visible = pEnabled
            End If
            setChildNodes(child, pMenuOptionName, pEnabled)
        Next
    End Sub

    ''' <summary>
    ''' In the usual pattern for these handlers, Show(Me) opens the form owned by this window; if
    ''' Show raises an exception, the existing instance is brought to the front instead.
    ''' </summary>
    Private Sub mnuHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHP.Click
        Try
            My.Forms.frmCadHP.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadHP.BringToFront()
        End Try
    End Sub

    Private Sub mnuItemOrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemOrc.Click
        Try
            ' This form is shown without an owner, so it is not in OwnedForms and FecharPossuidas
            ' does not close it with the main window.
            My.Forms.frmCadItemOrc.Show()
        Catch ex As Exception
            My.Forms.frmCadItemOrc.BringToFront()
        End Try
    End Sub

    Private Sub mnuNatCusto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNatCusto.Click
        Try
            My.Forms.frmCadNatCusto.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadNatCusto.BringToFront()
        End Try
    End Sub

    Private Sub mnuPrograma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrograma.Click
        Try
            My.Forms.frmCadPrograma.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadPrograma.BringToFront()
        End Try
    End Sub

    Private Sub mnuConfigurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            My.Forms.frmConfiguracoes.Show(Me)
        Catch ex As Exception
            My.Forms.frmConfiguracoes.BringToFront()
        End Try
    End Sub

    Private Sub mnuTipoOrdens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTipoOrdens.Click
        Try
            My.Forms.frmCadTipoOrdem.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadTipoOrdem.BringToFront()
        End Try
    End Sub

    Private Sub mnuSetor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetor.Click
        Try
            My.Forms.frmCadSetor.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadSetor.BringToFront()
        End Try
    End Sub

    Private Sub mnuConsorcio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsorcio.Click
        Try
            My.Forms.frmCadConsorcio.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadConsorcio.BringToFront()
        End Try
    End Sub

    Private Sub EspelhoDaOrdemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEspelhoOrdem.Click
        Try
            My.Forms.frmCadOrdem.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadOrdem.BringToFront()
        End Try
    End Sub

    Private Sub mnuCadContrato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadContrato.Click
        Try
            My.Forms.frmCadContrato.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadContrato.BringToFront()
        End Try
    End Sub

    Private Sub mnuCadEngenheiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadEngenheiro.Click
        Try
            My.Forms.frmCadEngenheiro.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadEngenheiro.BringToFront()
        End Try
    End Sub

    Private Sub mnuSelecionarOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelecionarOrdem.Click
        Try
            My.Forms.frmSisOrdem.Show(Me)
        Catch ex As Exception
            My.Forms.frmSisOrdem.BringToFront()
        End Try
    End Sub

    Private Sub mnuSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSair.Click
        Me.Close()
    End Sub

    Private Sub frmPrincipal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' o Mono só esconde as telas que esta janela possui (e as que elas possuem); fechadas, o programa termina
        FecharPossuidas(Me)
    End Sub

    ''' <summary>
    ''' Depth first: each owned form's own owned forms are closed before that form itself, down any
    ''' number of levels.
    ''' </summary>
    Private Sub FecharPossuidas(ByVal frm As Form)
        For Each possuida As Form In frm.OwnedForms
            FecharPossuidas(possuida)
            possuida.Close()
        Next
    End Sub

    Private Sub mnuCadClassificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadClassificar.Click
        Try
            My.Forms.frmCadClassificacao.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadClassificacao.BringToFront()
        End Try
    End Sub

    Private Sub mnuLanCustos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanCustos.Click
        Try
            My.Forms.frmLanCustos.Show(Me)
        Catch ex As Exception
            My.Forms.frmLanCustos.BringToFront()
        End Try
    End Sub

    Private Sub lanCustosAdm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lanCustosAdm.Click
        Try
            My.Forms.frmLanRateio.Show(Me)
        Catch ex As Exception
            My.Forms.frmLanRateio.BringToFront()
        End Try
    End Sub

    Private Sub ProJoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProJoa.Click

        Try
            My.Forms.frmProJoa.Show(Me)
        Catch ex As Exception
            My.Forms.frmProJoa.BringToFront()
        End Try

    End Sub

    Private Sub mnuCadAcoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadAcoc.Click
        Try
            My.Forms.frmCadAcoc.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadAcoc.BringToFront()
        End Try

    End Sub

    Private Sub mnuRelHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelHP.Click
        Try
            My.Forms.frmRelHP.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelHP.BringToFront()
        End Try
    End Sub

    Private Sub mnuCadMateriais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadMateriais.Click
        Try
            My.Forms.frmCadMaterial.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadMaterial.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelSetor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelSetor.Click
        Try
            My.Forms.frmRelSetor.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelSetor.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelUsuarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelUsuarios.Click
        Try
            My.Forms.frmRelUsuario.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelUsuario.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelNatCusto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelNatCusto.Click
        Try
            My.Forms.frmRelNatCusto.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelNatCusto.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelTipOrdem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelTipOrdem.Click
        Try
            My.Forms.frmRelTipoOrdem.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelTipoOrdem.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelEspelho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelEspelho.Click
        Try
            ' The mode is set before Show, so the report form has it when it loads; the fallback
            ' path keeps the value that has just been set.
            My.Forms.frmRelEspelho.pstrModo = "ORÇADO"
            My.Forms.frmRelEspelho.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelEspelho.BringToFront()
        End Try
    End Sub

    Private Sub mnuCustoFinOdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustoFinOdi.Click
        Try
            My.Forms.frmRelCustFinODI.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelCustFinODI.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelOrdenAberta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelOrdenAberta.Click
        Try
            My.Forms.frmRelOrdemAberta.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelOrdemAberta.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelRazaoCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ContasDeUsuáriosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContasDeUsuáriosToolStripMenuItem.Click
        Try
            My.Forms.frmCadastroUsuarios.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadastroUsuarios.BringToFront()
        End Try
    End Sub

    Private Sub PermissõesDeMenusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PermissõesDeMenusToolStripMenuItem.Click
        Try
            My.Forms.frmCadastroPermissaoMenu.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadastroPermissaoMenu.BringToFront()
        End Try
    End Sub

    Private Sub MenuConfiguracoesGerais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuConfiguracoesGerais.Click
        Try
            My.Forms.frmConfiguracoes.Show(Me)
        Catch ex As Exception
            My.Forms.frmConfiguracoes.BringToFront()
        End Try
    End Sub

    Private Sub MenuTrocarUsuário_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTrocarUsuário.Click
        ' After disconnecting, a fresh login form is shown before this window closes, so the user
        ' can sign in again.
        Call Desconectar()
        My.Forms.frmLogin.Show()
        Me.Close()
    End Sub

    Private Sub MenuTrocarEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTrocarEmpresa.Click
        Call Desconectar()
        My.Forms.frmLogin.Show()
        ' The login fields are filled with the current user's login and password and locked, so
        ' signing in again needs no typing.
        My.Forms.frmLogin.txtUsuario.Enabled = False
        My.Forms.frmLogin.txtSenha.Enabled = False
        My.Forms.frmLogin.txtUsuario.Text = usuario.login
        My.Forms.frmLogin.txtSenha.Text = usuario.senha
        ' This window is closed before the automatic click on the login button, so the new sign-in
        ' begins with the old main window already closed.
        Me.Close()
        My.Forms.frmLogin.btEntrar.PerformClick()
    End Sub

    Private Sub MenuManutenções_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuManutenções.Click
        Try
            My.Forms.frmManutencao.Show(Me)
        Catch ex As Exception
            My.Forms.frmManutencao.BringToFront()
        End Try
    End Sub
    Private Sub MenuCriarBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCriarBackUp.Click
        Try
            My.Forms.frmMySqlBackUp.Show(Me)
        Catch ex As Exception
            My.Forms.frmMySqlBackUp.BringToFront()
        End Try
    End Sub

    Private Sub MenuRestaurarBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRestaurarBackUp.Click
        Try
            My.Forms.frmMySqlRestore.Show(Me)
        Catch ex As Exception
            My.Forms.frmMySqlRestore.BringToFront()
        End Try
    End Sub

    Private Sub MenuParametrosConexao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuParametrosConexao.Click
        Try
            My.Forms.frmMySqlConfig.Show(Me)
        Catch ex As Exception
            My.Forms.frmMySqlConfig.BringToFront()
        End Try
    End Sub

    Private Sub MateriaisAplicadosRetiradosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MateriaisAplicadosRetiradosToolStripMenuItem.Click
        Try
            My.Forms.frmMaterial.Show(Me)
        Catch ex As Exception
            My.Forms.frmMaterial.BringToFront()
        End Try
    End Sub

    Private Sub mnuTransfCustos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransfCustos.Click
        Try
            My.Forms.frmTransfereCusto.Show(Me)
        Catch ex As Exception
            My.Forms.frmTransfereCusto.BringToFront()
        End Try
    End Sub

    Private Sub BalanceteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceteToolStripMenuItem.Click

        Try
            ' The report type is set before Show so the balance form has it when it loads.
            My.Forms.frmRelBalanceteMensal.pstrTipoDeRelatorio = "Mensal"
            My.Forms.frmRelBalanceteMensal.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelBalanceteMensal.BringToFront()
        End Try

    End Sub

    Private Sub ContabilizaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContabilizaçãoToolStripMenuItem.Click
        Try
            My.Forms.frmCadContabilizacao.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadContabilizacao.BringToFront()
        End Try
    End Sub

    Private Sub EncerramentoMensalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEncerramentoMensalODI.Click
        Try
            My.Forms.frmEncerramentoMensalODI.Show(Me)
        Catch ex As Exception
            My.Forms.frmEncerramentoMensalODI.BringToFront()
        End Try
    End Sub

    Private Sub CadastroDeConcessãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroDeConcessãoToolStripMenuItem.Click
        Try
            My.Forms.frmCadContratoConcessao.Show(Me)
        Catch ex As Exception
            My.Forms.frmCadContratoConcessao.BringToFront()
        End Try
    End Sub

    Private Sub EspelhoDeOrdemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspelhoDeOrdemToolStripMenuItem.Click
        Try
            My.Forms.frmRelEspelhoOrdem.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelEspelhoOrdem.BringToFront()
        End Try
    End Sub

    Private Sub SlipCoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub MovimentaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimentaçãoToolStripMenuItem.Click
        Try
            My.Forms.frmRelMovimentacao.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelMovimentacao.BringToFront()
        End Try
    End Sub

    Private Sub RazãoContábilToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RazãoContábilToolStripMenuItem.Click
        Try
            My.Forms.frmRelRazaoCont.Show(Me)
        Catch ex As Exception
            My.Forms.frmRelRazaoCont.BringToFront()
        End Try
    End Sub
End Class
