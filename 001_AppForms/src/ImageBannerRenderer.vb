''' <summary>
''' Builds a banner bitmap with the source image at the top and a vertically flipped copy below it.
''' A gradient that runs from transparent to the fade colour is then painted over the reflection
''' band.
''' </summary>
Public Class ImageBannerRenderer

    Public Function RenderBannerImage(ByVal source As Image, ByVal fadeColor As Color) As Bitmap

        ' The canvas gets 103 extra rows, so a 100-pixel image gives a 203-row banner, and only
        ' the top 103 rows of the flipped copy show.
        Dim bannerHeight As Integer = source.Height + 103

        Dim banner As New Bitmap(source.Width, bannerHeight, System.Drawing.Imaging.PixelFormat.Format64bppPArgb)

        Dim gradientArea As Rectangle = New Rectangle(0, 0, (source.Width + 10), bannerHeight)
        ' The gradient rectangle spans the full banner height, so the fade colour reaches full
        ' strength only at the bottom edge of the canvas.
        Dim gradientBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(gradientArea, Color.Transparent, fadeColor, System.Drawing.Drawing2D.LinearGradientMode.Vertical)

        banner.SetResolution(source.HorizontalResolution, source.VerticalResolution)

        Using g As Graphics = Graphics.FromImage(banner)

            g.DrawImage(source, 0, 0, source.Width, source.Height)

            Dim reflection As Bitmap = source.Clone()
            ' Flipping the clone leaves the source untouched, and the clone is disposed once it
            ' has been drawn.
            reflection.RotateFlip(System.Drawing.RotateFlipType.RotateNoneFlipY)

            g.DrawImage(reflection, 0, source.Height)
            reflection.Dispose()

            Dim fadeArea As Rectangle = New Rectangle(0, source.Height, source.Width, 105)
            ' The fill starts where the reflection begins and is clipped at the canvas edge.
            g.FillRectangle(gradientBrush, fadeArea)

        End Using
        gradientBrush.Dispose()

        Return banner
    End Function

End Class
