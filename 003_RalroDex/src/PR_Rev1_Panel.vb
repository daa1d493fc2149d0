' A Panel that paints a gradient background, an optional two-colour border and a centred image.
' Setters store values and call Invalidate, and the colour and border setters also call
' UpdateColors, which refreshes the gradient blend and rebuilds the two border brushes. OnPaint
' rebuilds the gradient brush for the current client size and applies the alpha. It then hands the
' border to DrawBorder and draws a rotated, optionally reflected copy of Image. Finally it lets
' the base Panel paint, so handlers of the Paint event draw on top.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

<ToolboxBitmap(GetType(System.Windows.Forms.Panel)), AttributeUsage(AttributeTargets.Class)> Public Class PR_Rev1_Panel
    Inherits System.Windows.Forms.Panel
    'Backgroundimage
    Dim _ImageReflection As Boolean
    Dim _BackgroundImageRF As System.Drawing.RotateFlipType
    Dim _LinearGradient As LinearGradientMode
    Dim _LinearGradientAlpha As Short
    Dim BGStyle As Backgroundstyleoption
    Dim Borderpaint As Borderoptionen
    Dim BorderSet As Boolean
    Dim Bordervalue As Integer
    ''' <summary>
    ''' Defaults to 4 on each side in the constructor. It is passed as given to DrawBorder.
    ''' </summary>
    Dim margins As System.Drawing.Printing.Margins
    ''' <summary>
    ''' Unlike the label, the panel sets no rotation that would initialise this, so the constructor
    ''' sets 90 directly.
    ''' </summary>
    Dim LGR1 As Integer

    <Category("Advanced Style Colors"), Browsable(True), Localizable(True), Description("Set Brush Color 1")> Property BrushColor1 As Color
        Get
            Return C1
        End Get
        Set(ByVal value As Color)
            C1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Colors"), Browsable(True), Localizable(True), Description("Set Brush Color 2")> Property BrushColor2 As Color
        Get
            Return C2
        End Get
        Set(ByVal value As Color)
            C2 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Colour changes take effect through UpdateColors, which replaces the SolidBrush objects that
    ''' DrawBorder receives.
    ''' </summary>
    <Category("Advanced Style Colors"), Browsable(True), Localizable(True), Description("Set Border Color 1")> Property BorderColor1 As Color
        Get
            Return C3
        End Get
        Set(ByVal value As Color)
            C3 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Colors"), Browsable(True), Localizable(True), Description("Set Border Color 1")> Property BorderColor2 As Color
        Get
            Return C4
        End Get
        Set(ByVal value As Color)
            C4 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set Backgroundstyle")> Property Backgroundstyle As Backgroundstyleoption
        Get
            Return BGStyle
        End Get
        Set(ByVal value As Backgroundstyleoption)
            BGStyle = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set LinearGradient")> Property BrushGradient As LinearGradientMode
        Get
            Return _LinearGradient
        End Get
        Set(ByVal value As LinearGradientMode)
            _LinearGradient = value
            ' 90 makes the gradient change from top to bottom, and 180 makes it change from left
            ' to right. Other angles are reached only through Gradient_Rotation.
            If _LinearGradient = LinearGradientMode.Horizontal Then
                LGR1 = 90
            ElseIf _LinearGradient = LinearGradientMode.Vertical Then
                LGR1 = 180
            End If
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Effect"), Browsable(True), Localizable(True), Description("Set LinearGradient Alpha")> Property BrushGradientAlpha As Short
        Get
            Return _LinearGradientAlpha
        End Get
        Set(ByVal value As Short)

            ' Only the upper bound is enforced. The stored value becomes the alpha of each blend
            ' colour during OnPaint.
            If value > 255 Then value = 255
            _LinearGradientAlpha = value
            UpdateColors()
            Invalidate()
        End Set
    End Property
    <Category("Advanced Style Effect"), Browsable(True), Localizable(True), Description("Set LinearGradient value°"), DefaultValueAttribute(90)> Property Gradient_Rotation As Short
        Get
            Return CShort(LGR1)
        End Get
        Set(value As Short)
            ' Values above 360 become 360. BrushGradient overwrites the value if it is set
            ' afterwards.
            If value > 360 Then value = 360
            LGR1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Use Border")> Property Border As Boolean
        Get
            Return BorderSet
        End Get
        Set(ByVal value As Boolean)
            BorderSet = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Effect"), Browsable(True), Localizable(True), Description("Set Border Style")> Property Bordermargins As System.Drawing.Printing.Margins
        Get
            Return margins
        End Get
        Set(ByVal value As System.Drawing.Printing.Margins)
            margins = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Yes and No are turned into a Boolean when OnPaint calls DrawBorder.
    ''' </summary>
    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set Borderfill Style")> Property Borderfill As Borderoptionen
        Get
            Return Borderpaint
        End Get
        Set(ByVal value As Borderoptionen)
            Borderpaint = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Effect"), Browsable(True), Localizable(True), Description("Set Borderthickness Style")> Property Borderthickness As Integer
        Get
            Return Bordervalue
        End Get
        Set(ByVal value As Integer)
            Bordervalue = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Set Image Style")> Property PictureRF As RotateImageRF
        Get
            ' The getter returns the position of the current RotateFlipType in PictureRFTypes, and
            ' the setter indexes that array by enum value. The RotateImageRF order must therefore
            ' follow the array order.
            Return Array.IndexOf(PictureRFTypes, _BackgroundImageRF)
        End Get
        Set(value As RotateImageRF)
            _BackgroundImageRF = PictureRFTypes(value)
            Invalidate()
        End Set
    End Property
    'ImageProperty
    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Set Image Style")> Property Image As System.Drawing.Image
        Get
            Return _Image
        End Get
        Set(value As System.Drawing.Image)
            ' The panel keeps its own image reference, separate from BackgroundImage, and draws it
            ' only in OnPaint.
            _Image = value
            Invalidate()
        End Set
    End Property

    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Use ImageReflection")> Property PictureReflection As Boolean
        Get
            Return _ImageReflection
        End Get
        Set(value As Boolean)
            _ImageReflection = value
            Invalidate()
        End Set
    End Property

    <EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> Enum Backgroundstyleoption
        Brush
        None
    End Enum

    Enum LinearGradientMode
        Horizontal
        Vertical
    End Enum

    Enum Borderoptionen
        Yes
        No
    End Enum

    Enum RotateImageRF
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
    ''' The result is 2×(height+2) pixels high: Picture at the top, a 2-pixel gap, then the
    ''' upside-down copy with a fade over it. A 30-pixel picture yields 64 rows, with the mirror and
    ''' fade starting at row 32.
    ''' </summary>
    Private Shared Function Reflectionimg(ByVal Picture As Image, ByVal tobg As Color) As Bitmap
        Dim reflHeight As Integer = Picture.Height + 2
        Dim img As New Bitmap(Picture.Width, reflHeight * 2, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        ' The gradient spans the whole result at 90°, from transparent at the top to tobg at the
        ' bottom. Only the lower half is filled, so the fade begins about halfway toward tobg.
        Dim fadeBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Picture.Width + 10, reflHeight * 2), Color.Transparent, tobg, 90)
        ' Because the clone shares this DPI, the position-only DrawImage of the mirror draws it at
        ' its pixel size.
        img.SetResolution(Picture.HorizontalResolution, Picture.VerticalResolution)
        Dim g As Graphics = Graphics.FromImage(img)

        Try

            g.DrawImage(Picture, 0, 0, Picture.Width, Picture.Height)
            ' The flip is done on a copy so the caller's image is never mirrored. The cast of the
            ' copy throws unless Picture is a Bitmap, so other Image types are not accepted here.
            Dim mirror As Bitmap = CType(Picture.Clone(), Bitmap)
            mirror.RotateFlip(RotateFlipType.RotateNoneFlipY)
            g.DrawImage(mirror, 0, Picture.Height + 2)
            mirror.Dispose()
            ' Same top as the mirror, running to the last row of the bitmap.
            Dim rc As New Rectangle(0, Picture.Height + 2, Picture.Width, reflHeight)
            g.FillRectangle(fadeBrush, rc)
        Finally
            If Not g Is Nothing Then g.Dispose()
            fadeBrush.Dispose()

        End Try

        Return img

    End Function

    'LinearGradient
    Private R1 As Rectangle

    Private BR As LinearGradientBrush

    Private X As ColorBlend
    Private C1 As Color
    Private C2 As Color
    Private C3 As Color
    Private C4 As Color

    Private BC As SolidBrush
    Private BC1 As SolidBrush

    Private I As Image
    Private _Image As Image

    ''' <summary>
    ''' The blend runs C1, C2, C2, C1, so both edges show colour 1 and the middle band colour 2. C3
    ''' and C4 become new border brushes on every call, in place of the old ones, released here.
    ''' </summary>
    Public Sub UpdateColors()
        X.Colors = {C1, C2, C2, C1}
        BR.InterpolationColors = X
        ' BC and BC1 are always created together, so testing BC is enough. After the colon, both
        ' Dispose calls belong to the single-line If.
        If Not BC Is Nothing Then BC.Dispose() : BC1.Dispose()
        BC = New SolidBrush(C3)
        BC1 = New SolidBrush(C4)
    End Sub

    ''' <summary>
    ''' Colours, LGR1, X and BR are set before the final UpdateColors because that call writes the
    ''' blend into BR and builds the border brushes from C3 and C4.
    ''' </summary>
    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
        C1 = Color.SteelBlue
        C2 = Color.LightSkyBlue
        C3 = Color.DimGray
        C4 = Color.Gainsboro
        LGR1 = 90
        _LinearGradientAlpha = 255
        Bordervalue = 1
        margins = New System.Drawing.Printing.Margins(4, 4, 4, 4)
        X = New ColorBlend(4)
        X.Positions = {0.0F, 0.4F, 0.6F, 1.0F}
        ' A 1×1 placeholder that lets setters update the blend before the first paint. OnPaint
        ' replaces it with a brush sized to the client area.
        BR = New LinearGradientBrush(New Rectangle(0, 0, 1, 1), C1, C2, LGR1)
        UpdateColors()
    End Sub

    ''' <summary>
    ''' Draws the gradient at Gradient_Rotation with BrushGradientAlpha (Backgroundstyle Brush), the
    ''' band outside Bordermargins in BorderColor2 (Borderfill Yes) framed in BorderColor1 at
    ''' Borderthickness, then Image centred, turned by PictureRF and reflected with PictureReflection.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        R1 = ClientRectangle
        ' A zero width or height would make the LinearGradientBrush constructor throw, so an empty
        ' panel skips the fill.
        If BGStyle = Backgroundstyleoption.Brush AndAlso R1.Width > 0 AndAlso R1.Height > 0 Then
            BR.Dispose()
            BR = New LinearGradientBrush(R1, C1, C2, LGR1)
            UpdateColors()
            ' UpdateColors resets the colours just before this line, so each paint applies the
            ' alpha once to the plain colours. An alpha of 0 leaves the gradient invisible.
            X.Colors = Array.ConvertAll(X.Colors, Function(k) Color.FromArgb(_LinearGradientAlpha, k))
            BR.InterpolationColors = X
            e.Graphics.FillRectangle(BR, R1)
        End If
        ' DrawBorder is given the full control Size rather than the client rectangle. Its brush
        ' arguments are BC1 (BorderColor2) followed by BC (BorderColor1).
        If BorderSet Then DrawBorder(e.Graphics, New Rectangle(Point.Empty, Size), margins, Borderpaint = Borderoptionen.Yes, BC1, BC, Bordervalue)
        If Not _Image Is Nothing Then
            ' The clone is rotated, so _Image keeps its original orientation across repaints.
            I = CType(_Image.Clone(), Image)
            I.RotateFlip(_BackgroundImageRF)
            If _ImageReflection Then I = Reflectionimg(I, BackColor)
            ' Integer-division centring. With reflection the drawn height is 2×(height+2), so the
            ' image and its mirror are centred together rather than the image alone.
            e.Graphics.DrawImage(I, (Width - I.Width) \ 2, (Height - I.Height) \ 2)
        End If
        ' Calling the base last raises the Paint event after the custom drawing, so handler output
        ' appears above the gradient, border and image.
        MyBase.OnPaint(e)
    End Sub

End Class
