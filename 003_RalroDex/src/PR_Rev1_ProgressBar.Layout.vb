Partial Public Class PR_Rev1_ProgressBar

    Public Sub New()
        DoubleBuffered = True
        _Maximum = 100
        C1 = Color.WhiteSmoke
        C2 = Color.ForestGreen
        C3 = Color.LightGreen
        C4 = Color.White
        C5 = Color.DarkGreen
        C6 = Color.White
        C7 = Color.Gainsboro
        C8 = Color.White
        BlocksAlpha = 60
        _AlphaEffect = 255
        WBlocksspace = 12
        HBlocksspace = 12
        EffectPen = New Pen(Color.FromArgb(80, Color.White))
        HighlightPen = New Pen(C6)
        OutlinePen = New Pen(Color.DimGray)
        ' Four stops for the four colours UpdateColors sets.
        X = New Drawing2D.ColorBlend(4)
        X.Positions = {0.0F, 0.4F, 0.6F, 1.0F}
        ProgressBrush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, 1, 1), C2, C3, 90.0F)
        UpdateColors()
        _ProgressBarText = eProgresstext.Disable
        ProgressAlign = eProgressPosition.Left
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        UpdateProgress()
        Invalidate()
    End Sub

    ''' <summary>
    ''' Lays out the background R1, the bar R2 at the current percent from the ProgressAlign side,
    ''' the block areas R4 (full) and R5 (bar), the highlight R6, and builds the brushes and the
    ''' status text OnPaint uses.
    ''' </summary>
    Private Sub UpdateProgress()
        If X Is Nothing OrElse Width < 1 OrElse Height < 1 Then Exit Sub
        Percent = _Progress / 100
        Dim W As Integer = CInt(Width * Percent)
        Dim H As Integer = CInt(Height * Percent)
        R1 = New Rectangle(0, 0, Width, Height)
        Select Case _ProgressPosition
            Case eProgressPosition.Left
                R2 = New Rectangle(0, 0, W, Height)
            Case eProgressPosition.Right
                R2 = New Rectangle(Width - W, 0, W, Height)
            Case eProgressPosition.Up
                R2 = New Rectangle(0, 0, Width, H)
            Case eProgressPosition.Down
                R2 = New Rectangle(0, Height - H, Width, H)
        End Select
        R4 = R1
        R5 = R2
        R6 = New Rectangle(R2.X + 1, R2.Y + 1, R2.Width - 3, R2.Height - 3)

        ' The brushes of the last layout are released before they are replaced.
        If Not EffectBrush Is Nothing Then EffectBrush.Dispose() : BlocksBrush.Dispose()
        ProgressBrush.Dispose()
        EffectBrush = New Drawing2D.LinearGradientBrush(R1, Color.FromArgb(_AlphaEffect, C7), Color.FromArgb(_AlphaEffect, C8), LGR1)
        ProgressBrush = New Drawing2D.LinearGradientBrush(R1, C2, C3, LGR1)
        ProgressBrush.InterpolationColors = X
        ' A gradient over one block width with a hard step at its middle, tiled: blocks of
        ' Color1blocks and Color2blocks across the bar.
        Dim Horizontal As Boolean = _ProgressPosition = eProgressPosition.Left OrElse _ProgressPosition = eProgressPosition.Right
        BlocksBrush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, WBlocksspace, HBlocksspace), Color.FromArgb(BlocksAlpha, C4), Color.FromArgb(BlocksAlpha, C5), If(Horizontal, 0.0F, 90.0F))
        BlocksBrush.Blend = New Drawing2D.Blend(4) With {.Factors = {0.0F, 0.0F, 1.0F, 1.0F}, .Positions = {0.0F, 0.5F, 0.5F, 1.0F}}
        OutlinePen.Color = If(_BorderStyle = BorderMode.Full, Color.DimGray, Color.Transparent)
        Pstatus = _Progress & " %"
    End Sub

End Class
