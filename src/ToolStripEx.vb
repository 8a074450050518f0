' A ToolStrip that focuses itself when message &H21 arrives while it can focus but is unfocused,
' before the base handler runs. Both constructors simply forward to ToolStrip.
Imports System.Windows.Forms

<System.Diagnostics.DebuggerStepThrough()> _
Public Class ToolStripEx
    Inherits ToolStrip

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ParamArray items() As System.Windows.Forms.ToolStripItem)
        MyBase.New(items)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = &H21 AndAlso Me.CanFocus AndAlso Not Me.Focused Then
            Me.Focus()
        End If
        MyBase.WndProc(m)
    End Sub

End Class
