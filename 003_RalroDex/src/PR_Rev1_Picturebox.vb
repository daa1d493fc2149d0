' A PictureBox that paints its own face: a four-stop linear gradient across the client area, an
' optional border drawn by DrawBorder, then its Image, turned, optionally mirrored and centred.
' Each style setter stores its value, and most of them call UpdateColors to refill the shared
' ColorBlend and rebuild the two solid border brushes before Invalidate asks for a repaint.
' OnPaint builds a new gradient brush sized to the current client rectangle on every paint,
' applies the alpha to the blend, and then draws border and image over it in that order. The
' constructor has to create X and BR before its first UpdateColors call, because UpdateColors
' writes into both.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms.Design


''' <summary>
''' ToolboxBitmap reuses the standard PictureBox toolbox icon for this control.
''' </summary>
<AttributeUsage(AttributeTargets.Class), ToolboxBitmap(GetType(PictureBox))>
Public Class PR_Rev1_Picturebox
    Inherits PictureBox

    ''' <summary>
    ''' UpdateColors puts BrushColor1 at the outer stops (0 and 1) and BrushColor2 at the inner pair
    ''' (0.4 and 0.6). Setting either colour rebuilds the blend so the next paint uses it.
    ''' </summary>
    <Description("Set Brush Color 1"), Localizable(True), Browsable(True), Category("Advanced Style Colors")>
    Public Property BrushColor1() As Color
        Get
            Return C1
        End Get
        Set(value As Color)
            C1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property


    <Description("Set Brush Color 2"), Browsable(True), Localizable(True), Category("Advanced Style Colors")>
    Public Property BrushColor2() As Color
        Get
            Return C2
        End Get
        Set(value As Color)
            C2 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' C3 becomes the brush BC and C4 becomes BC1 in UpdateColors, and OnPaint passes both to
    ''' DrawBorder.
    ''' </summary>
    <Description("Set Border Color 1"), Category("Advanced Style Colors"), Browsable(True), Localizable(True)>
    Public Property BorderColor1() As Color
        Get
            Return C3
        End Get
        Set(value As Color)
            C3 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property


    <Description("Set Border Color 1"), Browsable(True), Localizable(True), Category("Advanced Style Colors")>
    Public Property BorderColor2() As Color
        Get
            Return C4
        End Get
        Set(value As Color)
            C4 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The default value is 0, which is Brush, so the gradient is painted unless None is chosen.
    ''' </summary>
    Private BGStyle As Backgroundstyleoption

    <Description("Set Backgroundstyle"), Category("Advanced Style Effect"), Localizable(True), Browsable(True)>
    Public Property Backgroundstyle() As Backgroundstyleoption
        Get
            Return BGStyle
        End Get
        Set(value As Backgroundstyleoption)
            BGStyle = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' EditorBrowsable Never hides the enum from IntelliSense, but the property that uses it still
    ''' appears in the designer.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    Public Enum Backgroundstyleoption
        Brush = 0
        None = 1
    End Enum


    ''' <summary>
    ''' The default Horizontal (0) never runs this setter, so LGR1 keeps the 90 set by the
    ''' constructor. Setting Horizontal gives 90 and Vertical gives 180.
    ''' </summary>
    Private _LinearGradient As LinearGradientMode
    <Description("Set LinearGradient"), Category("Advanced Style"), Browsable(True), Localizable(True)>
    Public Property BrushGradient() As LinearGradientMode
        Get
            Return _LinearGradient
        End Get
        Set(value As LinearGradientMode)
            _LinearGradient = value
            ' Only Horizontal and Vertical reset the angle. This overwrites any Gradient_Rotation
            ' set earlier.
            If _LinearGradient = LinearGradientMode.Horizontal Then
                LGR1 = 90
            ElseIf _LinearGradient = LinearGradientMode.Vertical Then
                LGR1 = 180
            End If
            UpdateColors()
            Invalidate()
        End Set
    End Property


    Public Enum LinearGradientMode
        Horizontal = 0
        Vertical = 1
    End Enum


    ''' <summary>
    ''' Only values above 255 are clamped, so 300 is stored as 255. OnPaint uses the stored value as
    ''' the alpha byte of every gradient stop.
    ''' </summary>
    Private _LinearGradientAlpha As Short
    <Description("Set LinearGradient Alpha"), Browsable(True), Localizable(True), Category("Advanced Style")>
    Public Property BrushGradientAlpha() As Short
        Get
            Return _LinearGradientAlpha
        End Get
        Set(value As Short)
            If value > 255 Then
                value = 255
            End If
            _LinearGradientAlpha = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The angle shares LGR1 with BrushGradient, so whichever of the two was set last decides the
    ''' angle. A value of 400 is stored as 360.
    ''' </summary>
    <Description("Set LinearGradient value°"), DefaultValue(90), Browsable(True), Localizable(True), Category("Advanced Style")>
    Public Property Gradient_Rotation() As Short
        Get
            Return LGR1
        End Get
        Set(value As Short)
            If value > 360 Then
                value = 360
            End If
            LGR1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' The reflection affects only the image drawn in OnPaint, so no brush needs rebuilding here.
    ''' </summary>
    Private _ImageReflection As Boolean
    <Description("Use ImageReflection"), Category("Darstellung"), Browsable(True), Localizable(True)>
    Public Property PictureReflection() As Boolean
        Get
            Return _ImageReflection
        End Get
        Set(value As Boolean)
            _ImageReflection = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The enum value is used as an index into PictureRFTypes. The getter recovers that index with
    ''' Array.IndexOf on the stored RotateFlipType.
    ''' </summary>
    Private _BackgroundImageRF As RotateFlipType

    <Description("Set Image Style"), Category("Darstellung"), Browsable(True), Localizable(True)>
    Public Property PictureRF() As RotateImageRF
        Get
            Return Array.IndexOf(PictureRFTypes, _BackgroundImageRF)
        End Get
        Set(value As RotateImageRF)
            ' Each member stands for the RotateFlipType of the same name.
            _BackgroundImageRF = PictureRFTypes(value)
            Invalidate()
        End Set
    End Property

    Public Enum RotateImageRF
        RotateNoneFlipNone = 0
        RotateNoneFlipY = 1
        RotateNoneFlipXY = 2
        Rotate90FlipXY = 3
        Rotate180FlipY = 4
        Rotate270FlipX = 5
        Rotate270FlipY = 6
        Rotate270FlipXY = 7
    End Enum

    ''' <summary>
    ''' Get and set go straight to the base image. OnPaint reads MyBase.Image, so both names refer
    ''' to the same picture.
    ''' </summary>
    <Description("Set Image Style"), Category("Darstellung"), Browsable(True), Localizable(True)>
    Public Overloads Property Image() As Image
        Get
            Return MyBase.Image
        End Get
        Set(value As Image)
            MyBase.Image = value
        End Set
    End Property
    <Description("Set Image Style"), Browsable(True), Localizable(True), Category("Darstellung")>
    Public Overrides Property BackgroundImage() As Image
        Get
            Return MyBase.BackgroundImage
        End Get
        Set(value As Image)
            MyBase.BackgroundImage = value
            Invalidate()
        End Set
    End Property

    <Description("Set BackgroundImage Style"), Browsable(True), Localizable(True), Category("Darstellung")>
    Public Overrides Property BackgroundImageLayout() As ImageLayout
        Get
            Return MyBase.BackgroundImageLayout
        End Get
        Set(value As ImageLayout)
            MyBase.BackgroundImageLayout = value
            Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' The border is off by default. When it is on, OnPaint draws it over the gradient.
    ''' </summary>
    Private BorderSet As Boolean
    <Description("Use Border"), Category("Advanced Style"), Browsable(True), Localizable(True)>
    Public Property Border() As Boolean
        Get
            Return BorderSet
        End Get
        Set(value As Boolean)
            BorderSet = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The constructor sets 4 on each side. The object is handed to DrawBorder as it is.
    ''' </summary>
    Private margins As Printing.Margins

    <Description("Set Border Style"), Category("Advanced Style Effect"), Browsable(True), Localizable(True)>
    Public Property Bordermargins() As Printing.Margins
        Get
            Return margins
        End Get
        Set(value As Printing.Margins)
            margins = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' OnPaint turns this value into a Boolean for DrawBorder: True only when it is Yes, which is
    ''' also the default value of 0.
    ''' </summary>
    Private Borderpaint As Borderoptionen
    <Description("Set Borderfill Style"), Category("Advanced Style"), Browsable(True), Localizable(True)>
    Public Property Borderfill() As Borderoptionen
        Get
            Return Borderpaint
        End Get
        Set(value As Borderoptionen)
            Borderpaint = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    Public Enum Borderoptionen
        Yes = 0
        No = 1
    End Enum

    ''' <summary>
    ''' The constructor sets 1. The value is passed to DrawBorder without a range check.
    ''' </summary>
    Private Bordervalue As Integer
    <Description("Set Borderthickness Style"), Category("Advanced Style Effect"), Browsable(True), Localizable(True)>
    Public Property Borderthickness() As Integer
        Get
            Return Bordervalue
        End Get
        Set(value As Integer)
            Bordervalue = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' BR is replaced on every paint. BC and BC1 are replaced on every UpdateColors call. X is the
    ''' one blend shared by both methods.
    ''' </summary>
    Private BR As LinearGradientBrush
    Private BC, BC1 As SolidBrush
    Private X As ColorBlend
    Private C1, C2, C3, C4 As Color
    Private LGR1 As Integer

    Private I As Image
    Private R1 As Rectangle


    ''' <summary>
    ''' Returns a bitmap twice as tall as the picture plus gap: picture on top, mirrored copy below,
    ''' faded towards tobg. A 100 px tall picture gives reflHeight = 102 and a 204 px tall result.
    ''' Picture must be a Bitmap, because its copy below is cast to Bitmap.
    ''' </summary>
    Private Shared Function Reflectionimg(Picture As Image, tobg As Color) As Bitmap

        Dim bitmap As Bitmap
        Dim reflHeight As Integer = Picture.Height + 2

        bitmap = New Bitmap(Picture.Width, reflHeight * 2, PixelFormat.Format32bppPArgb)

        Dim g As Graphics
        ' The 90° brush runs from transparent at the top to tobg at the bottom of the whole
        ' doubled height. Only the lower half is filled, so for a 100 px picture the rectangle
        ' from y 102 to 204 fades the mirror from about half strength to fully tobg.
        Dim fadeBounds As Rectangle = New Rectangle(0, 0, Picture.Width + 10, reflHeight * 2)
        Dim fadeBrush As New LinearGradientBrush(fadeBounds, Color.Transparent, tobg, 90.0F)
        ' Giving the bitmap the source's DPI lets DrawImage at a point draw the mirror at its
        ' pixel size instead of rescaling it.
        bitmap.SetResolution(Picture.HorizontalResolution,
                             Picture.VerticalResolution)

        g = System.Drawing.Graphics.FromImage(bitmap)
        Try

            g.DrawImage(Picture, 0, 0, Picture.Width, Picture.Height)
            ' The mirror is flipped on a clone so the caller's image stays as it is.
            Dim mirror As Bitmap = CType(Picture.Clone(), Bitmap)
            mirror.RotateFlip(RotateFlipType.RotateNoneFlipY)
            ' The mirror starts below the picture and a 2 px gap.
            g.DrawImage(mirror, 0, Picture.Height + 2)
            mirror.Dispose()
            Dim rec As New Rectangle(0, Picture.Height + 2, Picture.Width, reflHeight)
            g.FillRectangle(fadeBrush, rec)
        Finally
            If (g IsNot Nothing) Then
                g.Dispose()
            End If
            fadeBrush.Dispose()
        End Try
        Return bitmap
    End Function

    ''' <summary>
    ''' With positions 0, 0.4, 0.6 and 1, the colours C1, C2, C2, C1 give a symmetric band: plain C2
    ''' across the middle fifth, shading out to C1 at both edges. The blend must already exist, and
    ''' BR may still be the 1×1 placeholder brush.
    ''' </summary>
    Sub UpdateColors()
        X.Colors = New Color() {C1, C2, C2, C1}
        BR.InterpolationColors = X

        ' The brushes replaced are released first.
        If BC IsNot Nothing Then BC.Dispose() : BC1.Dispose()
        BC = New SolidBrush(C3)
        BC1 = New SolidBrush(C4)
    End Sub

    Public Sub New()
        ' DoubleBuffered prevents flicker from the layered drawing. ResizeRedraw repaints on
        ' resize so the gradient is rebuilt at the new size.
        DoubleBuffered = True
        ResizeRedraw = True
        C1 = Color.SteelBlue
        C2 = Color.LightSkyBlue
        C3 = Color.DimGray
        C4 = Color.Gainsboro
        LGR1 = 90
        _LinearGradientAlpha = 255
        Bordervalue = 1
        margins = New Printing.Margins(4, 4, 4, 4)
        ' The blend has four slots, matching the four positions and the four colours UpdateColors
        ' assigns.
        X = New ColorBlend(4)
        X.Positions = {0.0F, 0.4F, 0.6F, 1.0F}
        ' A 1×1 placeholder brush lets UpdateColors run before the first paint supplies the real
        ' rectangle.
        BR = New LinearGradientBrush(New Rectangle(0, 0, 1, 1), C1, C2, LGR1)
        UpdateColors()
    End Sub

    ''' <summary>
    ''' Draws the gradient at Gradient_Rotation with BrushGradientAlpha (Backgroundstyle Brush), the
    ''' band outside Bordermargins in BorderColor2 (Borderfill Yes) framed in BorderColor1 at
    ''' Borderthickness, then Image centred, turned by PictureRF and reflected with PictureReflection,
    ''' in place of the base drawing of Image.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        R1 = ClientRectangle
        ' The size check is needed because LinearGradientBrush throws for a rectangle of zero
        ' width or height, as happens when the control is minimised.
        If BGStyle = Backgroundstyleoption.Brush AndAlso R1.Width > 0 AndAlso R1.Height > 0 Then
            ' The previous brush is released before it is replaced.
            BR.Dispose()
            BR = New LinearGradientBrush(R1, C1, C2, LGR1)
            ' UpdateColors refills X.Colors with C1 and C2 and rebuilds the border brushes before
            ' the alpha is applied.
            UpdateColors()
            ' FromArgb keeps each colour's RGB values and replaces only its alpha, so an alpha of
            ' 128 turns SteelBlue half transparent. The colours are refilled on every paint, so
            ' the alpha never compounds.
            X.Colors = Array.ConvertAll(X.Colors, Function(k) Color.FromArgb(_LinearGradientAlpha, k))
            BR.InterpolationColors = X
            e.Graphics.FillRectangle(BR, R1)
        End If
        ' The border is drawn after the gradient so it covers it, and before the image so the
        ' image sits on top.
        If BorderSet Then DrawBorder(e.Graphics, New Rectangle(Point.Empty, Size), margins, Borderpaint = Borderoptionen.Yes, BC1, BC, Bordervalue)
        If Not MyBase.Image Is Nothing Then
            ' The image is turned on a clone, so MyBase.Image keeps its orientation from one paint
            ' to the next.
            I = CType(MyBase.Image.Clone(), Image)
            I.RotateFlip(_BackgroundImageRF)
            ' The mirror fades towards BackColor, and the result is more than twice the height of
            ' the image.
            If _ImageReflection Then I = Reflectionimg(I, BackColor)
            ' Integer division centres the image. In a control 200 px wide, a 150 px image starts
            ' at x 25, and a wider image gets a negative offset and is clipped evenly on both
            ' sides.
            e.Graphics.DrawImage(I, (Width - I.Width) \ 2, (Height - I.Height) \ 2)
        End If
    End Sub

End Class
