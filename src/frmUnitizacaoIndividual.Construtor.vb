Partial Public Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

	Dim pstrSQL As String = ""
	Dim pstrAtributoOrigem As String = ""
	Dim pstrTabelaA2 As String = ""
	Dim pstrTabelaA3 As String = ""
	Dim pstrTabelaA4 As String = ""
	Dim pstrTabelaA5 As String = ""
	Dim pstrTabelaA6 As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skip when called from the finalizer or when no components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed even if disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
