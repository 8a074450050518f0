''' <summary>
''' Rebuilds the picker's native window handle whenever the control loses focus, through its own
''' LostFocus handler.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> _
Public Class DateTimePickerEx
    Inherits DateTimePicker

    Public Sub New()
        MyBase.New()
    End Sub

    Private Sub DateTimePickerEx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.RecreateHandle()
    End Sub
End Class
