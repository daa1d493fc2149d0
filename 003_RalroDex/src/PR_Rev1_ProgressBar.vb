' Draws a progress bar control entirely by hand from stored colours, brushes, pens, rectangles and
' images. Most property setters store a value, call UpdateColors and/or UpdateProgress, then
' Invalidate so the next paint uses the new state. Progress (a clamped percent), Value and Maximum
' are kept in step: setting any one of them rewrites the others through the Progress setter.
' OnPaint builds the bar in an off-screen bitmap through the shared Graphics G, lets DrawText add
' the caption, copies the result to the screen, and then draws the background image and progress
' picture on top. G exists only during OnPaint, so DrawText must be called only from there.
<ToolboxBitmap(GetType(ProgressBar))>
Partial Public Class PR_Rev1_ProgressBar
Inherits Control


    ''' <summary>
    ''' H_ members place text unrotated along the width; V_ members make DrawText turn G by 90
    ''' degrees, one way or the other according to AlignmentRotation, and position the text along
    ''' the control's height.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Enum AlignmentHV
        H_Left
        H_Right
        H_Center
        V_Top
        V_Down
        V_Center
    End Enum
    ''' <summary>
    ''' V_Left turns the text by -90 degrees so it reads bottom to top; V_Right turns it by +90 so
    ''' it reads top to bottom. DrawText consults it only for the V_ alignments.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Enum AlignmentRotation
        V_Left
        V_Right
    End Enum
    Public Enum RotateImageRF
        RotateNoneFlipNone
        RotateNoneFlipY
        RotateNoneFlipXY
        Rotate90FlipXY
        Rotate180FlipY
        Rotate270FlipX
        Rotate270FlipY
        Rotate270FlipXY
    End Enum
    ''' <summary>
    ''' In OnPaint, Blocks_Progress fills R5 and Blocks_Full fills R4 with BlocksBrush, and
    ''' Progress_Image adds the Progress_Picture; Normal adds nothing over the gradient fill.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Enum ProgressBarStyle
        Normal
        Blocks_Progress
        Blocks_Full
        Progress_Image
    End Enum
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Enum BorderMode
        Full
        Progress
    End Enum
    ''' <summary>
    ''' In DrawText, ProgressText draws Pstatus, Text draws the control's Text, and Disable draws
    ''' nothing.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Enum eProgresstext
        ProgressText
        Text
        Disable
    End Enum
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Enum eProgressPosition
        Up
        Down
        Left
        Right
    End Enum

    ''' <summary>
    ''' Whole percent from 0 to 100, as rounded by the Progress setter. OnPaint draws the bar only
    ''' when this is above zero.
    ''' </summary>
    Private _Progress As Integer 'Progress
    Private _Maximum As Double  'Max-progress
    ''' <summary>
    ''' After any of the three numeric setters, this equals the clamped, unrounded percent times
    ''' _Maximum / 100.
    ''' </summary>
    Private _Value As Double  'Progress value

    Private Percent As Double  'Reales Percent and background
    ''' <summary>
    ''' Backs Alphablocks. Writing this public field directly skips the UpdateProgress and
    ''' Invalidate calls that the property makes.
    ''' </summary>
    Public BlocksAlpha As Integer 'Alpha value for blocs


    Private WBlocksspace As Integer
    Private HBlocksspace As Integer

    ''' <summary>
    ''' _Size and _Brush are scratch values for DrawText: the measured text size, and a brush that
    ''' is disposed at the end of each call.
    ''' </summary>
    Private _Size As Size
    Private _Brush As SolidBrush
    Private _TextAlignment As AlignmentHV
    Public _TextRotation As AlignmentRotation

    ''' <summary>
    ''' These public fields back properties. Assigning them directly bypasses the setters'
    ''' UpdateProgress and Invalidate, so a change shows only on a later repaint.
    ''' </summary>
    Public _ProgressBarStyle As ProgressBarStyle 'change progress style
    Public _ProgressPosition As eProgressPosition 'change the progress position
    Public _BorderStyle As BorderMode 'change border style
    Public _ProgressBarText As eProgresstext 'enable or disable progress text

    Public _LinearGradientAlpha As Short 'Set the LinearGradient Alpha in percent
    Public _AlphaEffect As Short ' used for Progress_Image style
    ''' <summary>
    ''' Pixel offsets that DrawText adds to the text position. In the rotated cases, _MoveHeight
    ''' shifts the text along the control's height and _MoveWidth shifts it across. TextAlignment
    ''' resets both to 5.
    ''' </summary>
    Public _MoveHeight As Integer 'text height position
    Public _MoveWidth As Integer 'text width position
    Public _TextureImageRF As RotateFlipType 'rotate & flip image

    <System.ComponentModel.Description("Set color3 for Style Effect"),
     System.ComponentModel.Category("Advanced Style Colors")>
    Public Property Color3Effect As System.Drawing.Color
        Get
            Return C7
        End Get
        Set(value As System.Drawing.Color)
            C7 = value
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property


    <System.ComponentModel.Description("Set color4 for Style Effect"),
     System.ComponentModel.Category("Advanced Style Colors")>
    Public Property Color4Effect As System.Drawing.Color
        Get
            Return C8
        End Get
        Set(value As System.Drawing.Color)
            C8 = value
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property
#Region "BrushColors"

    Private EffectBrush As Drawing2D.LinearGradientBrush
    Private ProgressBrush As Drawing2D.LinearGradientBrush
    Private BlocksBrush As Drawing2D.LinearGradientBrush
    Private C1 As Color
    Private C2 As Color
    Private C3 As Color
    Private C4 As Color
    Private C5 As Color
    Private C6 As Color
    Private C7 As Color
    Private C8 As Color
    ''' <summary>
    ''' HighlightPen, X and ProgressBrush must exist before any colour setter runs. Color3Effect and
    ''' Color4Effect skip this and rely on UpdateProgress alone.
    ''' </summary>
    Private Sub UpdateColors()
        HighlightPen.Color = C6
        ' The blend runs C2, C3, C3, C2, so the gradient is symmetric, with C3 held between the
        ' two inner stops. LinearGradientBrush requires X.Positions to have the same four entries.
        X.Colors = {C2, C3, C3, C2}
        ' The brush takes a copy of the blend, so any later change to X needs this assignment
        ' again.
        ProgressBrush.InterpolationColors = X
    End Sub
    ''' <summary>
    ''' UpdateColors reads only C2, C3 and C6. For the two blocks colours it therefore only
    ''' reapplies the progress gradient and the highlight pen.
    ''' </summary>
    <System.ComponentModel.Description("Set color1 for blocks Style"),
     System.ComponentModel.Category("Advanced Style Colors")>
    Public Property Color1blocks As System.Drawing.Color
        Get
            Return C4
        End Get
        Set(value As System.Drawing.Color)
            C4 = value
            UpdateColors()
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Description("Set color2 for blocks Style"),
     System.ComponentModel.Category("Advanced Style Colors")>
    Public Property Color2blocks As System.Drawing.Color
        Get
            Return C5
        End Get
        Set(value As System.Drawing.Color)
            C5 = value
            UpdateColors()
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Category("Advanced Style Colors"),
     System.ComponentModel.Description("Set Brush Color 1"),
System.ComponentModel.Browsable(True),
System.ComponentModel.Localizable(True)>
    Public Property BrushColor1 As Color
        Get
            Return C2
        End Get
        Set(value As Color)
            C2 = value
            UpdateColors()
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("Set Brush Color 2"),
     System.ComponentModel.Category("Advanced Style Colors")>
    <System.ComponentModel.Browsable(True),
        System.ComponentModel.Localizable(True)>
    Public Property BrushColor2 As Color
        Get
            Return C3
        End Get
        Set(value As Color)
            C3 = value
            UpdateColors()
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Description("Set BrushHighlight Color"),
     System.ComponentModel.Category("Advanced Style Colors"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.Localizable(True)>
    Public Property BrushHighlight As Color
        Get
            Return C6
        End Get
        Set(value As Color)
            C6 = value
            UpdateColors()
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' The colour is kept in C1 for OnPaint's G.Clear and is not passed on to the base Control.
    ''' </summary>
    <System.ComponentModel.Browsable(True),
System.ComponentModel.Category("Darstellung"),
System.ComponentModel.Localizable(True),
System.ComponentModel.Description("Set BackColor Color")>
    Public Overrides Property BackColor As Color
        Get
            Return C1
        End Get
        Set(value As Color)
            C1 = value
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property
#End Region

#Region "Properties of progress"

    <System.ComponentModel.Description("Set Progress Maximum"),
     System.ComponentModel.Category("Advanced ProgressBar")>
    Public Property Maximum As Double
        Get
            Return _Maximum 'Maximum Value Zuweisung
        End Get
        Set(ByVal value As Double)
            ' Stored before Progress is set, because the Progress setter rebuilds _Value from
            ' _Maximum.
            _Maximum = value
            ' Keeps _Value and rescales the percent. For example, _Value 50 with a new maximum of
            ' 200 gives Progress 25, and _Value comes back as 25 * 0.01 * 200 = 50. A zero maximum
            ' yields infinity, which is clamped to 100, or NaN when _Value is also zero, which
            ' Convert.ToInt32 rejects with an OverflowException.
            Progress = _Value / value * 100
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("Set Progress value"),
     System.ComponentModel.Category("Advanced ProgressBar"),
     System.ComponentModel.DefaultValue(0),
System.ComponentModel.Browsable(True)>
    Public Property Progress As Double
        Get
            Return _Progress
        End Get
        Set(ByVal value As Double)
            If value < 0 Then value = 0 'checking min value
            If value > 100 Then value = 100 'checking max value
            ' Convert.ToInt32 rounds half to even, so 42.5 gives 42 and 43.5 gives 44. The getter
            ' returns this whole number, so any fraction is lost on read.
            _Progress = Convert.ToInt32(value)
            ' Uses the clamped but unrounded percent: Progress 37.6 with Maximum 200 stores 38 in
            ' _Progress and 75.2 in _Value.
            _Value = value * 0.01 * _Maximum
            ' At zero width only the stored numbers change, and UpdateProgress is not called.
            If Me.Width > 0 Then
                UpdateProgress() 'render progress bar
            End If
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True),
System.ComponentModel.DefaultValue(0),
System.ComponentModel.Description("Progress Maximum"),
 System.ComponentModel.Category("Advanced ProgressBar")>
    Public Property Value As Double
        Get
            Return _Value
        End Get
        Set(ByVal value As Double)
            _Value = value
            ' Routed through Progress, which clamps the percent and rewrites _Value. With Maximum
            ' 50, setting Value 80 gives 160 percent, clamped to 100, so _Value ends as 50; a
            ' negative value ends as 0.
            Progress = value / _Maximum * 100
            ' Unlike the Progress setter, this call is made even at zero width.
            UpdateProgress()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("Set Align of the Progress"),
                  System.ComponentModel.Category("Advanced ProgressBar"),
 System.ComponentModel.DefaultValue(eProgressPosition.Left)>
    Public Property ProgressAlign As eProgressPosition
        Get
            Return _ProgressPosition
        End Get
        Set(ByVal value As eProgressPosition)
            _ProgressPosition = value
            If value = eProgressPosition.Up Then
                ' Every branch overwrites Size, so a size set earlier is lost; set ProgressAlign
                ' before Size. TextAlignment is set through its property, which also resets the
                ' text offsets to 5.
                Me.Size = New Size(24, 120)
                Me.TextAlignment = AlignmentHV.V_Center
                ' LGR1 is the angle exposed by EffectGradient_Rotation: 180 for upright bars, 90
                ' for horizontal ones.
                LGR1 = 180
            ElseIf value = eProgressPosition.Down Then
                Me.Size = New Size(24, 120)
                Me.TextAlignment = AlignmentHV.V_Center
                LGR1 = 180
            ElseIf value = eProgressPosition.Left Then
                Me.Size = New Size(120, 24)
                Me.TextAlignment = PR_Rev1_ProgressBar.AlignmentHV.H_Center
                LGR1 = 90
            ElseIf value = eProgressPosition.Right Then
                Me.Size = New Size(120, 24)
                Me.TextAlignment = PR_Rev1_ProgressBar.AlignmentHV.H_Center
                LGR1 = 90
            End If
            UpdateProgress()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("Enable/Disable Progress Text"),
     System.ComponentModel.DefaultValue(eProgresstext.Disable),
     System.ComponentModel.Category("Advanced Style")>
    Public Property ProgressBarText As eProgresstext
        Get
            Return _ProgressBarText
        End Get
        Set(value As eProgresstext)
            _ProgressBarText = value
            ' Invalidate only queues a paint message, so calling it before UpdateProgress still
            ' lets the paint see the updated state.
            Invalidate()
            UpdateProgress()
        End Set
    End Property

    <System.ComponentModel.Description("Set the Progress Style"),
     System.ComponentModel.DefaultValue(ProgressBarStyle.Normal),
     System.ComponentModel.Category("Advanced Style")>
    Public Property Style As ProgressBarStyle
        Get
            Return _ProgressBarStyle
        End Get
        Set(ByVal value As ProgressBarStyle)
            _ProgressBarStyle = value
            Invalidate()
            UpdateProgress()
        End Set
    End Property

    <System.ComponentModel.Description("Set the Progress Border Style"),
     System.ComponentModel.Category("Advanced Style"),
        System.ComponentModel.Browsable(True),
        System.ComponentModel.Localizable(True)>
    Public Property BorderStyle As BorderMode
        Get
            Return _BorderStyle
        End Get
        Set(ByVal value As BorderMode)
            _BorderStyle = value
            UpdateProgress()
            Invalidate()
        End Set
    End Property


    <System.ComponentModel.Description("Set Alpha value for blocks Style"),
     System.ComponentModel.Category("Advanced Style Effect")>
    Public Property Alphablocks As Integer
        Get
            Return BlocksAlpha
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is stored here; unlike AlphaEffect, nothing caps it at 255.
            BlocksAlpha = value
            UpdateProgress()
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.Description("Set Alpha value for blocks Style"),
     System.ComponentModel.Category("Advanced Style Effect"),
System.ComponentModel.Localizable(True),
System.ComponentModel.Browsable(True)>
    Public Property AlphaEffect As Short
        Get
            Return _AlphaEffect
        End Get
        Set(ByVal value As Short)
            ' Capped at 255 from above only; a negative Short is stored as given.
            If value > 255 Then value = 255
            _AlphaEffect = value
            UpdateProgress()
            Invalidate()
        End Set
    End Property

#End Region

#Region "background progress picture and rotateflip"
    <System.ComponentModel.Category("Darstellung"),
System.ComponentModel.Localizable(True),
System.ComponentModel.Browsable(True),
System.ComponentModel.Description("Set Image Style")>
    Public Overrides Property BackgroundImage As Image
        Get
            Return BI
        End Get
        Set(value As Image)
            ' The base property is set as well, while the getter and OnPaint both work from BI.
            MyBase.BackgroundImage = value
            BI = Nothing
            If Not value Is Nothing Then
                ' CType accepts only a Bitmap; another Image subclass, such as a Metafile, raises
                ' InvalidCastException.
                BI = CType(value, Bitmap)
            End If
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Description("Set Image Style"),
    System.ComponentModel.Category("Advanced Style"),
    System.ComponentModel.Browsable(True),
    System.ComponentModel.Localizable(True)>
    Public Property Progress_Picture As Image
        Get
            Return TI
        End Get
        Set(value As Image)
            TI = Nothing
            If Not value Is Nothing Then
                ' As with BackgroundImage, only a Bitmap is accepted. OnPaint draws TI in the
                ' Progress_Image style.
                TI = CType(value, Bitmap)
            End If
            UpdateProgress()
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.Category("Advanced Style"),
     System.ComponentModel.Description("Set Image Style"),
    System.ComponentModel.Browsable(True),
            System.ComponentModel.Localizable(True)>
    Public Property PictureRF As RotateImageRF
        Get
            ' Each RotateImageRF member stands for the RotateFlipType of the same name.
            Return Array.IndexOf(PictureRFTypes, _TextureImageRF)
        End Get
        Set(ByVal value As RotateImageRF)
            ' The enum's ordinal indexes PictureRFTypes, so the order of RotateImageRF members
            ' must match that array. The getter maps back with IndexOf.
            _TextureImageRF = PictureRFTypes(value)
            Invalidate()
        End Set
    End Property
#End Region

#Region "LinearGradientAndText"

    Public _MoveRotationText As Integer
    ''' <summary>
    ''' The gradient angle in degrees, set by EffectGradient_Rotation and by ProgressAlign.
    ''' </summary>
    Private LGR1 As Integer

    ''' <summary>
    ''' The string that DrawText draws in ProgressText mode.
    ''' </summary>
    Private Pstatus As String

    <System.ComponentModel.Description("Set LinearGradient value°"),
     System.ComponentModel.Category("Advanced Style Effect"),
     System.ComponentModel.Localizable(True),
     System.ComponentModel.DefaultValue(90),
     System.ComponentModel.Browsable(True)>
    Public Property EffectGradient_Rotation As Short
        Get
            Return LGR1
        End Get
        Set(ByVal value As Short)
            ' Capped at 360 from above only; negative angles pass through unchanged.
            If value > 360 Then value = 360
            LGR1 = value
            UpdateColors()
            UpdateProgress()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Category("Darstellung"),
     System.ComponentModel.Description("Set Image Style"),
    System.ComponentModel.Browsable(True),
System.ComponentModel.Localizable(True)>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
            UpdateProgress()
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Returns the text offset _MoveHeight, not a measured height. The offset changes only through
    ''' TextAlignment or the public field.
    ''' </summary>
    <System.ComponentModel.Description("Set Text Height"),
     System.ComponentModel.Category("Darstellung"),
    System.ComponentModel.Browsable(True),
System.ComponentModel.Localizable(True)>
    Public ReadOnly Property TextHeight As Integer
        Get
            Return _MoveHeight
        End Get
    End Property
    <System.ComponentModel.Description("Set Text Width"),
     System.ComponentModel.Category("Darstellung"),
    System.ComponentModel.Browsable(True),
System.ComponentModel.Localizable(True)>
    Public ReadOnly Property TextWidth As Integer
        Get
            Return _MoveWidth
        End Get
    End Property
    <System.ComponentModel.Description("Set Text Position"),
     System.ComponentModel.Category("Darstellung"),
    System.ComponentModel.Browsable(True),
System.ComponentModel.Localizable(True)>
    Public Property TextAlignment As AlignmentHV
        Get
            Return _TextAlignment
        End Get
        Set(value As AlignmentHV)
            _TextAlignment = value
            ' Each new alignment restarts from a 5-pixel offset in both directions, which drops
            ' any offset set through the public fields.
            _MoveHeight = 5
            _MoveWidth = 5
            UpdateProgress()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Description("Set Text Position"),
     System.ComponentModel.Category("Darstellung"),
    System.ComponentModel.Browsable(True),
System.ComponentModel.Localizable(True)>
    Public Property TextAlignmentRotation As AlignmentRotation
        Get
            Return _TextRotation
        End Get
        Set(value As AlignmentRotation)
            _TextRotation = value
            UpdateProgress()
            Invalidate()
        End Set
    End Property


#End Region

#Region "OnPaint UpdateMethod"

    ''' <summary>
    ''' Drawing state shared by OnPaint and DrawText. G and Buffer live for one paint, BI and TI
    ''' hold the current images, and DBI and TI1 are per-paint scaled copies.
    ''' </summary>
    Dim G As Graphics
    Dim Buffer As Bitmap
    Dim BI As Bitmap
    Dim DBI As Bitmap
    Dim TI As Bitmap
    Dim TI1 As Bitmap
    Dim R1 As Rectangle
    Dim R2 As Rectangle
    Dim R4 As Rectangle
    Dim R5 As Rectangle
    Dim R6 As Rectangle
    Dim X As Drawing2D.ColorBlend
    Dim EffectPen As Pen
    Dim HighlightPen As Pen
    Dim OutlinePen As Pen
    Protected Header As Rectangle
    ''' <summary>
    ''' Horizontal cases draw at the offsets unrotated. Vertical cases first rotate G, then give
    ''' coordinates in the rotated space.
    ''' </summary>
    Protected Sub DrawText(TA As AlignmentHV, c As Color, x As Integer)

        If ProgressBarText = eProgresstext.Text Then 'draw text
            If String.IsNullOrEmpty(Text) Then Exit Sub 'If no text is provided nothing is drawn
            ' ToSize truncates the measured size to whole pixels; this size drives the right and
            ' centre positions.
            _Size = G.MeasureString(Text, Font).ToSize()
            _Brush = New SolidBrush(c)
            Select Case TA
                Case AlignmentHV.H_Left
                    G.DrawString(Text.ToString(), Font, _Brush, _MoveWidth, 1 + _MoveHeight)
                Case AlignmentHV.H_Right
                    G.DrawString(Text.ToString(), Font, _Brush, Width - _Size.Width - _MoveWidth, 1 + _MoveHeight)
                Case AlignmentHV.H_Center
                    ' Integer division centres the text, then 4 pixels are taken off. Width 120,
                    ' text 30 wide and _MoveWidth 5 give 60 - 15 - 4 + 5 = 46.
                    G.DrawString(Text.ToString(), Font, _Brush, Width \ 2 - _Size.Width \ 2 - 4 + _MoveWidth, 1 + _MoveHeight)
                Case AlignmentHV.V_Top
                    ' RotateTransform is not undone here; OnPaint draws nothing more on G after
                    ' DrawText, so the rotation does not reach the bar.
                    If _TextRotation = AlignmentRotation.V_Left Then
                        ' After a -90 degree turn, a point (x, y) lands at device (y, -x), so x
                        ' must be negative to fall inside the control. Here the text ends
                        ' _MoveHeight pixels below the top edge.
                        G.RotateTransform(-90)
                        G.DrawString(Text.ToString(), Font, _Brush, 0 - _Size.Width - _MoveHeight, _MoveWidth)
                    ElseIf _TextRotation = AlignmentRotation.V_Right Then
                        ' After a +90 degree turn, a point (x, y) lands at device (-y, x), so y is
                        ' negative. The text starts _MoveHeight from the top and fills a strip
                        ' that begins _MoveWidth from the left edge.
                        G.RotateTransform(90)
                        G.DrawString(Text.ToString(), Font, _Brush, _MoveHeight, 0 - _Size.Height - _MoveWidth)
                    End If
                Case AlignmentHV.V_Down
                    If _TextRotation = AlignmentRotation.V_Left Then
                        G.RotateTransform(-90)
                        ' The text begins _MoveHeight above the bottom edge and reads upward.
                        G.DrawString(Text.ToString(), Font, _Brush, 0 - Height + _MoveHeight, _MoveWidth)
                    ElseIf _TextRotation = AlignmentRotation.V_Right Then
                        G.RotateTransform(90)
                        ' The text ends _MoveHeight above the bottom edge.
                        G.DrawString(Text.ToString(), Font, _Brush, Height - _Size.Width - _MoveHeight, 0 - _Size.Height - _MoveWidth)
                    End If
                Case AlignmentHV.V_Center
                    If _TextRotation = AlignmentRotation.V_Left Then
                        G.RotateTransform(-90)
                        ' Floating division gives fractional positions. Height 120, text 40 wide
                        ' and _MoveHeight 5 give -60 - 20 - 4 + 5 = -79, so the text spans device
                        ' y 79 to 39, centred near 59.
                        G.DrawString(Text.ToString(), Font, _Brush, 0 - Height / 2 - _Size.Width / 2 - 4 + _MoveHeight, _MoveWidth)
                    ElseIf _TextRotation = AlignmentRotation.V_Right Then
                        G.RotateTransform(90)
                        G.DrawString(Text.ToString(), Font, _Brush, Height / 2 - _Size.Width / 2 - 4 + _MoveHeight, 0 - _Size.Height - _MoveWidth)
                    End If
            End Select
        End If
        ' Same layout as above, applied to Pstatus. There is no empty check, and
        ' Pstatus.ToString() is called, so Pstatus must be set before painting in this mode.
        If ProgressBarText = eProgresstext.ProgressText Then 'draw progress text
            _Size = G.MeasureString(Pstatus, Font).ToSize()
            _Brush = New SolidBrush(c)
            Select Case TA
                Case AlignmentHV.H_Left
                    G.DrawString(Pstatus.ToString(), Font, _Brush, _MoveWidth, 1 + _MoveHeight)
                Case AlignmentHV.H_Right
                    G.DrawString(Pstatus.ToString(), Font, _Brush, Width - _Size.Width - _MoveWidth, 1 + _MoveHeight)
                Case AlignmentHV.H_Center
                    G.DrawString(Pstatus.ToString(), Font, _Brush, Width \ 2 - _Size.Width \ 2 - 4 + _MoveWidth, 1 + _MoveHeight)
                Case AlignmentHV.V_Top
                    If _TextRotation = AlignmentRotation.V_Left Then
                        G.RotateTransform(-90)
                        G.DrawString(Pstatus.ToString(), Font, _Brush, 0 - _Size.Width - _MoveHeight, _MoveWidth)
                    ElseIf _TextRotation = AlignmentRotation.V_Right Then
                        G.RotateTransform(90)
                        G.DrawString(Pstatus.ToString(), Font, _Brush, _MoveHeight, 0 - _Size.Height - _MoveWidth)
                    End If
                Case AlignmentHV.V_Down
                    If _TextRotation = AlignmentRotation.V_Left Then
                        G.RotateTransform(-90)
                        G.DrawString(Pstatus.ToString(), Font, _Brush, 0 - Height + _MoveHeight, _MoveWidth)
                    ElseIf _TextRotation = AlignmentRotation.V_Right Then
                        G.RotateTransform(90)
                        G.DrawString(Pstatus.ToString(), Font, _Brush, Height - _Size.Width - _MoveHeight, 0 - _Size.Height - _MoveWidth)
                    End If
                Case AlignmentHV.V_Center
                    If _TextRotation = AlignmentRotation.V_Left Then
                        G.RotateTransform(-90)
                        G.DrawString(Pstatus.ToString(), Font, _Brush, 0 - Height / 2 - _Size.Width / 2 - 4 + _MoveHeight, _MoveWidth)
                    ElseIf _TextRotation = AlignmentRotation.V_Right Then
                        G.RotateTransform(90)
                        G.DrawString(Pstatus.ToString(), Font, _Brush, Height / 2 - _Size.Width / 2 - 4 + _MoveHeight, 0 - _Size.Height - _MoveWidth)
                    End If
            End Select
        End If
        ' At most one brush is created per call, because the two text modes exclude each other.
        If Not _Brush Is Nothing Then _Brush.Dispose()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)

        Dim Ix As Integer = 0
        Dim Iy As Integer = 0

        ' Bitmap rejects a zero width or height, so painting a collapsed control raises
        ' ArgumentException.
        Buffer = New Bitmap(Width, Height)
        G = Graphics.FromImage(Buffer)

        G.Clear(C1)

        G.FillRectangle(EffectBrush, R1) 'Backcolor


        ' At zero percent only the cleared back colour and the EffectBrush fill are drawn, not even
        ' the outline.
        If _Progress > 0 Then
            G.FillRectangle(ProgressBrush, R2) 'Progress
            ' The effect line is inset 4 pixels and is as wide as the progress fill less 4; its
            ' height follows the control, not R2.
            G.DrawRectangle(EffectPen, 4, 4, R2.Width - 4, Height - 8) 'Ligne effet
            If _ProgressBarStyle = ProgressBarStyle.Blocks_Progress Then
                G.FillRectangle(BlocksBrush, R5) 'drawcolor4blocs
            ElseIf _ProgressBarStyle = ProgressBarStyle.Blocks_Full Then
                G.FillRectangle(BlocksBrush, R4) 'drawcolor4blocs
            End If
            G.DrawRectangle(HighlightPen, R6) 'highlight
            ' Width - 1 and Height - 1 are used because a one-pixel pen draws a rectangle one
            ' pixel wider and taller than its size, which would push the right and bottom edges
            ' out.
            G.DrawRectangle(OutlinePen, 0, 0, Width - 1, Height - 1) 'outline
        End If

        ' Drawn into the buffer after the bar, so the text sits on top of it.
        DrawText(TextAlignment, ForeColor, 0)

        ' The bar is composed off screen in Buffer and copied once. The background image and the
        ' progress picture are then drawn over it on e.Graphics, so the bar shows only through the
        ' transparent parts of the background image.
        e.Graphics.DrawImage(Buffer, 0, 0) 'Image into PaintEvent

        ' Each layout makes a scaled or plain copy of BI in DBI and draws it. All five ImageLayout
        ' values are covered, so DBI is set before the Dispose below.
        If Not BI Is Nothing Then
            If Me.BackgroundImageLayout = ImageLayout.Stretch Then
                DBI = New Bitmap(BI, Width, Height)
                e.Graphics.DrawImage(DBI, 0, 0)
            ElseIf Me.BackgroundImageLayout = ImageLayout.None Then
                DBI = New Bitmap(BI, BI.Width, BI.Height)
                e.Graphics.DrawImage(DBI, 0, 0)
            ElseIf Me.BackgroundImageLayout = ImageLayout.Center Then
                DBI = New Bitmap(BI, BI.Width, BI.Height)
                ' An image larger than the control keeps offset 0 on that axis and is clipped at
                ' the far side.
                If BI.Width <= Width Then 'If image width is smaller than control width
                    ' The Double result is rounded into the Integer: Width 120 and an image 45
                    ' wide give 37.5, which rounds to even, 38.
                    Ix = Width / 2 - BI.Width / 2
                End If
                If BI.Height <= Height Then 'If image height is smaller than control height
                    Iy = Height / 2 - BI.Height / 2
                End If
                e.Graphics.DrawImage(DBI, Ix, Iy)
            ElseIf Me.BackgroundImageLayout = ImageLayout.Zoom Then
                ' Scaled by the smaller of the two ratios, so the whole image fits and keeps its
                ' shape; a thin strip keeps at least one pixel, as Bitmap rejects a zero size.
                Dim Z As Double = Math.Min(Width / BI.Width, Height / BI.Height)
                DBI = New Bitmap(BI, Math.Max(1, CInt(BI.Width * Z)), Math.Max(1, CInt(BI.Height * Z)))
                Ix = Width / 2 - DBI.Width / 2
                Iy = Height / 2 - DBI.Height / 2
                e.Graphics.DrawImage(DBI, Ix, Iy)
            ElseIf Me.BackgroundImageLayout = ImageLayout.Tile Then
                ' VB names ignore case, so iX and iY here are the Ix and Iy locals. The outer loop
                ' draws the top row and the inner loop the tiles beneath it; the last tile in each
                ' direction can overhang and is clipped.
                For iX = 0 To Width Step BI.Width
                    DBI = New Bitmap(BI, BI.Width, BI.Height)
                    e.Graphics.DrawImage(DBI, iX, 0)
                    DBI.Dispose()
                    For iY = BI.Height To Height Step BI.Height
                        DBI = New Bitmap(BI, BI.Width, BI.Height)
                        e.Graphics.DrawImage(DBI, iX, iY)
                        DBI.Dispose()
                    Next
                Next
            End If
            DBI.Dispose()
        End If
        ' The progress picture is drawn even at zero progress, after the background image and
        ' therefore above it.
        If _ProgressBarStyle = ProgressBarStyle.Progress_Image AndAlso Not Me.TI Is Nothing Then
            If Me.ProgressAlign = eProgressPosition.Left Then
                ' Scaled to a square whose side is the control height less 6. Being square, it
                ' keeps its size under 90 and 270 degree turns, so the placement stays valid for
                ' every PictureRF choice.
                Using S As New Bitmap(TI, Me.Height - 6, Me.Height - 6)
                    TI1 = CType(S.Clone(), Bitmap)
                End Using
                ' RotateFlip changes the bitmap in place, so it is applied to a fresh copy on each
                ' paint and TI itself never accumulates turns.
                TI1.RotateFlip(_TextureImageRF)
                ' The right edge lands 2 pixels past R5.Width, 3 pixels from the top. Height 24
                ' gives an 18-pixel square, and R5.Width 60 puts it at x = 44.
                e.Graphics.DrawImage(TI1, CInt(R5.Width - TI1.Width) + 2, 1 + 2)
            ElseIf Me.ProgressAlign = eProgressPosition.Right Then
                Using S As New Bitmap(TI, Me.Height - 6, Me.Height - 6)
                    TI1 = CType(S.Clone(), Bitmap)
                End Using
                TI1.RotateFlip(_TextureImageRF)
                e.Graphics.DrawImage(TI1, R5.X, 1 + 2)
            ElseIf Me.ProgressAlign = eProgressPosition.Up Then
                ' The upright cases size the square from the control width instead.
                Using S As New Bitmap(TI, Me.Width - 6, Me.Width - 6)
                    TI1 = CType(S.Clone(), Bitmap)
                End Using
                TI1.RotateFlip(_TextureImageRF)
                ' The bottom edge lands 3 pixels past R5.Height, 3 pixels from the left.
                e.Graphics.DrawImage(TI1, 3, CInt(R5.Height - TI1.Height) + 3)
            ElseIf Me.ProgressAlign = eProgressPosition.Down Then
                Using S As New Bitmap(TI, Me.Width - 6, Me.Width - 6)
                    TI1 = CType(S.Clone(), Bitmap)
                End Using
                TI1.RotateFlip(_TextureImageRF)
                ' The top edge sits 3 pixels above R5.Y.
                e.Graphics.DrawImage(TI1, 3, R5.Y - 3)
            End If
            TI1.Dispose()
        End If
        G.Dispose()
        Buffer.Dispose()
    End Sub

#End Region
End Class
