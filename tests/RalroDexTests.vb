''' <summary>
''' Paints each custom control into a bitmap and checks colours at chosen pixels, along with
''' property round trips for the textbox and the progress bar. Draw renders a control at its current
''' size. Near compares two colours channel by channel with a tolerance below 40, so antialiased
''' edges and gradient blends still match. Each test sets properties, draws, and samples pixels
''' placed well inside the expected regions. The worked positions rely on the controls' default
''' sizes, such as the progress bar's 120 x 24, which the zoom and Up tests also show.
''' </summary>
Public Class RalroDexTests

    Private Shared Function Draw(c As Control) As Bitmap
        Dim bm As New Bitmap(c.Width, c.Height)
        ' DrawToBitmap paints the control into the whole bitmap, so pixel coordinates match the
        ' control's client coordinates.
        c.DrawToBitmap(bm, New Rectangle(0, 0, c.Width, c.Height))
        Return bm
    End Function

    Private Shared Function Near(a As Color, b As Color) As Boolean
        ' Each channel must differ by at most 39: (220, 30, 30) counts as red, since the
        ' differences are 35, 30 and 30.
        Return Math.Abs(CInt(a.R) - b.R) < 40 AndAlso Math.Abs(CInt(a.G) - b.G) < 40 AndAlso Math.Abs(CInt(a.B) - b.B) < 40
    End Function

    <Fact>
    Public Sub ProgressBarAt40PercentPaintsItsBarOver40PercentOfItsWidth()
        ' White background and effect colours leave everything outside the bar white, so any red
        ' pixel belongs to the bar.
        Dim bar As New PR_Rev1_ProgressBar With {.BackColor = Color.White, .Color3Effect = Color.White, .Color4Effect = Color.White}
        bar.BrushColor1 = Color.Red
        bar.BrushColor2 = Color.Red
        bar.Value = 40
        Dim bm = Draw(bar)
        ' On the 120-pixel bar, 40 percent ends near x 48; red is sampled up to x 42 and white
        ' from x 52, which leaves a margin on each side of the edge.
        For x = 8 To 42 Step 2
            Assert.True(Near(bm.GetPixel(x, 12), Color.Red), "bar at x=" & x)
        Next
        For x = 52 To 116 Step 4
            Assert.True(Near(bm.GetPixel(x, 12), Color.White), "background at x=" & x)
        Next
    End Sub

    <Fact>
    Public Sub PanelGradientRunsFromBrushColor1ToBrushColor2AtItsAngle()
        Dim panel As New PR_Rev1_Panel With {.Size = New Size(100, 100)}
        panel.BrushColor1 = Color.Blue
        panel.BrushColor2 = Color.Yellow
        Dim bm = Draw(panel)
        ' With the default mode, the top middle is still blue while the centre and the left middle
        ' are already yellow.
        Assert.True(Near(bm.GetPixel(50, 0), Color.Blue))
        Assert.True(Near(bm.GetPixel(50, 50), Color.Yellow))
        Assert.True(Near(bm.GetPixel(0, 50), Color.Yellow))
        ' After switching to Vertical, the left middle is blue and the top middle is yellow, so
        ' the blend runs in a different direction than in the default mode.
        panel.BrushGradient = PR_Rev1_Panel.LinearGradientMode.Vertical
        bm = Draw(panel)
        Assert.True(Near(bm.GetPixel(0, 50), Color.Blue))
        Assert.True(Near(bm.GetPixel(50, 0), Color.Yellow))
    End Sub

    <Fact>
    Public Sub PanelBorderFillsTheBandOutsideItsMarginsAndFramesIt()
        Dim panel As New PR_Rev1_Panel With {.Size = New Size(100, 100)}
        panel.BorderColor1 = Color.Black
        panel.BorderColor2 = Color.Lime
        ' With 10-pixel margins, x 5 lies in the outer band filled with BorderColor2, x 10 is on
        ' the 2-pixel frame in BorderColor1, and x 20 lies inside, away from the band colour.
        panel.Bordermargins = New Printing.Margins(10, 10, 10, 10)
        panel.Borderthickness = 2
        panel.Border = True
        Dim bm = Draw(panel)
        Assert.True(Near(bm.GetPixel(5, 50), Color.Lime))
        Assert.True(Near(bm.GetPixel(10, 50), Color.Black))
        Assert.False(Near(bm.GetPixel(20, 50), Color.Lime))
    End Sub

    <Fact>
    Public Sub PictureboxDrawsItsImageTurnedByPictureRFAndReflected()
        ' A 20 x 10 picture with red on the left, blue on the right, and a green band over the top
        ' five rows of both.
        Dim img As New Bitmap(20, 10)
        img.SetResolution(96, 96)
        Using g = Graphics.FromImage(img)
            g.FillRectangle(Brushes.Red, 0, 0, 10, 10)
            g.FillRectangle(Brushes.Blue, 10, 0, 10, 10)
            g.FillRectangle(Brushes.Lime, 0, 0, 20, 5)
        End Using
        Dim box As New PR_Rev1_Picturebox With {.Size = New Size(60, 60), .Image = img}
        box.PictureRF = PR_Rev1_Picturebox.RotateImageRF.RotateNoneFlipXY
        Dim bm = Draw(box)
        ' Centred at 20,25 and turned: blue now on the left, the green band at the bottom.
        Assert.True(Near(bm.GetPixel(25, 27), Color.Blue))
        ' The 20 x 10 picture centred in 60 x 60 spans x 20 to 40 and y 25 to 35: (60 - 20) / 2 =
        ' 20 and (60 - 10) / 2 = 25.
        Assert.True(Near(bm.GetPixel(35, 27), Color.Red))
        ' y 32 falls in the last five rows, where the turned picture now has its green band.
        Assert.True(Near(bm.GetPixel(35, 32), Color.Lime))
        box.PictureReflection = True
        bm = Draw(box)
        ' Picture plus mirror, 24 high, centred at y 18; the mirror starts at y 30 with the
        ' picture's last row, the green band.
        Assert.True(Near(bm.GetPixel(35, 22), Color.Red))
        Assert.True(Near(bm.GetPixel(35, 26), Color.Lime))
        Dim mirror = bm.GetPixel(35, 31)
        ' The mirror pixel is only required to be clearly green-led rather than Near green, which
        ' allows a reflection drawn fainter than the picture.
        Assert.True(mirror.G > mirror.R + 60 AndAlso mirror.G > mirror.B + 60, "mirror starts with the last row")
        ' Rotate270FlipY stands the picture on its side, 10 wide and 20 high at 25,20: the green
        ' band down its left side, red above blue.
        box.PictureReflection = False
        box.PictureRF = PR_Rev1_Picturebox.RotateImageRF.Rotate270FlipY
        bm = Draw(box)
        ' At 25,20 the upright picture spans x 25 to 35 and y 20 to 40, since (60 - 10) / 2 = 25
        ' and (60 - 20) / 2 = 20; x 27 is in the green strip.
        Assert.True(Near(bm.GetPixel(27, 30), Color.Lime))
        Assert.True(Near(bm.GetPixel(32, 24), Color.Red))
        ' x 32 is past the green strip: red above y 30 and blue below it.
        Assert.True(Near(bm.GetPixel(32, 36), Color.Blue))
    End Sub

    <Fact>
    Public Sub LabelDrawsItsTextRotated()
        ' No background style, white back and black text mean that any pixel with red under 100
        ' belongs to the text.
        Dim label As New PR_Rev1_Label With {.Backgroundstyle = PR_Rev1_Label.Backgroundstyleoption.None, .BackColor = Color.White, .ForeColor = Color.Black}
        label.LabelRotation = PR_Rev1_Label.RotationLabel.Left
        label.Text = "WWWWW"
        Dim bm = Draw(label)
        ' The bounds start inverted, so the first dark pixel sets all four of them.
        Dim top = bm.Height, bottom = -1, left = bm.Width, right = -1
        For y = 0 To bm.Height - 1
            For x = 0 To bm.Width - 1
                If bm.GetPixel(x, y).R < 100 Then
                    top = Math.Min(top, y) : bottom = Math.Max(bottom, y)
                    left = Math.Min(left, x) : right = Math.Max(right, x)
                End If
            Next
        Next
        ' Horizontal "WWWWW" is much wider than tall; the ink box must instead be more than twice
        ' as tall as it is wide.
        Assert.True(bottom - top > 2 * (right - left), "text runs down the label")
    End Sub

    <Fact>
    Public Sub TextboxTextAndSettingsReachItsInnerBox()
        Dim tb As New PR_Rev1_Textbox
        ' The wrapper holds exactly one child, a TextBox, which receives the text and settings
        ' passed to the wrapper.
        Dim inner = Assert.IsType(Of TextBox)(Assert.Single(tb.Controls))
        ' A limit of 5 cuts the incoming text, so "abcdefgh" becomes "abcde"; a limit of 0 removes
        ' the cut.
        tb.TextMaxLength = 5
        tb.Text = "abcdefgh"
        Assert.Equal("abcde", inner.Text)
        tb.TextMaxLength = 0
        tb.Text = "no limit"
        Assert.Equal("no limit", inner.Text)
        ' Text typed into the inner box is read back through the wrapper's Text.
        inner.Text = "typed"
        Assert.Equal("typed", tb.Text)
        ' Each of the wrapper's own enum values must map onto the matching TextBox property value.
        tb.CharacterCasing = PR_Rev1_Textbox.AutoFormatsettings.Upper
        tb.TextAlign = PR_Rev1_Textbox.DrawTextpos.Center
        tb.TextMultiline = True
        tb.PasswordChar = "#"c
        Assert.Equal(CharacterCasing.Upper, inner.CharacterCasing)
        Assert.Equal(HorizontalAlignment.Center, inner.TextAlign)
        Assert.True(inner.Multiline)
        Assert.Equal("#"c, inner.PasswordChar)
    End Sub

    <Fact>
    Public Sub ProgressBarTextureTakesAFlipOnlyPictureRF()
        Dim texture As New Bitmap(30, 30)
        Using g = Graphics.FromImage(texture)
            g.Clear(Color.Blue)
            ' The texture is red on its left half and blue on its right half.
            g.FillRectangle(Brushes.Red, 0, 0, 15, 30)
        End Using
        Dim bar As New PR_Rev1_ProgressBar With {.Style = PR_Rev1_ProgressBar.ProgressBarStyle.Progress_Image, .Progress_Picture = texture}
        bar.Value = 50
        ' Rotate180FlipY comes to a flip along X alone.
        bar.PictureRF = PR_Rev1_ProgressBar.RotateImageRF.Rotate180FlipY
        Dim bm = Draw(bar)
        ' The 18-pixel square ends 2 pixels past the bar's end at x 60: red now on the right.
        Assert.True(Near(bm.GetPixel(48, 12), Color.Blue))
        Assert.True(Near(bm.GetPixel(58, 12), Color.Red))
        ' RotateNoneFlipY turns top and bottom only: red stays on the left, down to the bottom.
        bar.PictureRF = PR_Rev1_ProgressBar.RotateImageRF.RotateNoneFlipY
        bm = Draw(bar)
        ' Sampling lower, at y 18, checks that the vertical flip keeps red on the left all the way
        ' down.
        Assert.True(Near(bm.GetPixel(48, 18), Color.Red))
        Assert.True(Near(bm.GetPixel(58, 18), Color.Blue))
    End Sub

    <Fact>
    Public Sub ProgressBarZoomsItsBackgroundImageKeepingItsShape()
        ' Zoom scales the 12 x 12 square up to the bar's height while keeping it square, so it
        ' spans x 48 to 72, since (120 - 24) / 2 = 48.
        Dim square As New Bitmap(12, 12)
        Using g = Graphics.FromImage(square)
            g.Clear(Color.Red)
        End Using
        Dim bar As New PR_Rev1_ProgressBar With {.BackColor = Color.White, .Color3Effect = Color.White, .Color4Effect = Color.White}
        bar.BackgroundImage = square
        bar.BackgroundImageLayout = ImageLayout.Zoom
        Dim bm = Draw(bar)
        ' Zoomed to the bar's height: a 24-pixel square in the middle of the 120 x 24 bar.
        Assert.True(Near(bm.GetPixel(60, 12), Color.Red))
        Assert.True(Near(bm.GetPixel(20, 12), Color.White))
        Assert.True(Near(bm.GetPixel(100, 12), Color.White))
    End Sub

    <Fact>
    Public Sub ProgressClampsTo0To100()
        Dim bar As New PR_Rev1_ProgressBar With {.Maximum = 200}
        ' Value and Progress are tied through Maximum: 250 is over 200, so Value clamps to 200,
        ' which is Progress 100.
        bar.Value = 250
        Assert.Equal(100.0, bar.Progress)
        Assert.Equal(200.0, bar.Value)
        ' A negative Progress clamps to 0, and Value follows to 0.
        bar.Progress = -5
        Assert.Equal(0.0, bar.Progress)
        Assert.Equal(0.0, bar.Value)
    End Sub

    <Fact>
    Public Sub ProgressAlignUpMakesAnUprightBarFilledFromTheTop()
        Dim bar As New PR_Rev1_ProgressBar With {.BackColor = Color.White, .Color3Effect = Color.White, .Color4Effect = Color.White}
        bar.BrushColor1 = Color.Red
        bar.BrushColor2 = Color.Red
        bar.ProgressAlign = PR_Rev1_ProgressBar.eProgressPosition.Up
        ' Setting Up swaps the default 120 x 24 size to 24 x 120.
        Assert.Equal(New Size(24, 120), bar.Size)
        bar.Progress = 50
        Dim bm = Draw(bar)
        ' Half of the 120-pixel height filled from the top covers y 0 to 60, so y 30 is red and y
        ' 90 is white.
        Assert.True(Near(bm.GetPixel(12, 30), Color.Red))
        Assert.True(Near(bm.GetPixel(12, 90), Color.White))
    End Sub

End Class
