' Draws a horizontal gradient progress bar as a custom control. SetValue and SetMaximum both go
' through SetPercentValue, which clamps the percent, stores it as a whole number, rescales
' currentValue and refreshes the progress rectangle. Every setter invalidates the control, so
' OnPaint redraws from the stored fields. UpdateGradient and OnPaint need the blend, pens, brushes
' and rectangles to exist already. OnPaint draws everything into an off-screen bitmap and then
' copies it to the screen in one call.
Partial Friend Class CfProgressBar
    Inherits System.Windows.Forms.Control
    Private maximumValue As Double
    Private currentValue As Double
    Private percentValue As Integer
    Private backColorValue As Color
    Private startColor As Color
    Private endColor As Color
    Private alignmentValue As ProgressAlignment
    Private bufferGraphics As Graphics
    Private bufferBitmap As Bitmap
    Private backgroundRectangle As Rectangle
    Private progressRectangle As Rectangle
    Private gradientBlend As Drawing2D.ColorBlend
    Private highlightPen As Pen
    Private borderPen As Pen
    Private framePen As Pen
    Private backgroundBrush As Drawing2D.LinearGradientBrush
    Private progressBrush As Drawing2D.LinearGradientBrush
    Private shineBrush As SolidBrush

    Public Function GetMaximum() As Double
        Return maximumValue
    End Function

    Public Sub SetMaximum(ByVal value As Double)
        maximumValue = value
        ' The percent comes from the current value against the new maximum, so a value of 50 with
        ' a new maximum of 25 clamps to 100 and the value drops to 25.
        SetPercentValue(currentValue / value * 100)
        Me.Invalidate()
    End Sub

    Public Function GetValue() As Double
        Return currentValue
    End Function

    Public Sub SetValue(ByVal value As Double)
        currentValue = value
        ' With a maximum of 120, SetValue(30) gives 30 / 120 * 100 = 25 percent.
        SetPercentValue(value / maximumValue * 100)
        Me.Invalidate()
    End Sub

    Public Function GetPercent() As Double
        ' Returns the rounded whole percent widened to Double, so the fraction is gone.
        Return percentValue
    End Function

    ''' <summary>
    ''' Clamps to 0..100 and derives currentValue from the clamped percent. For example, with
    ''' maximum 200, SetValue(250) gives 125, which clamps to 100, so currentValue becomes 200.
    ''' 0 of a maximum of 0 (NaN) counts as 0.
    ''' </summary>
    Public Sub SetPercentValue(ByVal value As Double)
        If value < 0 OrElse Double.IsNaN(value) Then
            value = 0
        ElseIf value > 100 Then
            value = 100
        End If
        ' Convert.ToInt32 rounds half to even, so 12.5 becomes 12 and 13.5 becomes 14.
        percentValue = Convert.ToInt32(value)
        ' The value is rebuilt from the clamped but unrounded percent, so a value outside
        ' 0..maximum snaps to the nearer end.
        currentValue = value * 0.01 * maximumValue
        ' The progress rectangle depends on the width, so it is not rebuilt while the control has
        ' no width.
        If Me.Width > 0 Then
            UpdateProgressRectangle()
        End If
        Me.Invalidate()
    End Sub

    <System.ComponentModel.Category("Appearance ProgBar"), System.ComponentModel.Description("Set Align of the Progress"), System.ComponentModel.DefaultValue(2)>
    Public Property Alignment As ProgressAlignment
        Get
            Return alignmentValue
        End Get
        Set(ByVal value As ProgressAlignment)
            alignmentValue = value
            Me.Invalidate()
        End Set
    End Property

    Public Function GetGradientStartColor() As Color
        Return startColor
    End Function

    Public Sub SetGradientStartColor(ByVal value As Color)
        startColor = value
        UpdateGradient()
        Me.Invalidate()
    End Sub

    Public Function GetGradientEndColor() As Color
        Return endColor
    End Function

    Public Sub SetGradientEndColor(ByVal value As Color)
        endColor = value
        UpdateGradient()
        Me.Invalidate()
    End Sub

    Overrides Property BackColor() As Color
        Get
            Return backColorValue
        End Get
        Set(ByVal value As Color)
            backColorValue = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Leaving this empty stops the default background erase; OnPaint clears the whole buffer
    ''' itself.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)

    End Sub

    Public Sub UpdateGradient()
        Me.borderPen.Color = startColor

        ' The start, end, end, start stops make the fill run from the start colour to the end
        ' colour and back again.
        Me.gradientBlend.Colors = {startColor, endColor, endColor, startColor}
        Me.progressBrush.InterpolationColors = gradientBlend
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        ' Drawing into a bitmap and copying it once means the partly drawn frame is never shown;
        ' both objects are disposed after the copy.
        Me.bufferBitmap = New Bitmap(Me.Width, Me.Height)
        Me.bufferGraphics = Graphics.FromImage(Me.bufferBitmap)

        Me.bufferGraphics.Clear(backColorValue)
        Me.bufferGraphics.FillRectangle(Me.backgroundBrush, Me.backgroundRectangle)

        ' At 0 percent only the background and the outer frame are drawn.
        If percentValue > 0 Then
            Me.bufferGraphics.FillRectangle(Me.progressBrush, Me.progressRectangle)
            ' The shine is a strip 4 pixels tall at y = 3, as wide as the progress fill.
            Me.bufferGraphics.FillRectangle(Me.shineBrush, 2, 3, Me.progressRectangle.Width, 4)
            Me.bufferGraphics.DrawRectangle(Me.highlightPen, 4, 4, Me.progressRectangle.Width - 4, Me.Height - 8)
            Me.bufferGraphics.DrawRectangle(Me.borderPen, 2, 2, Me.progressRectangle.Width - 1, Me.Height - 5)
        End If

        ' The frame is drawn last so it sits on top, using Width - 1 and Height - 1 because
        ' DrawRectangle draws one pixel past the given size.
        Me.bufferGraphics.DrawRectangle(Me.framePen, 0, 0, Me.Width - 1, Me.Height - 1)

        e.Graphics.DrawImage(Me.bufferBitmap, 0, 0)
        Me.bufferGraphics.Dispose()
        Me.bufferBitmap.Dispose()

    End Sub

    Enum ProgressAlignment
        Left
        Right
        Center
        Full
        Present
    End Enum
End Class
