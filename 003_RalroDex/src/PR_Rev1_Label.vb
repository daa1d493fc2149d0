' A Label that paints its own background, image and text. Each property setter stores a value and
' calls Invalidate, so all drawing happens in OnPaint. OnPaint fills a two-colour gradient from
' C1, C2 and LGR1, then draws a rotated and flipped copy of Image, optionally mirrored by
' Reflectionimg, then calls DrawText to write the text upright or turned a quarter turn.
' UpdateColors and the ColorBlend X must exist before any setter runs, so the constructor builds
' them before it sets LabelRotation.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

<ToolboxBitmap(GetType(System.Windows.Forms.Label)), AttributeUsage(AttributeTargets.Class)> Public Class PR_Rev1_Label
    Inherits System.Windows.Forms.Label

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set Brush Color 1")> Property BrushColor1 As Color
        Get
            Return C1
        End Get
        Set(ByVal value As Color)
            ' C1 is used at both ends of the blend and C2 in the middle band, so colour 1 frames
            ' colour 2.
            C1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set Brush Color 2")> Property BrushColor2 As Color
        Get
            Return C2
        End Get
        Set(ByVal value As Color)
            C2 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    Dim _BackgroundImageRF As System.Drawing.RotateFlipType
    Dim _ImageReflection As Boolean


    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Use ImageReflection")> Property PictureReflection As Boolean
        Get
            Return _ImageReflection
        End Get
        Set(value As Boolean)
            _ImageReflection = value
            Invalidate()
        End Set
    End Property

    Dim _LabelRotation As RotationLabel


    <EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> Enum Backgroundstyleoption
        Brush
        None
    End Enum

    Dim BGStyle As Backgroundstyleoption

    <Category("Advanced Style Effect"), Browsable(True), Localizable(True), Description("Set Backgroundstyle")> Property Backgroundstyle As Backgroundstyleoption
        Get
            Return BGStyle
        End Get
        Set(ByVal value As Backgroundstyleoption)
            BGStyle = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    Enum LinearGradientMode
        Horizontal
        Vertical
    End Enum

    Dim _LinearGradient As LinearGradientMode

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set LinearGradient")> Property BrushGradient As LinearGradientMode
        Get
            Return _LinearGradient
        End Get
        Set(ByVal value As LinearGradientMode)
            _LinearGradient = value
            ' These angles are LinearGradientBrush angles: 90 makes the colours change from top to
            ' bottom in horizontal bands, and 180 makes them change across the width.
            ' LabelRotation sets the same pairs.
            If _LinearGradient = LinearGradientMode.Horizontal Then
                LGR1 = 90
            ElseIf _LinearGradient = LinearGradientMode.Vertical Then
                LGR1 = 180
            End If
            UpdateColors()
            Invalidate()
        End Set
    End Property


    Dim _LinearGradientAlpha As Short

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set LinearGradient Alpha")> Property BrushGradientAlpha As Short
        Get
            Return _LinearGradientAlpha
        End Get
        Set(ByVal value As Short)

            ' Only values above 255 are clamped. The value becomes the alpha of every blend colour
            ' in OnPaint.
            If value > 255 Then value = 255
            _LinearGradientAlpha = value
            UpdateColors()
            Invalidate()
        End Set
    End Property
    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set LinearGradient value°"), DefaultValueAttribute(90)> Property Gradient_Rotation As Short
        Get
            ' LGR1 is an Integer, but the setter below never stores more than 360, so the
            ' narrowing here fits in a Short.
            Return CShort(LGR1)
        End Get
        Set(value As Short)
            ' Values above 360 are cut to 360 and any other value is stored as given.
            ' BrushGradient and LabelRotation overwrite it later if they are set afterwards.
            If value > 360 Then value = 360
            LGR1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set LinearGradient value°"), DefaultValueAttribute(90)> Property LabelRotation As RotationLabel
        Get
            Return _LabelRotation
        End Get
        Set(value As RotationLabel)
            ' Each case sets Size, the gradient mode and LGR1 together. Setting LabelRotation
            ' therefore replaces any earlier Size, BrushGradient or Gradient_Rotation, so set it
            ' first. For example, Left gives a 24×100 control whose gradient changes across the
            ' width at 180°.
            If value = RotationLabel.None Then
                Me.Size = New Size(100, 24)
                _LinearGradient = LinearGradientMode.Horizontal
                LGR1 = 90
            ElseIf value = RotationLabel.Left Then
                Me.Size = New Size(24, 100)
                _LinearGradient = LinearGradientMode.Vertical
                LGR1 = 180
            ElseIf value = RotationLabel.Right Then
                Me.Size = New Size(24, 100)
                _LinearGradient = LinearGradientMode.Vertical
                LGR1 = 180
            Else
                Me.Size = New Size(100, 24)
                _LinearGradient = LinearGradientMode.Horizontal
                LGR1 = 90
            End If
            _LabelRotation = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    Enum RotationLabel
        Left
        Right
        None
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
    ''' OnPaint draws the text itself and never uses the base label painting, so a text change has
    ''' to invalidate the control explicitly.
    ''' </summary>
    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set Image Style")> Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
            Invalidate()
        End Set
    End Property
    Public _MoveHeight As Integer

    ''' <summary>
    ''' This offset is read only by DrawText. With no rotation it moves the text down. In the
    ''' rotated modes it shifts the text along the control's long side.
    ''' </summary>
    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set Text Height")> Property TextHeight As Integer
        Get
            Return _MoveHeight
        End Get
        Set(value As Integer)
            _MoveHeight = value
            Invalidate()
        End Set
    End Property
    Public _MoveWidth As Integer

    <Category("Advanced Style"), Browsable(True), Localizable(True), Description("Set Text Width")> Property TextWidth As Integer
        Get
            Return _MoveWidth
        End Get
        Set(value As Integer)
            _MoveWidth = value
            Invalidate()
        End Set
    End Property

    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Set Image Style")> Property PictureRF As RotateImageRF
        Get
            ' The enum value indexes PictureRFTypes and the getter maps back by position, so the
            ' order of RotateImageRF members must match that array entry for entry.
            Return Array.IndexOf(PictureRFTypes, _BackgroundImageRF)
        End Get
        Set(value As RotateImageRF)
            _BackgroundImageRF = PictureRFTypes(value)
            Invalidate()
        End Set
    End Property

    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Set Image Style")> Property Background_Image As System.Drawing.Image
        Get
            Return MyBase.BackgroundImage
        End Get
        Set(value As System.Drawing.Image)
            MyBase.BackgroundImage = value
        End Set
    End Property

    ''' <summary>
    ''' OnPaint reads MyBase.Image and draws it itself, so this only forwards the value and
    ''' repaints.
    ''' </summary>
    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Set Image Style")> Property Image As System.Drawing.Image
        Get
            Return MyBase.Image
        End Get
        Set(value As System.Drawing.Image)
            MyBase.Image = value
            Invalidate()
        End Set
    End Property
    <Category("Darstellung"), Browsable(True), Localizable(True), Description("Set BackgroundImage Style")> Public Overrides Property BackgroundImageLayout As ImageLayout
        Get
            Return MyBase.BackgroundImageLayout
        End Get
        Set(value As ImageLayout)
            MyBase.BackgroundImageLayout = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Returns a new bitmap twice the height plus 4 pixels. The top holds Picture, a 2-pixel
    ''' transparent gap follows, then an upside-down copy faded toward tobg. For a 50-pixel-high
    ''' picture the result is 104 high: the picture fills rows 0–49, the mirror 52–101, and the fade
    ''' covers 52–103.
    ''' </summary>
    Private Shared Function Reflectionimg(ByVal Picture As Image, ByVal tobg As Color) As Bitmap
        Dim reflHeight As Integer = Picture.Height + 2
        ' With a premultiplied-alpha format, the gap and any transparent pixels of Picture stay
        ' transparent in the result.
        Dim img As New Bitmap(Picture.Width, reflHeight * 2, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        ' At 90° the brush runs from transparent at the top of the whole bitmap to tobg at its
        ' bottom. The reflection below the midpoint therefore starts about half faded and ends
        ' fully in tobg.
        Dim fadeBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Picture.Width + 10, reflHeight * 2), Color.Transparent, tobg, 90)
        ' The DPI is matched because DrawImage with only a position scales by the image's
        ' resolution. With equal DPI the mirror lands at its pixel size.
        img.SetResolution(Picture.HorizontalResolution, Picture.VerticalResolution)
        Dim gfx As Graphics = Graphics.FromImage(img)

        Try

            gfx.DrawImage(Picture, 0, 0, Picture.Width, Picture.Height)
            ' RotateFlip works in place, so the mirror is made on a separate copy and the top half
            ' stays upright. The CType cast requires Picture to be a Bitmap.
            Dim mirror As Bitmap = CType(Picture.Clone(), Bitmap)
            mirror.RotateFlip(RotateFlipType.RotateNoneFlipY)
            gfx.DrawImage(mirror, 0, Picture.Height + 2)
            mirror.Dispose()
            ' The fade rectangle starts where the mirror starts and reaches the bottom edge of the
            ' bitmap.
            Dim rc As New Rectangle(0, Picture.Height + 2, Picture.Width, reflHeight)
            gfx.FillRectangle(fadeBrush, rc)
        Finally
            If Not gfx Is Nothing Then gfx.Dispose()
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

    Private LGR1 As Integer
    Private I As Image

    ''' <summary>
    ''' Rebuilds the blend from the plain colours. With positions 0, 0.4, 0.6 and 1, the outer 40%
    ''' on each side shades from C1 toward C2, and the middle 20% is solid C2. Alpha is added only
    ''' in OnPaint.
    ''' </summary>
    Public Sub UpdateColors()
        X.Colors = {C1, C2, C2, C1}
        BR.InterpolationColors = X
    End Sub
    Public Sub DrawText(TA As RotationLabel, c As System.Drawing.Color, e As PaintEventArgs)
        ' When the text is empty nothing is drawn and no brush is created.
        If Not String.IsNullOrEmpty(Text) Then
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
            _Brush = New System.Drawing.SolidBrush(c)
            ' The measured width positions the text in the Left case. It is taken before any
            ' rotation is applied.
            _Size = e.Graphics.MeasureString(Text, Me.Font).ToSize

            Select Case TA
                Case RotationLabel.Left

                    ' At 270° a rotated point (x, y) lands on the device at (y, −x), and text runs
                    ' upward. For a measured width of 60 and TextHeight 5, the text spans from
                    ' y=65 up to y=5, with its left edge at x=TextWidth.
                    e.Graphics.RotateTransform(270)
                    e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                    e.Graphics.DrawString(Text, Font, _Brush, 0 - _Size.Width - _MoveHeight, 0 + _MoveWidth)

                Case RotationLabel.Right
                    ' At 90° a rotated point (x, y) lands at (−y, x), and text runs downward. The
                    ' text therefore starts at y=TextHeight, and its top edge sits at
                    ' x=Width−TextWidth, with the glyphs extending to the left.
                    e.Graphics.RotateTransform(90)
                    e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                    e.Graphics.DrawString(Text, Font, _Brush, 0 + _MoveHeight, 0 - Width + _MoveWidth)

                Case RotationLabel.None
                    e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
                    e.Graphics.DrawString(Text, Font, _Brush, 0 + _MoveWidth, 0 + _MoveHeight)

                ' This branch is reached only by a value outside the three enum members. The base
                ' label then paints itself instead.
                Case Else
                    MyBase.OnPaint(e)

            End Select
            _Brush.Dispose()

        End If
    End Sub

    Private _Brush As SolidBrush
    Private _Size As Size

    ''' <summary>
    ''' X and BR are created before LabelRotation is set because that setter calls UpdateColors,
    ''' which writes into both.
    ''' </summary>
    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
        C1 = Color.SteelBlue
        C2 = Color.LightSkyBlue
        _LinearGradientAlpha = 255
        X = New ColorBlend(4)
        X.Positions = {0.0F, 0.4F, 0.6F, 1.0F}
        ' A 1×1 placeholder brush gives setters a brush to update before the first paint. OnPaint
        ' replaces it with one sized to the client area.
        BR = New LinearGradientBrush(New Rectangle(0, 0, 1, 1), C1, C2, 90.0F)
        ' Besides the rotation, this sets the initial 100×24 size and the 90° gradient.
        LabelRotation = RotationLabel.None
    End Sub

    ''' <summary>
    ''' Draws the gradient at Gradient_Rotation with BrushGradientAlpha (Backgroundstyle Brush), then
    ''' Image centred, turned by PictureRF and reflected with PictureReflection, and last the text
    ''' through DrawText, as it leaves the graphics rotated.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        R1 = ClientRectangle
        ' LinearGradientBrush throws for a rectangle of zero width or height, so the fill is
        ' skipped while the control has no area.
        If BGStyle = Backgroundstyleoption.Brush AndAlso R1.Width > 0 AndAlso R1.Height > 0 Then
            BR.Dispose()
            BR = New LinearGradientBrush(R1, C1, C2, LGR1)
            UpdateColors()
            ' UpdateColors has just refilled X.Colors from C1 and C2, so the alpha replaces the
            ' original alpha once per paint and does not compound. For example, an alpha of 128
            ' paints every blend colour at half opacity.
            X.Colors = Array.ConvertAll(X.Colors, Function(k) Color.FromArgb(_LinearGradientAlpha, k))
            BR.InterpolationColors = X
            e.Graphics.FillRectangle(BR, R1)
        End If
        If Not MyBase.Image Is Nothing Then
            ' Rotating a clone leaves the stored Image unchanged, so each paint starts from the
            ' original orientation.
            I = CType(MyBase.Image.Clone(), Image)
            I.RotateFlip(_BackgroundImageRF)
            If _ImageReflection Then I = Reflectionimg(I, BackColor)
            ' Integer division centres the image. A 40-pixel image in a 100-pixel-wide control
            ' lands at x=30. An image larger than the control gets a negative offset and is
            ' clipped evenly on both sides.
            e.Graphics.DrawImage(I, (Width - I.Width) \ 2, (Height - I.Height) \ 2)
        End If
        DrawText(_LabelRotation, ForeColor, e)
    End Sub

End Class
