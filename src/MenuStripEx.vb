''' <summary>
''' Focuses the menu strip when message &amp;H21 arrives while it can focus but lacks focus, then
''' does normal handling.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> _
Public Class MenuStripEx
    Inherits MenuStrip

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = &H21 AndAlso Me.CanFocus AndAlso Not Me.Focused Then
            Me.Focus()
        End If
        MyBase.WndProc(m)
    End Sub
End Class
