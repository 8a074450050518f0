' A PictureBox subclass that draws a progress bar itself: the Paint handler fills a light gray
' background, then a bar whose width is proportional to Value within Minimum..Maximum, then an
' optional white reflection and an optional centered percentage. The Minimum, Maximum, Value,
' color and Show setters, PerformStep and Resize all call Refresh, so those changes repaint at
' once. In Rainbow mode the bar color comes from three channel fields that drift a little on every
' paint and bounce between 0 and 255, so the color only moves when something causes a repaint.
Imports System.Drawing.Drawing2D

<System.Diagnostics.DebuggerStepThrough()> _
Public Class ProgressBarEx
    Inherits PictureBox

#Region "_Attributes_"

    Public Enum ColorModeEnum
        Normal = 0
        Rainbow = 1
    End Enum

    ' Property Storage
    Private intMinimum As Integer = 0
    Private intMaximum As Integer = 100
    Private intValue As Integer = 0
    Private clrBgColor As Color = Color.LimeGreen
    Private clrProgressTextColor As Color = Color.Black
    Private blnShowProgressText As Boolean = True
    Private blnShowReflection As Boolean = True
    ''' <summary>
    ''' Sole storage behind ColorMode; the paint handler reads this flag directly.
    ''' </summary>
    Private blnRainbowMode As Boolean = False

    ' Runtime Pre-Storage
    Private textSize As SizeF
    ''' <summary>
    ''' Rainbow channel state kept across paints. Each paint adds the channel's step, so red
    ''' starting at 0 climbs 0.1 per paint and needs about 2550 paints to reach 255.
    ''' </summary>
    Private cR As Single = 0.0F
    Private cR_inc As Single = 0.1F
    Private cG As Single = 0.0F
    Private cG_inc As Single = 0.125F
    Private cB As Single = 0.0F
    Private cB_inc As Single = 0.15F

#End Region

#Region "_Properties_"

    ' Hide inherited property(s)
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    Public Overrides Property BackColor() As Color
        Get
            ' Should not be used because this control draws itself
            Return Color.Empty
        End Get
        Set(ByVal value As Color)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' As with BackColor, the getter returns a fixed value and writes are discarded, so an assigned
    ''' image never shows. Browsable(False) hides it from the property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    Public Overrides Property BackgroundImage() As Image
        Get
            ' Should not be used because this control draws itself
            Return Nothing
        End Get
        Set(ByVal value As Image)
            ' Do nothing
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
   System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
   Public Overrides Property BackgroundImageLayout() As ImageLayout
        Get
            ' Should not be used because this control draws itself
            Return ImageLayout.None
        End Get
        Set(ByVal value As ImageLayout)
            ' Do nothing
        End Set
    End Property

    ' New Properties
    <System.ComponentModel.DefaultValue(ColorModeEnum.Normal)> _
    Public Property ColorMode() As ColorModeEnum
        Get
            ' Get Mode
            Select Case blnRainbowMode
                ' ColorMode is derived from the boolean on every read.
                Case True
                    Return ColorModeEnum.Rainbow
                Case Else
                    Return ColorModeEnum.Normal
            End Select
        End Get
        Set(ByVal value As ColorModeEnum)
            ' Set mode
            Select Case value
                ' The setter does not call Refresh, so a mode change shows on the next repaint. A
                ' value outside the enum matches no case and leaves the mode as it was.
                Case ColorModeEnum.Normal
                    blnRainbowMode = False
                Case ColorModeEnum.Rainbow
                    blnRainbowMode = True
            End Select
        End Set
    End Property

    <System.ComponentModel.DefaultValue(0)> _
    Public Property Minimum() As Integer
        Get
            Return intMinimum
        End Get
        Set(ByVal value As Integer)
            ' Only non-negativity is checked. The new Minimum is not compared with Maximum or the
            ' current Value. A negative value throws a general Exception.
            Select Case value >= 0
                Case True
                    intMinimum = value
                    Me.Refresh()
                Case False
                    Throw New System.Exception("O valor '" & value.ToString() & "' não é válido para 'Minimum'. 'Minimum' deve ser maior ou igual a 0." & vbCrLf & _
                                "Nome do parâmetro: 'Minimum'")
            End Select
        End Set
    End Property

    <System.ComponentModel.DefaultValue(100)> _
    Public Property Maximum() As Integer
        Get
            Return intMaximum
        End Get
        Set(ByVal value As Integer)
            ' Same rule as Minimum: only values below 0 are rejected.
            Select Case value >= 0
                Case True
                    intMaximum = value
                    Me.Refresh()
                Case False
                    Throw New System.Exception("O valor '" & value.ToString() & "' não é válido para 'Maximum'. 'Maximum' deve ser maior ou igual a 0." & vbCrLf & _
                                "Nome do parâmetro: 'Maximum'")
            End Select
        End Set
    End Property

    <System.ComponentModel.DefaultValue(0)> _
    Public Property Value() As Integer
        Get
            Return intValue
        End Get
        Set(ByVal value As Integer)
            ' Both bounds are inclusive and use the current Minimum and Maximum. For example, with
            ' 10..20, a value of 25 throws and leaves intValue unchanged.
            Select Case (value >= intMinimum And value <= intMaximum)
                Case True
                    intValue = value
                    Me.Refresh()
                Case False
                    Throw New System.Exception("O valor '" & value.ToString() & "' não é válido para 'Value'. 'Value' deve estar entre 'Minimum' e 'Maximum'." & vbCrLf & _
                                "Nome do parâmetro: 'Value'")
            End Select
        End Set
    End Property

    ''' <summary>
    ''' "50, 205, 50" is the RGB of Color.LimeGreen, the field's initial value, so the designer
    ''' treats the initial color as the default.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Color), "50, 205, 50")> _
    Public Property ProgressBarColor() As Color
        Get
            Return clrBgColor
        End Get
        Set(ByVal value As Color)
            clrBgColor = value
            Me.Refresh()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(Color), "0, 0, 0")> _
    Public Property ProgressTextColor() As Color
        Get
            Return clrProgressTextColor
        End Get
        Set(ByVal value As Color)
            clrProgressTextColor = value
            Me.Refresh()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowProgressText() As Boolean
        Get
            Return blnShowProgressText
        End Get
        Set(ByVal value As Boolean)
            blnShowProgressText = value
            Me.Refresh()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowReflection() As Boolean
        Get
            Return blnShowReflection
        End Get
        Set(ByVal value As Boolean)
            blnShowReflection = value
            Me.Refresh()
        End Set
    End Property

#End Region

#Region "_Methods_"

    ''' <summary>
    ''' Starts at 100x23 with a single-line border. ClientSize is therefore smaller than Width, and
    ''' the bar is scaled to ClientSize.
    ''' </summary>
    Public Sub New()

        ' Set control styles
        Me.BorderStyle = BorderStyle.FixedSingle
        Me.Width = 100
        Me.Height = 23

        ' Preserve resources
        Me.DoubleBuffered = True

    End Sub

    ''' <summary>
    ''' Steps by exactly 1, writing the field directly and skipping the Value setter's checks. Once
    ''' Value equals Maximum, calls do nothing and trigger no repaint.
    ''' </summary>
    Public Sub PerformStep()
        If intValue < intMaximum Then
            intValue += 1
            Me.Refresh()
        End If
    End Sub

#End Region

#Region "_EventHandlers_"

    Private Sub ProgressBarEx_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' If any statement in the handler throws, it is skipped and drawing continues with the
        ' next one.
        On Error Resume Next

        ' Assign property values to variables 
        Dim x As Integer = Me.Location.X
        Dim y As Integer = Me.Location.Y
        Dim w As Integer = Me.Width
        Dim h As Integer = Me.Height

        ' Calculate drawable width of progress bar
        ' Subtract growable values to set right margin of the progress bar so that the bar doesn't go over the control's edge.
        Dim widthRatio As Single = Me.ClientSize.Width / (Me.Maximum - Me.Minimum)
        Dim barWidth As Single = widthRatio * (Me.Value - Me.Minimum)

        ' Fill the background
        FillWithColor(e.Graphics, Color.LightGray, 0, 0, w, h)

        ' Draw the progress bar
        ' Branch based upon progress bar color mode 
        If Me.blnRainbowMode = True Then
            ' Rainbow Mode

            ' RED
            If cR < 0.0F Or cR > 255.0F Then
                ' A channel that has passed 0 or 255 has its step's sign flipped and is clamped
                ' back to that end. It therefore bounces, for example 255 → 254.9 → 254.8 on the
                ' following paints. The check runs before the add, so a channel can sit just past
                ' an end until the next paint.
                cR_inc = (cR_inc * -1.0F)
                If cR < 0.0F Then
                    cR = 0.0F
                End If
                If cR > 255.0F Then
                    cR = 255.0F
                End If
            End If
            cR += cR_inc

            ' GREEN
            If cG < 0.0F Or cG > 255.0F Then
                cG_inc = (cG_inc * -1.0F)
                If cG < 0.0F Then
                    cG = 0.0F
                End If
                If cG > 255.0F Then
                    cG = 255.0F
                End If
            End If
            cG += cG_inc

            ' BLUE
            If cB < 0.0F Or cB > 255.0F Then
                cB_inc = (cB_inc * -1.0F)
                If cB < 0.0F Then
                    cB = 0.0F
                End If
                If cB > 255.0F Then
                    cB = 255.0F
                End If
            End If
            ' The three different step sizes (0.1, 0.125, 0.15) make the channels reach their ends
            ' at different times, so the mix keeps changing rather than cycling in lockstep.
            cB += cB_inc

            ' Main Draw
            FillWithColor(e.Graphics, Color.FromArgb(cR, cG, cB), 0, 0, barWidth, h)
        Else
            ' Normal Mode
            FillWithColor(e.Graphics, Me.clrBgColor, 0, 0, barWidth, h)
        End If

        ' Draw the reflection
        If Me.blnShowReflection = True Then
            ' Short bars (under 13 px tall) get two 3-px bands at alpha 150 then 125. Taller ones
            ' get one band (h-2)/2 high, for example 10.5 px at h = 23. Either way the band spans
            ' the full width, not just the filled part.
            If h < 13 Then
                ' Draw full white overlay
                FillWithColor(e.Graphics, Color.FromArgb(150, 255, 255, 255), 0, 0, w, 3)
                FillWithColor(e.Graphics, Color.FromArgb(125, 255, 255, 255), 0, 3, w, 3)
            Else
                ' Draw single white overlay
                FillWithColor(e.Graphics, Color.FromArgb(150, 255, 255, 255), 0, 0, w, CSng((h - 2) / 2))
            End If
        End If

        ' Draw the text overlay
        If Me.ShowProgressText = True Then
            ' The percentage comes from the drawn width, truncated. 49 of 98 px gives "50%".
            Dim percent As Double = Math.Truncate(CDbl(100 * barWidth / Me.ClientSize.Width))
            Dim str As String = percent.ToString & "%"
            Me.textSize = e.Graphics.MeasureString(str, Me.Font)
            If Me.blnRainbowMode = True Then
                ' The rainbow text color is the per-channel complement of the bar color, so (200,
                ' 40, 120) yields (55, 215, 135). The text is centered on the control and shifted
                ' up 1 px.
                DrawTextWithColor(e.Graphics, str, Color.FromArgb(255 - cR, 255 - cG, 255 - cB), w / 2 - Me.textSize.Width / 2, h / 2 - Me.textSize.Height / 2 - 1)
            Else
                DrawTextWithColor(e.Graphics, str, Me.clrProgressTextColor, w / 2 - Me.textSize.Width / 2, h / 2 - Me.textSize.Height / 2 - 1)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Takes Single coordinates so a fractional barWidth can be passed directly. A new brush is
    ''' created and disposed on each call.
    ''' </summary>
    Private Sub FillWithColor(ByVal g As Graphics, ByVal c As Color, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single)
        Using b As New SolidBrush(c)
            g.FillRectangle(b, x, y, width, height)
        End Using
    End Sub

    ''' <summary>
    ''' Draws with the control's Font, the same font used to measure the text for centering.
    ''' </summary>
    Private Sub DrawTextWithColor(ByVal g As Graphics, ByVal s As String, ByVal c As Color, ByVal x As Single, ByVal y As Single)
        Using b As New SolidBrush(c)
            g.DrawString(s, Me.Font, b, x, y)
        End Using
    End Sub

    ''' <summary>
    ''' Repaints on resize so the bar width is recomputed from the new ClientSize.
    ''' </summary>
    Private Sub ProgressBarEx_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub

#End Region

End Class
