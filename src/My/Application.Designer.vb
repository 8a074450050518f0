Option Strict On
Option Explicit On

Namespace My

    'OBSERVAÇÃO: este arquivo é gerado automaticamente; não o modifique diretamente. Para fazer
    'alterações, ou se você encontrar erros de compilação neste arquivo, vá para o Designer de
    'Projeto (vá para as Propriedades do Projeto ou clique duas vezes no nó My Project no Gerenciador
    'de Soluções) e faça as alterações na guia Aplicativo.
    Partial Friend Class MyApplication

        ''' <summary>
        ''' AfterAllFormsClose keeps the program running while frmPrincipal is open, after its Load
        ''' closes frmLogin, and while frmLogin is open again after Trocar Usuário/Empresa.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.vida.frmLogin
        End Sub
    End Class
End Namespace
