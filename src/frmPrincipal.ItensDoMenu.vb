' Connects the main form's menu items and toolbar buttons to the program's other forms, to a few
' direct actions, and to the automatic update check. Most handlers show a default form instance
' owned by this form and, if Show throws, bring that same instance to the front instead. The
' update check runs in steps. A handler copies session data into AutoUpdate.modPrincipal, clears
' the shared status string strAtualizacaoDisponivel, enables TimerCheckUpdate and calls
' IniciaVerificacao. On each tick, TimerCheckUpdate_Tick reads the status and acts once it holds
' "S", "N" or "E". Toolbar buttons reuse menu handlers through PerformClick.
Imports ADODB
Imports AutoUpdate

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region " Itens do menu principal "

    ''' <summary>
    ''' Show(Me) makes this form the owner of the default instance. Any exception raised by Show is
    ''' swallowed, and the same instance is brought to the front instead. Most menu handlers below
    ''' follow this pattern, differing only in the form they open and in any property set before
    ''' Show.
    ''' </summary>
    Private Sub SlipContábilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SlipContábilToolStripMenuItem.Click
        Try
            frmRelSlipContabil.Show(Me)
        Catch ex As Exception
            frmRelSlipContabil.BringToFront()
        End Try
    End Sub

    Private Sub ContabilidadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContabilidadeToolStripMenuItem.Click
        Try
            FrmExportarContabilidade.Show(Me)
        Catch ex As Exception
            FrmExportarContabilidade.BringToFront()
        End Try
    End Sub

    Private Sub CustosDaODCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuImportarCustosODC.Click
        Try
            frmImportarCustosODC.Show(Me)
        Catch ex As Exception
            frmImportarCustosODC.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' MontaUpdateDat receives both file names in one semicolon-separated string, with an empty
    ''' string as the second argument.
    ''' </summary>
    Private Sub ArquivoManifestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArquivoManifestToolStripMenuItem.Click
        MontaUpdateDat("update.dat;version.dat", "")
    End Sub

    ''' <summary>
    ''' This handler and MenuAjudaVerificarAtualizacoes_Click differ only in bolVerificacaoInicial.
    ''' Here it is True, so "up to date" and error results are shown to nobody.
    ''' </summary>
    Private Sub checkUpdate_Click(sender As Object, e As EventArgs) Handles checkUpdate.Click
        ' The AutoUpdate library reads its settings from its own module fields, so these must be
        ' filled before IniciaVerificacao runs. The entry assembly name is lowercased before it is
        ' stored.
        AutoUpdate.modPrincipal.strAssemblyName = System.Reflection.Assembly.GetEntryAssembly.GetName.Name.ToLower
        AutoUpdate.modPrincipal.strNomeSistema = modPrincipal.nomeSistema
        AutoUpdate.modPrincipal.intIdEmpresa = modPrincipal.intIdEmpresa
        AutoUpdate.modPrincipal.intIdUsuario = modPrincipal.usuario.id
        '
        strAtualizacaoDisponivel = ""
        ' The status string is cleared on the line above before the timer starts, so the first
        ' tick cannot act on a result left over from an earlier check.
        TimerCheckUpdate.Enabled = True
        bolVerificacaoInicial = True
        ' The timer has already been enabled before this call, so a result written while the call
        ' is still running is picked up on the next tick.
        IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.Sistema)
    End Sub

    Private Sub SolicitarSuporteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitarSuporteToolStripMenuItem.Click
        ' The relative path is resolved against the process's current directory. Because Wait is
        ' False, Shell returns at once, and the -1 timeout has no effect.
        Shell("teamviewer/TeamViewer.exe", AppWinStyle.NormalFocus, False, -1)
    End Sub

    Private Sub EspelhoCustosEfetivosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EspelhoCustosEfetivosToolStripMenuItem.Click
        Try
            ' The mode is assigned before Show, so it is changed even when Show throws and the
            ' existing instance is only brought to the front.
            frmRelEspelho.pstrModo = "EFETIVO"
            frmRelEspelho.Show(Me)
        Catch ex As Exception
            frmRelEspelho.BringToFront()
        End Try
    End Sub

    Private Sub UnitizaçãoIndividualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnUnitizacaoIndividual.Click
        Try
            frmUnitizacaoIndividual.Show(Me)
        Catch ex As Exception
            frmUnitizacaoIndividual.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' The same report form is also opened by the btUcsBaixar toolbar button further down.
    ''' </summary>
    Private Sub TesteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUcsBaixar.Click
        Try
            frmRelBaixasODD.Show(Me)
        Catch ex As Exception
            frmRelBaixasODD.BringToFront()
        End Try
    End Sub

    Private Sub UnitizaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnitizaçãoToolStripMenuItem.Click
        Try
            frmRelUnitizacao.Show(Me)
        Catch ex As Exception
            frmRelUnitizacao.BringToFront()
        End Try
    End Sub

    Private Sub CustosRP132ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustosRP132ToolStripMenuItem.Click
        Try
            frmRelCustoRP132.Show(Me)
        Catch ex As Exception
            frmRelCustoRP132.BringToFront()
        End Try
    End Sub

    Private Sub CustosDoIMOBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustosDoIMOBToolStripMenuItem.Click
        Try
            frmImportarCustosIMOB.Show(Me)
        Catch ex As Exception
            frmImportarCustosIMOB.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' This handler answers mnuCustosPeltanix and opens frmImportarCustosCoorsel.
    ''' </summary>
    Private Sub mnuCustosCoorsel_Click(sender As Object, e As EventArgs) Handles mnuCustosPeltanix.Click
        Try
            frmImportarCustosCoorsel.Show(Me)
        Catch ex As Exception
            frmImportarCustosCoorsel.BringToFront()
        End Try
    End Sub

    Private Sub TermoDeEncerramentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TermoDeEncerramentoToolStripMenuItem.Click
        Try
            frmRelTermoEncerramento.Show(Me)
        Catch ex As Exception
            frmRelTermoEncerramento.BringToFront()
        End Try
    End Sub

    Private Sub EncerramentoMensalODDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEncerramentoMensalODD.Click
        Try
            frmEncerramentoMensalODD.Show(Me)
        Catch ex As Exception
            frmEncerramentoMensalODD.BringToFront()
        End Try
    End Sub

    Private Sub CustosExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustosExcelToolStripMenuItem.Click
        Try
            frmImportarCustosExcel.Show(Me)
        Catch ex As Exception
            frmImportarCustosExcel.BringToFront()
        End Try
    End Sub

    Private Sub mnuRastreamento_Click(sender As Object, e As EventArgs) Handles mnuRastreamento.Click
        Try
            frmRelRastreamento.Show(Me)
        Catch ex As Exception
            frmRelRastreamento.BringToFront()
        End Try
    End Sub

    Private Sub MateriaisAlmoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaisAlmoxToolStripMenuItem.Click
        Try
            frmImportarMatAlmox.Show(Me)
        Catch ex As Exception
            frmImportarMatAlmox.BringToFront()
        End Try
    End Sub

    Private Sub mnuEncerramentoMensalODA_Click(sender As Object, e As EventArgs) Handles mnuEncerramentoMensalODA.Click
        Try
            frmEncerramentoMensalODA.Show(Me)
        Catch ex As Exception
            frmEncerramentoMensalODA.BringToFront()
        End Try
    End Sub

    Private Sub mnuImportarCustosODD_Click(sender As Object, e As EventArgs) Handles mnuImportarCustosODD.Click
        Try
            frmImportarCustosODDparaODI.Show(Me)
        Catch ex As Exception
            frmImportarCustosODDparaODI.BringToFront()
        End Try
    End Sub

    Private Sub mnuTeste_Click(sender As Object, e As EventArgs) Handles mnuTeste.Click
        Try
            Form1.Show(Me)
        Catch ex As Exception
            Form1.BringToFront()
        End Try
    End Sub

    Private Sub ResumoAnualPorContaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResumoAnualPorContaToolStripMenuItem.Click
        Try
            frmRelResumoAnualPorConta.Show(Me)
        Catch ex As Exception
            frmRelResumoAnualPorConta.BringToFront()
        End Try
    End Sub

    Private Sub MateriaisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaisToolStripMenuItem.Click
        Try
            frmRelMateriais.Show(Me)
        Catch ex As Exception
            frmRelMateriais.BringToFront()
        End Try
    End Sub

    Private Sub frmHoraOrdem_Click(sender As Object, e As EventArgs) Handles frmHoraOrdem.Click
        Try
            frmCadHoraOrdem.Show(Me)
        Catch ex As Exception
            frmCadHoraOrdem.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' bolVerificacaoInicial is False here, so the tick handler also reports "already up to date"
    ''' and error results to the user.
    ''' </summary>
    Private Sub MenuAjudaVerificarAtualizacoes_Click(sender As Object, e As EventArgs) Handles MenuAjudaVerificarAtualizacoes.Click
        AutoUpdate.modPrincipal.strAssemblyName = System.Reflection.Assembly.GetEntryAssembly.GetName.Name.ToLower
        AutoUpdate.modPrincipal.strNomeSistema = modPrincipal.nomeSistema
        AutoUpdate.modPrincipal.intIdEmpresa = modPrincipal.intIdEmpresa
        AutoUpdate.modPrincipal.intIdUsuario = modPrincipal.usuario.id
        '
        strAtualizacaoDisponivel = ""
        TimerCheckUpdate.Enabled = True
        bolVerificacaoInicial = False
        IniciaVerificacao("S", AutoUpdate.modPrincipal.TipoUpdate.Sistema)
    End Sub

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this handler, so stepping through code is
    ''' not interrupted by every timer tick.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub TimerCheckUpdate_Tick(sender As Object, e As EventArgs) Handles TimerCheckUpdate.Tick
        ' While the status is still empty, or holds any other value, no case matches and the timer
        ' keeps polling on later ticks.
        Select Case strAtualizacaoDisponivel
            Case "S"
                ' The timer is disabled before any MsgBox appears. MsgBox keeps processing
                ' messages, so leaving the timer on would let later ticks raise the same prompt
                ' again.
                TimerCheckUpdate.Enabled = False
                'Se for o usuário "admin" ou "selteza", então deve inicia automaticamente
                'o processo de atualização sem perguntar nada...
                If LCase(modPrincipal.usuario.login) = "admin" Or LCase(modPrincipal.usuario.login) = "selteza" Then
                    ' Logins "admin" and "selteza" (compared case-insensitively) get a Yes/No
                    ' question, and answering No skips the update. Every other login gets an
                    ' OK-only notice, after which the update always starts.
                    If MsgBox("Existem atualizações disponíveis!" & vbCrLf & vbCrLf & "Deseja atualizar agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atualização Automática") = MsgBoxResult.Yes Then
                        Dim frm As New frmAtualizacaoAutomatica
                        frm.Show(Me)
                        ' ExecutarAtualizacao is called after Show, so the progress form is
                        ' already visible while the update runs.
                        frm.ExecutarAtualizacao()
                    End If
                Else
                    MsgBox("Existem atualizações disponíveis!" & vbCrLf & vbCrLf & "Clique no botão OK para iniciar o processo de atualização. Assim que o processo for concluído, o sistema reiniciará automaticamente.", MsgBoxStyle.Information, "Atualização Automática")
                    Dim frm As New frmAtualizacaoAutomatica
                    frm.Show(Me)
                    frm.ExecutarAtualizacao()
                End If
                Try
                    ' Any exception from Abort is swallowed, including when threadAutoUpdate holds
                    ' Nothing.
                    threadAutoUpdate.Abort()
                Catch ex As Exception

                End Try
            Case "N"
                TimerCheckUpdate.Enabled = False
                ' Only a check started from MenuAjudaVerificarAtualizacoes_Click, where
                ' bolVerificacaoInicial is False, shows this message.
                If Not bolVerificacaoInicial Then
                    MsgBox("O sistema já está atualizado!", MsgBoxStyle.Information, Nothing)
                End If
            Case "E"
                TimerCheckUpdate.Enabled = False
                If Not bolVerificacaoInicial Then
                    ' When strMensagemErro is empty, only the generic text is shown. Otherwise the
                    ' detail is appended after a blank line.
                    If strMensagemErro = "" Then
                        MsgBox("Ocorreu um erro ao verificar se existem atualizações disponíveis!", MsgBoxStyle.Exclamation, "Atualização Automática")
                    Else
                        MsgBox("Ocorreu um erro ao verificar se existem atualizações disponíveis!" & vbCrLf & vbCrLf & strMensagemErro, MsgBoxStyle.Exclamation, "Atualização Automática")
                    End If
                End If
        End Select
    End Sub

    Private Sub MenuConfiguracoesProxy_Click(sender As Object, e As EventArgs) Handles MenuConfiguracoesProxy.Click
        ' A new instance is created on every click, so repeated clicks open separate windows
        ' instead of reusing one default instance.
        Dim f As New frmConfiguracoesProxy
        f.Show(Me)
    End Sub

    Private Sub ConferênciaDeSaldosPorPeríodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConferênciaDeSaldosPorPeríodoToolStripMenuItem.Click
        Try
            ' The report type is set before Show, the same ordering used for frmRelEspelho.
            frmRelBalanceteMensal.pstrTipoDeRelatorio = "Período"
            frmRelBalanceteMensal.Show(Me)
        Catch ex As Exception
            frmRelBalanceteMensal.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' ContaContábilToolStripMenuItem_Click opens this same default instance, so both menu items
    ''' lead to one window.
    ''' </summary>
    Private Sub ContasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContasToolStripMenuItem.Click
        Try
            frmCadContaContabil.Show(Me)
        Catch ex As Exception
            frmCadContaContabil.BringToFront()
        End Try
    End Sub

    Private Sub ConferênciaDeCustosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConferênciaDeCustosToolStripMenuItem.Click
        Try
            frmRelConferenciaCusto.Show(Me)
        Catch ex As Exception
            frmRelConferenciaCusto.BringToFront()
        End Try
    End Sub

    Private Sub RazãoPorContaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RazãoPorContaToolStripMenuItem.Click
        Try
            frmRelRazaoPorConta.Show(Me)
        Catch ex As Exception
            frmRelRazaoPorConta.BringToFront()
        End Try
    End Sub

    Private Sub CustosFinanceiroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuImportarCustosFinanceiro.Click
        Try
            frmImportarCustosFinanceiro.Show(Me)
        Catch ex As Exception
            frmImportarCustosFinanceiro.BringToFront()
        End Try
    End Sub

#End Region

#Region "Botões"

    Private Sub btFisicoFinanceiro_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btEntrada_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btDRM_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btSaida_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub brRequisicao_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btCadastroFornecedor_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' PerformClick raises the menu item's Click event, so the button runs exactly the handler
    ''' wired to mnuEspelhoOrdem. The three buttons after it map to their menu items the same way.
    ''' </summary>
    Private Sub btCadastroEspelho_Click(sender As Object, e As EventArgs) Handles btCadastroEspelho.Click
        mnuEspelhoOrdem.PerformClick()
    End Sub

    Private Sub btACOC_Click(sender As Object, e As EventArgs) Handles btACOC.Click
        mnuCadAcoc.PerformClick()
    End Sub

    Private Sub btClassificacao_Click(sender As Object, e As EventArgs) Handles btClassificacao.Click
        mnuCadClassificar.PerformClick()
    End Sub

    Private Sub btLancamentoCusto_Click(sender As Object, e As EventArgs) Handles btLancamentoCusto.Click
        mnuLanCustos.PerformClick()
    End Sub

#End Region

    ''' <summary>
    ''' This opens the same default instance as ContasToolStripMenuItem_Click.
    ''' </summary>
    Private Sub ContaContábilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContaContábilToolStripMenuItem.Click
        Try
            frmCadContaContabil.Show(Me)
        Catch ex As Exception
            frmCadContaContabil.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelObrasEncerradas_Click(sender As Object, e As EventArgs) Handles mnuRelObrasEncerradas.Click
        Try
            frmRelTotalObraEncerrada.Show(Me)
        Catch ex As Exception
            frmRelTotalObraEncerrada.BringToFront()
        End Try
    End Sub

    Private Sub AdiçõesPorOrdemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdiçõesPorOrdemToolStripMenuItem.Click
        Try
            ' The "Adição" and "Baixas" menu items share one default instance of
            ' frmRelAdicoesPorOrdem. The instance holds whichever report type was assigned by the
            ' last click.
            frmRelAdicoesPorOrdem.pstrTipoDeRelatorio = "Adição"
            frmRelAdicoesPorOrdem.Show(Me)
        Catch ex As Exception
            frmRelAdicoesPorOrdem.BringToFront()
        End Try
    End Sub

    Private Sub BaixasPorOrdemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BaixasPorOrdemToolStripMenuItem.Click
        Try
            frmRelAdicoesPorOrdem.pstrTipoDeRelatorio = "Baixas"
            frmRelAdicoesPorOrdem.Show(Me)
        Catch ex As Exception
            frmRelAdicoesPorOrdem.BringToFront()
        End Try
    End Sub

    Private Sub mnuBaixaIndividual_Click(sender As Object, e As EventArgs) Handles mnuBaixaIndividual.Click
        Try
            frmBaixaIndividual.Show(Me)
        Catch ex As Exception
            frmBaixaIndividual.BringToFront()
        End Try
    End Sub

    Private Sub DeParaContábil2015ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeParaContábil2015ToolStripMenuItem.Click
        ' A new instance is created per click, as with the two exports below.
        Dim f As New frmDePara2015
        f.Show(Me)
    End Sub

    Private Sub MenuExportacoesProjetosRealValor_Click(sender As Object, e As EventArgs) Handles MenuExportacoesProjetosRealValor.Click
        Dim f As New frmExportacaoProjetosRealValor
        f.Show(Me)
    End Sub

    Private Sub menuAuxiliaresExportacoesRazaoCustosObra_Click(sender As Object, e As EventArgs) Handles menuAuxiliaresExportacoesRazaoCustosObra.Click
        Dim f As New frmRelCustoProporcionalMaterialODI
        f.Show(Me)
    End Sub

    Private Sub AtualizarEstruturaPadrãoDosMenusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizarEstruturaPadrãoDosMenusToolStripMenuItem.Click
        ' Chama a função para gravar os menus...
        Dim frm As New frmAguarde
        ' The wait form is shown modeless before the menu structure is saved on the UI thread, and
        ' closed after GravaMenusSistema returns.
        frm.Show(Me)
        ' The whole main menu strip is passed, together with True as the second argument.
        GravaMenusSistema(Me.mnuPrincipal, True)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Opens the same report as mnuUcsBaixar, using the same fallback to BringToFront.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles btUcsBaixar.Click
        Try
            frmRelBaixasODD.Show(Me)
        Catch ex As Exception
            frmRelBaixasODD.BringToFront()
        End Try
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True. The Finally block makes sure the
        ' base Dispose runs even if components.Dispose throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
