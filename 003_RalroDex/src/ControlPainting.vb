''' <summary>
''' The border that PR_Rev1_Panel, PR_Rev1_Picturebox and PR_Rev1_Textbox draw alike.
''' </summary>
Friend Module ControlPainting

    ''' <summary>
    ''' Fills the band of the control's bounds outside the margins with the fill brush (Borderfill
    ''' Yes) and frames the inner rectangle with the frame brush at the thickness (Borderthickness).
    ''' </summary>
    Friend Sub DrawBorder(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal margins As System.Drawing.Printing.Margins, ByVal fill As Boolean, ByVal fillBrush As Brush, ByVal frameBrush As Brush, ByVal thickness As Integer)
        Dim RB As New Rectangle(margins.Left, margins.Top, bounds.Width - margins.Left - margins.Right, bounds.Height - margins.Top - margins.Bottom)
        If fill Then
            Dim Band As New Region(bounds)
            Band.Exclude(RB)
            g.FillRegion(fillBrush, Band)
            Band.Dispose()
        End If
        If thickness > 0 Then
            Using P As New Pen(frameBrush, thickness)
                g.DrawRectangle(P, RB)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The RotateFlipType that each member of the controls' RotateImageRF names, in the members'
    ''' order (the members' numbers are not those of RotateFlipType).
    ''' </summary>
    Friend ReadOnly PictureRFTypes As RotateFlipType() = {RotateFlipType.RotateNoneFlipNone, RotateFlipType.RotateNoneFlipY, RotateFlipType.RotateNoneFlipXY, RotateFlipType.Rotate90FlipXY,
        RotateFlipType.Rotate180FlipY, RotateFlipType.Rotate270FlipX, RotateFlipType.Rotate270FlipY, RotateFlipType.Rotate270FlipXY}

End Module
