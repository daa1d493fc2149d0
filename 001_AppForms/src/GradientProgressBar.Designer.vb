Partial Friend Class CfProgressBar

    Public Sub New()
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        maximumValue = 100
        backColorValue = SystemColors.Control
        startColor = Color.DarkGreen
        endColor = Color.LimeGreen
        gradientBlend = New Drawing2D.ColorBlend(4)
        gradientBlend.Positions = {0.0F, 0.4F, 0.6F, 1.0F}
        highlightPen = New Pen(Color.FromArgb(90, Color.White))
        borderPen = New Pen(startColor)
        framePen = New Pen(Color.DimGray)
        shineBrush = New SolidBrush(Color.FromArgb(70, Color.White))
        Me.Size = New Size(100, 23)
    End Sub

    Public Sub ShowValue(ByVal value As Double)
        SetValue(value)
    End Sub

    ''' <summary>
    ''' Lays out the background and the bar for the current percent and alignment, and rebuilds
    ''' the brushes for the new size.
    ''' </summary>
    Private Sub UpdateProgressRectangle()
        backgroundRectangle = New Rectangle(2, 2, Me.Width - 4, Me.Height - 4)
        Dim barWidth As Integer = backgroundRectangle.Width * percentValue \ 100
        Select Case alignmentValue
            Case ProgressAlignment.Right
                progressRectangle = New Rectangle(backgroundRectangle.Right - barWidth, 2, barWidth, backgroundRectangle.Height)
            Case ProgressAlignment.Center
                progressRectangle = New Rectangle(2 + (backgroundRectangle.Width - barWidth) \ 2, 2, barWidth, backgroundRectangle.Height)
            Case Else
                progressRectangle = New Rectangle(2, 2, barWidth, backgroundRectangle.Height)
        End Select
        backgroundBrush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), Color.White, Color.LightGray, Drawing2D.LinearGradientMode.Vertical)
        progressBrush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), startColor, endColor, Drawing2D.LinearGradientMode.Vertical)
        UpdateGradient()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        If Me.Width > 4 AndAlso Me.Height > 4 Then
            UpdateProgressRectangle()
        End If
    End Sub

End Class
