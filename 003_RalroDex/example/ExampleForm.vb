''' <summary>
''' One form hosting each RalroDex control with a few of its properties set.
''' </summary>
Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' The five controls are built with the form but appear only once the constructor passes them
    ''' to Controls.AddRange at its end.
    ''' </summary>
    Private ReadOnly Label1 As New PR_Rev1_Label
    Private ReadOnly Panel1 As New PR_Rev1_Panel
    Private ReadOnly Picturebox1 As New PR_Rev1_Picturebox
    Private ReadOnly Textbox1 As New PR_Rev1_Textbox
    Private ReadOnly ProgressBar1 As New PR_Rev1_ProgressBar

    Public Sub New()
        Text = "RalroDex example"
        ' The layout below fits this size: the right column ends at x 410 (230 + 180) and the last
        ' control at y 290 (260 + 30), leaving margins of 30 and 40.
        ClientSize = New Size(440, 330)

        ' A small picture drawn here, so the example needs no image file.
        Dim Picture As New Bitmap(48, 32)
        ' Pins the bitmap's resolution at 96 dpi instead of leaving whatever value it was created
        ' with.
        Picture.SetResolution(96, 96)
        ' The Graphics is disposed at End Using, before the bitmap is handed to the controls; the
        ' ellipse is centred across the 48-pixel width, since 8 + 32 + 8 = 48.
        Using G = Graphics.FromImage(Picture)
            G.Clear(Color.Gold)
            G.FillEllipse(Brushes.DarkRed, 8, 2, 32, 16)
        End Using

        Label1.LabelRotation = PR_Rev1_Label.RotationLabel.None
        Label1.Location = New Point(20, 20)
        Label1.Size = New Size(180, 28)
        Label1.BrushColor1 = Color.Navy
        Label1.BrushColor2 = Color.CornflowerBlue
        Label1.ForeColor = Color.White
        Label1.TextHeight = 6
        Label1.TextWidth = 8
        Label1.Text = "PR_Rev1_Label"

        Panel1.Location = New Point(20, 70)
        Panel1.Size = New Size(180, 120)
        Panel1.BrushColor1 = Color.DarkGreen
        Panel1.BrushColor2 = Color.PaleGreen
        Panel1.Gradient_Rotation = 45
        Panel1.Border = True
        Panel1.BorderColor1 = Color.Black
        Panel1.BorderColor2 = Color.White
        Panel1.Borderthickness = 2
        Panel1.Bordermargins = New Printing.Margins(6, 6, 6, 6)
        ' The same Picture object is assigned to both Panel1 and Picturebox1, and the constructor
        ' never disposes it.
        Panel1.Image = Picture

        Picturebox1.Location = New Point(230, 20)
        Picturebox1.Size = New Size(180, 170)
        Picturebox1.BrushColor1 = Color.Maroon
        Picturebox1.BrushColor2 = Color.LightSalmon
        Picturebox1.BrushGradient = PR_Rev1_Picturebox.LinearGradientMode.Vertical
        Picturebox1.Border = True
        Picturebox1.BorderColor1 = Color.DarkRed
        Picturebox1.Borderfill = PR_Rev1_Picturebox.Borderoptionen.No
        Picturebox1.PictureRF = PR_Rev1_Picturebox.RotateImageRF.RotateNoneFlipXY
        Picturebox1.PictureReflection = True
        Picturebox1.Image = Picture

        Textbox1.Location = New Point(20, 210)
        Textbox1.Size = New Size(390, 26)
        Textbox1.BrushColor2 = Color.SteelBlue
        Textbox1.BrushGradientAlpha = 160
        Textbox1.Border = True
        Textbox1.BorderColor1 = Color.Navy
        Textbox1.TextAlign = PR_Rev1_Textbox.DrawTextpos.Center
        Textbox1.Text = "Type here"

        ProgressBar1.Location = New Point(20, 260)
        ProgressBar1.Size = New Size(390, 30)
        ProgressBar1.Style = PR_Rev1_ProgressBar.ProgressBarStyle.Blocks_Progress
        ProgressBar1.ProgressBarText = PR_Rev1_ProgressBar.eProgresstext.ProgressText
        ProgressBar1.Value = 40

        ' No two bounds overlap: the label and panel fill the left column from y 20 to 190, the
        ' picture box sits beside them, and the text box and progress bar span both columns below.
        Controls.AddRange(New Control() {Label1, Panel1, Picturebox1, Textbox1, ProgressBar1})
    End Sub

End Class
