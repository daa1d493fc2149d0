Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

''' <summary>
''' A Panel that paints a gradient background and an optional border around a borderless TextBox,
''' which takes the typing and sits 4 pixels in from each edge. Most text properties pass straight
''' through to that inner box. Colour and border properties rebuild the brushes through UpdateColors
''' and then repaint.
''' </summary>
<ToolboxBitmap(GetType(TextBox))>
<AttributeUsage(AttributeTargets.All)>
Public Class PR_Rev1_Textbox
    Inherits Panel
#Region "Enum`s"

    ''' <summary>
    ''' Hidden from IntelliSense listings but still usable; BrushGradient maps Horizontal to an
    ''' angle of 90 and Vertical to 180.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    Public Enum LinearGradientMode
        Horizontal
        Vertical
    End Enum

    <EditorBrowsable(EditorBrowsableState.Never)>
    Public Enum AutoFormatsettings
        None ' Keine Auswirkung
        Lower ' Auto Kleinbuchstaben
        Upper 'Auto Großbuchstaben
    End Enum

    Public Enum Borderoptionen
        Yes
        No
    End Enum

    ''' <summary>
    ''' TextAlign assigns this straight to the inner TextBox's HorizontalAlignment by number, so the
    ''' order Left, Right, Center must stay as it is to match that enum's values 0, 1 and 2.
    ''' </summary>
    Public Enum DrawTextpos
        Left
        Right
        Center
    End Enum

    ''' <summary>
    ''' Brush makes OnPaint fill the client area with the gradient; None skips the fill, so the
    ''' panel's own background shows.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    Public Enum Backgroundstyleoption
        Brush
        None
    End Enum

#End Region

    ' Private Var´s
#Region "Private Var´s"


    ''' <summary>
    ''' Holds the last mode chosen; the angle actually drawn lives in LGR1, which
    ''' BrushGradient_Rotation can later override.
    ''' </summary>
    Private _LinearGradient As LinearGradientMode
    ''' <summary>
    ''' Alpha applied to every blend colour at paint time, clamped to 255 at the top by its setter.
    ''' </summary>
    Private _LinearGradientAlpha As Short
    Private TexttoDraw As String
    Private FormatStyle As AutoFormatsettings
    Private _Backgroundstyle As Backgroundstyleoption
    Private TexttoPos As String
    Private Multiline As Boolean
    ''' <summary>
    ''' Gradient angle in degrees, passed to the LinearGradientBrush constructor on each paint.
    ''' </summary>
    Private LGR1 As Integer
    ''' <summary>
    ''' The inner editor, created with the field so the constructor and the property setters can use
    ''' it at once.
    ''' </summary>
    Private Tbox As New TextBox
    ''' <summary>
    ''' Its rectangle is fixed when it is created, so OnPaint replaces it to match the current
    ''' client size.
    ''' </summary>
    Private BR As LinearGradientBrush
    Private R1 As Rectangle
    ''' <summary>
    ''' C1 and C2 feed the gradient, C4 feeds the border frame brush BC, and C5 feeds the border
    ''' fill brush BC1.
    ''' </summary>
    Private C1, C2, C4, C5 As Color
    ''' <summary>
    ''' A four-stop blend shared by UpdateColors and OnPaint, with colours ordered C1, C2, C2, C1.
    ''' </summary>
    Private X As ColorBlend
    ''' <summary>
    ''' SB uses the base ForeColor, BC uses C4 and BC1 uses C5; UpdateColors replaces all three
    ''' together.
    ''' </summary>
    Private SB, BC, BC1 As SolidBrush
    Private Borderpaint As Borderoptionen
    ''' <summary>
    ''' OnPaint draws the border only when this is True; otherwise Borderfill, Bordermargins and
    ''' Borderthickness have no visible effect.
    ''' </summary>
    Private BorderSet As Boolean
    Private Bordervalue As Integer
    Private margins As Margins
#End Region
#Region "new Var´s"

#Region "Color Overrides"

    <Localizable(True)>
    <Description("Set ForeColor")>
    <Browsable(True)>
    <Category("Darstellung")>
    Public Overrides Property ForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Color)
            MyBase.ForeColor = value
            ' The inner box gets the colour too, so the typed text and SB stay in step.
            Tbox.ForeColor = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

#End Region


    <Category("Advanced Style Colors")>
    <Localizable(True)>
    <Description("Set Brush Color 1")>
    <Browsable(True)>
    Public Property BrushColor1() As Color
        Get
            Return C1
        End Get
        Set(ByVal value As Color)
            ' Each style setter stores the value, rebuilds the brushes through UpdateColors, then
            ' invalidates so that OnPaint draws with the new state.
            C1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property
    <Category("Advanced Style Colors")>
    <Localizable(True)>
    <Description("Set Brush Color 2")>
    <Browsable(True)>
    Public Property BrushColor2() As Color
        Get
            Return C2
        End Get
        Set(ByVal value As Color)
            C2 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property
    <Category("Advanced Style Colors")>
    <Localizable(True)>
    <Description("Set Border Color 1")>
    <Browsable(True)>
    Public Property BorderColor1() As Color
        Get
            Return C4
        End Get
        Set(ByVal value As Color)
            C4 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Colors")>
    <Localizable(True)>
    <Description("Set Border Color 1")>
    <Browsable(True)>
    Public Property BorderColor2() As Color
        Get
            Return C5
        End Get
        Set(ByVal value As Color)
            C5 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style")>
    <Localizable(True)>
    <Description("Use Border")>
    <Browsable(True)>
    Public Property Border() As Boolean
        Get
            Return BorderSet
        End Get
        Set(ByVal value As Boolean)
            BorderSet = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Effect")>
    <Localizable(True)>
    <Description("Set Border Style")>
    <Browsable(True)>
    Property Bordermargins As Margins
        Get
            Return margins
        End Get
        Set(value As Margins)
            ' The constructor sets 1 on every side; OnPaint hands the value to DrawBorder
            ' unchanged.
            margins = value
            UpdateColors()
            Invalidate()
        End Set
    End Property
    <Category("Advanced Style")>
    <Localizable(True)>
    <Description("Set Borderfill Style")>
    <Browsable(True)>
    Public Property Borderfill() As Borderoptionen
        Get
            Return Borderpaint
        End Get
        Set(ByVal value As Borderoptionen)
            Borderpaint = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Effect")>
    <Localizable(True)>
    <Description("Set Borderthickness Style")>
    <Browsable(True)>
    Public Property Borderthickness() As Integer
        Get
            Return Bordervalue
        End Get
        Set(ByVal value As Integer)
            ' Passed as the last argument to DrawBorder; no range is enforced here.
            Bordervalue = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Verhalten")>
    <Localizable(True)>
    <Description("CharacterCasing")>
    <Browsable(True)>
    Public Property CharacterCasing() As AutoFormatsettings
        Get
            Return FormatStyle
        End Get
        Set(ByVal value As AutoFormatsettings)
            FormatStyle = value
            ' None maps to Normal, so the inner box stops changing the case of input.
            Tbox.CharacterCasing = If(value = AutoFormatsettings.Upper, Windows.Forms.CharacterCasing.Upper, If(value = AutoFormatsettings.Lower, Windows.Forms.CharacterCasing.Lower, Windows.Forms.CharacterCasing.Normal))
            Invalidate()
        End Set
    End Property

    <Category("Darstellung")>
    <Localizable(True)>
    <Description("Set one PasswordChar")>
    <Browsable(True)>
    Public Property PasswordChar() As Char
        Get
            Return Tbox.PasswordChar
        End Get
        Set(ByVal value As Char)
            Tbox.PasswordChar = value
            ' A Char of Nothing (code 0) turns masking off; any other character masks the text
            ' itself. Either way the system password mask stays off, as it would take its place.
            If value = Nothing Then
                Tbox.UseSystemPasswordChar = False
            Else
                Tbox.UseSystemPasswordChar = False
            End If
            Invalidate()
        End Set
    End Property
    <Category("Darstellung")>
    <Localizable(True)>
    <Description("Set Text")>
    <Browsable(True)>
    Public Overrides Property Text As String
        Get
            Return Tbox.Text
        End Get
        Set(ByVal value As String)
            ' Only the first MaxLength characters are kept. For example, MaxLength 5 and
            ' "abcdefgh" gives "abcde". When the length equals MaxLength, the remove count is 0
            ' and the text is unchanged. MaxLength 0 sets no limit.
            If Tbox.MaxLength > 0 AndAlso value.Length >= Tbox.MaxLength Then
                Tbox.Text = value.Remove(Tbox.MaxLength, value.Length - Tbox.MaxLength)
            Else
                Tbox.Text = value
            End If
            ' TexttoDraw keeps the text as last set through this property; typing in the inner box
            ' does not update it.
            TexttoDraw = Tbox.Text
            Invalidate()
        End Set
    End Property
    <Category("Darstellung")>
    <Localizable(True)>
    <Description("Set TextAlign")>
    <Browsable(True)>
    Public Property TextAlign() As DrawTextpos
        Get
            Return TexttoPos
        End Get
        Set(ByVal value As DrawTextpos)
            TexttoPos = value
            ' Converted by number to HorizontalAlignment, as set out at DrawTextpos.
            Tbox.TextAlign = value
            Invalidate()
        End Set
    End Property
    <Category("Darstellung")>
    <Localizable(True)>
    <Description("Use TextMultiline")>
    <Browsable(True)>
    Public Property TextMultiline() As Boolean
        Get
            Return Multiline
        End Get
        Set(ByVal value As Boolean)
            Multiline = value
            ' The inner box is anchored on all four sides, so a multiline box grows with the
            ' panel's height.
            Tbox.Multiline = value
            Invalidate()
        End Set
    End Property
    <Category("Darstellung")>
    <Localizable(True)>
    <Description("Set MaxLength")>
    <Browsable(True)>
    Public Property TextMaxLength() As UInteger
        Get
            Return Tbox.MaxLength
        End Get
        Set(ByVal value As UInteger)
            ' This setter does not pass the current text through the trimming that the Text setter
            ' does.
            Tbox.MaxLength = value
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style")>
    <Localizable(True)>
    <Description("Set LinearGradient")>
    <Browsable(True)>
    Public Property BrushGradient() As LinearGradientMode
        Get
            Return _LinearGradient
        End Get
        Set(ByVal value As LinearGradientMode)
            _LinearGradient = value
            If _LinearGradient = LinearGradientMode.Horizontal Then
                ' The brush constructor measures the angle clockwise from the x-axis, so 90 lays
                ' the bands from top to bottom and 180 lays them across the width.
                LGR1 = 90
            ElseIf _LinearGradient = LinearGradientMode.Vertical Then
                LGR1 = 180
            End If
            UpdateColors()
            Invalidate()
        End Set
    End Property
    <Category("Advanced Style Effect")>
    <Localizable(True)>
    <Description("Set LinearGradient value°")>
    <Browsable(True)>
    <DefaultValue(90)>
    Public Property BrushGradient_Rotation() As Short
        Get
            Return LGR1
        End Get
        Set(ByVal value As Short)
            ' Values above 360 are clamped to 360, and the new angle takes effect on the next
            ' paint.
            If value > 360 Then value = 360
            LGR1 = value
            UpdateColors()
            Invalidate()
        End Set
    End Property

    <Category("Advanced Style Effect")>
    <Localizable(True)>
    <Description("LinearGradientAlpha")>
    <Browsable(True)>
    <DefaultValue(50)>
    Public Property BrushGradientAlpha() As Short
        Get
            Return _LinearGradientAlpha
        End Get
        Set(ByVal value As Short)
            ' Clamped so that Color.FromArgb in OnPaint gets an alpha no higher than 255.
            If value > 255 Then value = 255
            _LinearGradientAlpha = value
            UpdateColors()
            Invalidate()
        End Set
    End Property
    <Category("Advanced Style")>
    <Localizable(True)>
    <Description("Set Backgroundstyle")>
    <Browsable(True)>
    Public Property Backgroundstyle() As Backgroundstyleoption
        Get
            Return _Backgroundstyle
        End Get
        Set(ByVal value As Backgroundstyleoption)
            _Backgroundstyle = value
            UpdateColors()
            Invalidate()
        End Set
    End Property
#End Region
    Public Sub UpdateColors()
        ' Resets the blend to opaque colours. OnPaint must therefore call this before it applies
        ' the alpha, or the alpha would be undone. X and BR must already exist, which the
        ' constructor ensures.
        X.Colors = New Color() {C1, C2, C2, C1}
        BR.InterpolationColors = X

        ' SB is built from the base fore colour, so it must be rebuilt here whenever ForeColor
        ' changes. The brushes replaced are released first.
        If Not SB Is Nothing Then SB.Dispose() : BC.Dispose() : BC1.Dispose()
        SB = New SolidBrush(MyBase.ForeColor)
        BC = New SolidBrush(C4)
        BC1 = New SolidBrush(C5)
    End Sub

    Public Sub New()
        ' Double buffering together with ResizeRedraw repaints the whole gradient on resize
        ' without flicker.
        DoubleBuffered = True
        ResizeRedraw = True
        C1 = Color.White
        C2 = Color.LightSteelBlue
        C4 = Color.SteelBlue
        C5 = Color.AliceBlue
        LGR1 = 90
        _LinearGradientAlpha = 50
        Bordervalue = 1
        margins = New Margins(1, 1, 1, 1)
        ' X and BR must exist before the UpdateColors call below, which writes into both. SB is
        ' still Nothing at that point, so the dispose step is skipped on this first call.
        X = New ColorBlend(4)
        X.Positions = {0.0F, 0.4F, 0.6F, 1.0F}
        ' A 1×1 brush, so that UpdateColors has one to fill; OnPaint replaces it with a brush
        ' sized to the control.
        BR = New LinearGradientBrush(New Rectangle(0, 0, 1, 1), C1, C2, LGR1)
        UpdateColors()
        Size = New Size(120, 24)
        ' The inner box takes the typing, inset so the gradient and the border show around it.
        Tbox.BorderStyle = Windows.Forms.BorderStyle.None
        ' With the default 120×24 size this gives bounds of (4, 4, 112, 16); the anchors then keep
        ' the 4-pixel inset on every side as the panel resizes.
        Tbox.Bounds = New Rectangle(4, 4, Width - 8, Height - 8)
        Tbox.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Controls.Add(Tbox)
    End Sub

    ''' <summary>
    ''' Draws the gradient at BrushGradient_Rotation with BrushGradientAlpha (Backgroundstyle Brush)
    ''' and the band outside Bordermargins in BorderColor2 (Borderfill Yes) framed in BorderColor1
    ''' at Borderthickness.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        R1 = ClientRectangle
        ' The size check avoids building a brush from an empty rectangle, which the brush
        ' constructor rejects, for example when the panel has zero height.
        If _Backgroundstyle = Backgroundstyleoption.Brush AndAlso R1.Width > 0 AndAlso R1.Height > 0 Then
            BR.Dispose()
            BR = New LinearGradientBrush(R1, C1, C2, LGR1)
            UpdateColors()
            ' Example: alpha 50 and C1 White give ARGB (50, 255, 255, 255); each stop keeps its
            ' RGB values and only the alpha changes.
            X.Colors = Array.ConvertAll(X.Colors, Function(k) Color.FromArgb(_LinearGradientAlpha, k))
            BR.InterpolationColors = X
            ' With stops at 0, 0.4, 0.6 and 1, C1 fades to C2 by 40% of the way, stays C2 until
            ' 60%, then returns to C1.
            e.Graphics.FillRectangle(BR, R1)
        End If
        ' The border rectangle starts at (0, 0) and spans the control's full Size. BC1
        ' (BorderColor2) is passed as the fill brush and BC (BorderColor1) as the frame brush, and
        ' the fill is used only when Borderfill is Yes.
        If BorderSet Then DrawBorder(e.Graphics, New Rectangle(Point.Empty, Size), margins, Borderpaint = Borderoptionen.Yes, BC1, BC, Bordervalue)
        ' Called last, so Paint event handlers draw on top of the gradient and the border.
        MyBase.OnPaint(e)
    End Sub

End Class
