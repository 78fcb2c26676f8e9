Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Timers

Partial Public Class DKProgressbar

    ''' <summary>
    ''' Occurs when the value of the progress bar has changed
    ''' </summary>
    Public Event BarValueChanged()

    ''' <summary>
    ''' Occurs when the value of the progress bar has reached its minimum
    ''' </summary>
    Public Event BarValueMinReached()

    ''' <summary>
    ''' Occurs when the value of the progress bar has reached its maximum
    ''' </summary>
    Public Event BarValueMaxReached()

    ''' <summary>
    ''' Enumaration for the colorversion of the bar.
    ''' </summary>
    Public Enum BarColorVersionEnum
        ''' <summary>
        ''' Single colored bar.
        ''' </summary>
        Singlecolor = 0
        ''' <summary>
        ''' Gradient colored bar.
        ''' </summary>
        Gradient = 1
    End Enum

    ''' <summary>
    ''' Enumaration for the textversion of the bar label.
    ''' </summary>
    Public Enum LabelTextVersionEnum
        ''' <summary>
        ''' Displays the percentage.
        ''' </summary>
        Percent = 0

        ''' <summary>
        ''' Displays the value.
        ''' </summary>
        Value = 1
        ''' <summary>
        ''' Displays the a custom value.
        ''' </summary>
        Custom = 2
    End Enum

    ''' <summary>
    ''' Enumaration for the textalignment of the bar label.
    ''' </summary>
    Public Enum LabelTextAlignEnum
        ''' <summary>
        ''' Aligns the text to the left side.
        ''' </summary>
        Left = 0
        ''' <summary>
        ''' Aligns the text to the center.
        ''' </summary>
        Center = 1
        ''' <summary>
        ''' Aligns the text to the right side.
        ''' </summary>
        Right = 2
    End Enum

    ''' <summary>
    ''' Enumaration for the colorversion of the text label.
    ''' </summary>
    Public Enum LabelColorVersionEnum
        ''' <summary>
        ''' Single colored label text.
        ''' </summary>
        Singlecolor = 0
        ''' <summary>
        ''' Gradient colored label text.
        ''' </summary>
        Gradient = 1
    End Enum

    ''' <summary>
    ''' The value of the bar.
    ''' </summary>
    Dim BarValueVal As Double = 50
    ''' <summary>
    ''' The minimum value of the bar.
    ''' (default: 0)
    ''' </summary>
    Dim BarValueMinVal As Double = 0
    ''' <summary>
    ''' The maximum value of the bar.
    ''' (default: 100)
    ''' </summary>
    Dim BarValueMaxVal As Double = 100
    ''' <summary>
    ''' The rice-to-left-mode of the bar.
    ''' (default: False)
    ''' </summary>
    Dim BarRightToLeftVal As Boolean = False

    ''' <summary>
    ''' Indicates if the control will have a border effect.
    ''' (default: True)
    ''' </summary>
    Dim BarEffectBorderVal As Boolean = True
    ''' <summary>
    ''' Indicates if the control will have an animation effect.
    ''' (default: False)
    ''' </summary>
    Dim BarEffectAnimationVal As Boolean = False
    ''' <summary>
    ''' Indicates if the control will have a glass effect.
    ''' (default: False)
    ''' </summary>
    Dim BarEffectGlassVal As Boolean = False
    ''' <summary>
    ''' Single or gradient bar.
    ''' (default: Single)
    ''' </summary>
    Dim BarColorVersionVal As BarColorVersionEnum = BarColorVersionEnum.Singlecolor

    ''' <summary>
    ''' The color of the bar.
    ''' (default: Dark red)
    ''' </summary>
    Dim BarColorSingleVal As Color = Color.DarkRed
    ''' <summary>
    ''' The first color (upper color) of the bar gradient.
    '''  (default: Lime green)
    ''' </summary>
    Dim BarColorGradient1Val As Color = Color.LimeGreen
    ''' <summary>
    ''' The first color (lower color) of the bar gradient.
    '''  (default: Midnight blue)
    ''' </summary>
    Dim BarColorGradient2Val As Color = Color.MidnightBlue
    ''' <summary>
    ''' The color of the border.
    ''' (default: Black)
    ''' </summary>
    Dim BarColorBorderVal As Color = Color.Black
    ''' <summary>
    ''' The color of the animation.
    ''' (default: White)
    ''' </summary>
    Dim BarColorAnimationVal As Color = Color.White
    ''' <summary>
    ''' The color of the glass.
    ''' (default: White)
    ''' </summary>
    Dim BarColorGlassVal As Color = Color.White

    ''' <summary>
    ''' The gradient mode, default is vertical.
    ''' </summary>
    Dim BarColorGradientModeVal As LinearGradientMode = LinearGradientMode.Vertical
    ''' <summary>
    ''' The x-offset for the gradient.
    ''' </summary>
    Dim BarColorGradientXOffsetVal As Integer = 0
    ''' <summary>
    ''' The y-offset for the gradient.
    ''' </summary>
    Dim BarColorGradientYOffsetVal As Integer = 0

    ''' <summary>
    ''' The smoothing mode for all drawings.
    ''' </summary>
    Public BarQualitySmoothingModeVal As SmoothingMode = SmoothingMode.HighQuality
    ''' <summary>
    ''' The interpolation mode for all drawings.
    ''' </summary>
    Dim BarQualityInterpolationModeVal As InterpolationMode = InterpolationMode.HighQualityBicubic
    ''' <summary>
    ''' The compositing quality for all drawings.
    ''' </summary>
    Dim BarQualityCompositingVal As CompositingQuality = CompositingQuality.HighQuality

    ''' <summary>
    ''' Indicates if the Bar will be filled with an image.
    ''' </summary>
    Dim BarImageBarVal As Boolean = False
    ''' <summary>
    ''' The image that will fill the bar.
    ''' </summary>
    Dim BarImageVal As Bitmap

    ''' <summary>
    ''' Indicates if the progress bar will have a label.
    ''' </summary>
    Dim LabelVal As Boolean = True
    ''' <summary>
    ''' Indicates if the progress bar will show the upper value.
    ''' </summary>
    Dim LabelShowUpperValueVal As Boolean = False
    ''' <summary>
    ''' Indicates if there is a drop shadow on the label
    ''' </summary>
    Dim LabelDropShadowVal As Boolean = False
    ''' <summary>
    ''' The x-offset of the label drop shadow.
    ''' </summary>
    Dim LabelDropShadowXOffsetVal As Integer = 1
    ''' <summary>
    ''' The y-offset of the label drop shadow.
    ''' </summary>
    Dim LabelDropShadowYOffsetVal As Integer = 1
    ''' <summary>
    ''' The font of the label.
    ''' </summary>
    Dim LabelTextFontVal As Font = Me.Font
    ''' <summary>
    ''' The x-offset of the label.
    ''' </summary>
    Dim LabelTextXOffsetVal As Integer = 0
    ''' <summary>
    ''' The y-offset of the label.
    ''' </summary>
    Dim LabelTextYOffsetVal As Integer = 0
    ''' <summary>
    ''' The additional text of the label displayed as the percentage sign "%" or the value represent sign "V".
    ''' </summary>
    Dim LabelTextAdditionalVal As String = " %"
    ''' <summary>
    ''' The delimeter of the value to the upper value.
    ''' </summary>
    Dim LabelTextDelimeterVal As String = " / "
    ''' <summary>
    ''' Indicates the aligment of the text: left, center and right
    ''' </summary>
    Dim LabelTextAlignVal As LabelTextAlignEnum = LabelTextAlignEnum.Center
    ''' <summary>
    ''' Select the version of the labeltext: Percentage Value or custom text
    ''' </summary>
    Dim LabelTextVersionVal As LabelTextVersionEnum = LabelTextVersionEnum.Percent
    ''' <summary>
    ''' Custom text for the label
    ''' </summary>
    Dim LabelTextCustomVal As String = ""
    ''' <summary>
    ''' The single color of the text.
    ''' </summary>
    Dim LabelColorSingleVal As Color = Color.Black
    ''' <summary>
    ''' The first color (upper color) of the label text gradient.
    '''  (default: Lime green)
    ''' </summary>
    Dim LabelColorGradient1Val As Color = Color.LimeGreen
    ''' <summary>
    ''' The first color (lower color) of the label text gradient.
    '''  (default: Midnight blue)
    ''' </summary>
    Dim LabelColorGradient2Val As Color = Color.MidnightBlue
    ''' <summary>
    ''' The color of the drop shadow.
    ''' </summary>
    Dim LabelColorDropShadowVal As Color = Color.Black
    ''' <summary>
    ''' The gradient mode, default is vertical.
    ''' </summary>
    Dim LabelColorGradientModeVal As LinearGradientMode = LinearGradientMode.Vertical
    ''' <summary>
    ''' The colorversion of the label: Singlecolor or Gradient mode
    ''' </summary>
    Dim LabelColorVersionVal As LabelColorVersionEnum = LabelColorVersionEnum.Singlecolor
    ''' <summary>
    ''' The quality of the label text.
    ''' </summary>
    Dim LabelTextQualityVal As TextRenderingHint = TextRenderingHint.ClearTypeGridFit

    ''' <summary>
    ''' For animation
    ''' </summary>
    Dim Angle As Integer = 0
    Dim MaxOpacity As Integer = 150
    ''' <summary>
    ''' Opacity starts at the maximum with a negative step, so the shine first fades down.
    ''' </summary>
    Dim Opacity As Integer = MaxOpacity
    Dim OpacityStep As Integer = -2
    ''' <summary>
    ''' The control is the timer's SynchronizingObject, so once its handle exists
    ''' timAnimation_Tick runs on the UI thread, between paints. The 99 ms interval gives about
    ''' ten repaints per second while the animation is on.
    ''' </summary>
    WithEvents timAnimation As New System.Timers.Timer With {.Interval = 99, .Enabled = False, .SynchronizingObject = Me}

    ''' <summary>
    ''' The hatchbrush visibility on the bar.
    ''' </summary>
    Dim HatchVal As Boolean = False
    ''' <summary>
    ''' The hatchstyle of the hatchbrush on the bar.
    ''' </summary>
    Dim HatchStyleVal As HatchStyle = HatchStyle.BackwardDiagonal
    ''' <summary>
    ''' The forecolor of the hatchbrush on the bar.
    ''' </summary>
    Dim HatchColorVal As Color = Color.White
    ''' <summary>
    ''' The opacity of the forecolor of the hatchbrush on the bar.
    ''' </summary>
    Dim HatchOpacityVal As Integer = 100

    ''' <summary>
    ''' Gets or sets the value of the progress bar from "min" to "max".
    ''' </summary>
    <Category("Bar")> _
    Public Property Value() As Double
        Get
            Return BarValueVal
        End Get
        Set(ByVal val As Double)
            If val < BarValueMinVal Then
                val = BarValueMinVal
            ElseIf val > BarValueMaxVal Then
                val = BarValueMaxVal
            End If
            ' The value is clamped into Min..Max before it is stored, so out-of-range input is
            ' accepted silently. For example, 150 with a 0..100 range stores 100.
            BarValueVal = val
            ' BarValueChanged is raised on every set, even when the clamped value equals the
            ' previous one.
            RaiseEvent BarValueChanged()

            ' The limit events fire after BarValueChanged, and again on every repeated set at
            ' a limit. The minimum is tested first, so if minimum and maximum are equal only
            ' BarValueMinReached is raised.
            If BarValueVal = BarValueMinVal Then
                RaiseEvent BarValueMinReached()
            ElseIf BarValueVal = BarValueMaxVal Then
                RaiseEvent BarValueMaxReached()
            End If

            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the valueminimum of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property ValueMinimum() As Double
        Get
            Return BarValueMinVal
        End Get
        Set(ByVal val As Double)
            ' A minimum above the maximum is replaced by maximum - 1: with maximum 100, a
            ' minimum of 150 stores 99. A minimum equal to the maximum is accepted as it is.
            If val > BarValueMaxVal Then
                val = BarValueMaxVal - 1
            End If
            BarValueMinVal = val
            ' A value below the new minimum is raised to it.
            If BarValueVal < BarValueMinVal Then Value = BarValueMinVal
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the valueihmaximum of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property ValueMaximum() As Double
        Get
            Return BarValueMaxVal
        End Get
        Set(ByVal val As Double)
            ' A maximum below the minimum becomes minimum + 1: with minimum 10, a maximum of 5
            ' stores 11. A maximum equal to the minimum is accepted as it is.
            If val < BarValueMinVal Then
                val = BarValueMinVal + 1
            End If
            BarValueMaxVal = val
            ' A value above the new maximum is lowered to it.
            If BarValueVal > BarValueMaxVal Then Value = BarValueMaxVal
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the progress bar goes from right to left.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarRightToLeft() As Boolean
        Get
            Return BarRightToLeftVal
        End Get
        Set(ByVal val As Boolean)
            BarRightToLeftVal = val
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the a single color of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarColorSingle() As Color
        Get
            Return BarColorSingleVal
        End Get
        Set(ByVal val As Color)
            BarColorSingleVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the first gradient color of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarColorGradient1() As Color
        Get
            Return BarColorGradient1Val
        End Get
        Set(ByVal val As Color)
            BarColorGradient1Val = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the second gradient color of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarColorGradient2() As Color
        Get
            Return BarColorGradient2Val
        End Get
        Set(ByVal val As Color)
            BarColorGradient2Val = val
            Me.Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets the colorversion of the progress bar: SingleColor or Gradient
    ''' </summary>
    <Category("Bar")> _
    Public Property BarColorVersion() As BarColorVersionEnum
        Get
            Return BarColorVersionVal
        End Get
        Set(ByVal val As BarColorVersionEnum)
            BarColorVersionVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the gradient mode of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarColorGradientMode() As LinearGradientMode
        Get
            Return BarColorGradientModeVal
        End Get
        Set(ByVal val As LinearGradientMode)
            BarColorGradientModeVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the x-offset of the gradient of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarColorGradientXOffset() As Integer
        Get
            Return BarColorGradientXOffsetVal
        End Get
        Set(ByVal val As Integer)
            BarColorGradientXOffsetVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the y-offset of the gradient of the progress bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarColorGradientYOffset() As Integer
        Get
            Return BarColorGradientYOffsetVal
        End Get
        Set(ByVal val As Integer)
            BarColorGradientYOffsetVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the progress bar will be filled with an image.
    ''' </summary>
    <Category("Bar")> _
    Private Property BarWithImage() As Boolean
        Get
            Return BarImageBarVal
        End Get
        Set(ByVal val As Boolean)
            BarImageBarVal = val
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the image for the bar.
    ''' </summary>
    <Category("Bar")> _
    Public Property BarImage() As Bitmap
        Get
            Return BarImageVal
        End Get
        Set(ByVal val As Bitmap)
            ' The image flag follows the bitmap. A non-null bitmap switches the bar to image
            ' fill, and Nothing switches it back to the colour fill chosen by BarColorVersion.
            If Not IsNothing(val) Then
                BarImageVal = val
                Invalidate()
                BarWithImage = True
            Else
                BarImageVal = Nothing
                Invalidate()
                BarWithImage = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the progress bar will have a border effect.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectBorder() As Boolean
        Get
            Return BarEffectBorderVal
        End Get
        Set(ByVal val As Boolean)

            BarEffectBorderVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the progress bar will have an animation effect.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectAnimation() As Boolean
        Get
            Return BarEffectAnimationVal
        End Get
        Set(ByVal val As Boolean)
            ' The timer only runs while the effect is on. Invalidate repaints at once, so
            ' switching the effect off removes the shine without waiting for a tick.
            If val Then
                timAnimation.Enabled = True
            Else
                timAnimation.Enabled = False
            End If

            BarEffectAnimationVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the progress bar will have a glass effect.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectGlass() As Boolean
        Get
            Return BarEffectGlassVal
        End Get
        Set(ByVal val As Boolean)
            BarEffectGlassVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the border color.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectBorderColor() As Color
        Get
            Return BarColorBorderVal
        End Get
        Set(ByVal val As Color)
            BarColorBorderVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the color of the anmimation progress bar.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectAnimationColor() As Color
        Get
            Return BarColorAnimationVal
        End Get
        Set(ByVal val As Color)
            BarColorAnimationVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the opacity of the morning and evening light.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectAnimationMaxOpacity() As Integer
        Get
            Return MaxOpacity
        End Get
        Set(ByVal val As Integer)
            ' The value is clamped to 0..255 because it becomes an alpha channel. Opacity
            ' restarts at the new maximum, so the next tick fades down from there.
            If val >= 255 Then
                val = 255
            ElseIf val <= 0 Then
                val = 0
            End If
            MaxOpacity = val
            Opacity = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the color of the glass effect of the progress bar.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectGlassColor() As Color
        Get
            Return BarColorGlassVal
        End Get
        Set(ByVal val As Color)
            BarColorGlassVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the progress bar will have a HatchBrush.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectHatchBrush() As Boolean
        Get
            Return HatchVal
        End Get
        Set(ByVal val As Boolean)
            HatchVal = val
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the HatchStyle of the HatchBrush.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectHatchStyle() As HatchStyle
        Get
            Return HatchStyleVal
        End Get
        Set(ByVal val As HatchStyle)
            HatchStyleVal = val
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the ForeColor of the HatchBrush.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectHatchColor() As Color
        Get
            Return HatchColorVal
        End Get
        Set(ByVal val As Color)
            HatchColorVal = val
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the ForeColor Opacity of the HatchBrush.
    ''' </summary>
    <Category("BarEffect")> _
    Public Property BarEffectHatchOpacity() As Integer
        Get
            Return HatchOpacityVal
        End Get
        Set(ByVal val As Integer)
            ' The value is clamped to 0..255 because it is the alpha passed to Color.FromArgb
            ' for the hatch colour.
            If val >= 255 Then
                val = 255
            ElseIf val <= 0 Then
                val = 0
            End If
            HatchOpacityVal = val
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the interpolationmode of the progress bar.
    ''' </summary>
    <Category("BarQuality")> _
    Public Property BarQualityInterpolationMode() As InterpolationMode
        Get
            Return BarQualityInterpolationModeVal
        End Get
        Set(ByVal val As InterpolationMode)
            BarQualityInterpolationModeVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the compositingquality of the progress bar .
    ''' </summary>
    <Category("BarQuality")> _
    Public Property BarQualityCompositing() As CompositingQuality
        Get
            Return BarQualityCompositingVal
        End Get
        Set(ByVal val As CompositingQuality)
            BarQualityCompositingVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if the progress bar will have a label.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property Label() As Boolean
        Get
            Return LabelVal
        End Get
        Set(ByVal val As Boolean)
            LabelVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if progress bar will show the upper value.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelShowUpperValue() As Boolean
        Get
            Return LabelShowUpperValueVal
        End Get
        Set(ByVal val As Boolean)
            LabelShowUpperValueVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Get or sets the colorversion of the progressbar: Singlecolor or Gradient
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelColorVersion() As LabelColorVersionEnum
        Get
            Return LabelColorVersionVal
        End Get
        Set(ByVal val As LabelColorVersionEnum)
            LabelColorVersionVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Single color of the label.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelColorSingle() As Color
        Get
            Return LabelColorSingleVal
        End Get
        Set(ByVal val As Color)
            LabelColorSingleVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the first color (top) of the label.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelColorGradient1() As Color
        Get
            Return LabelColorGradient1Val
        End Get
        Set(ByVal val As Color)
            LabelColorGradient1Val = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the second color (bottom) of the label.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelColorGradient2() As Color
        Get
            Return LabelColorGradient2Val
        End Get
        Set(ByVal val As Color)
            LabelColorGradient2Val = val
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the gradient mode of the label.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelColorGradientMode() As LinearGradientMode
        Get
            Return LabelColorGradientModeVal
        End Get
        Set(ByVal val As LinearGradientMode)
            LabelColorGradientModeVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Get or sets the x-offset of the label.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextXOffset() As Integer
        Get
            Return LabelTextXOffsetVal
        End Get
        Set(ByVal val As Integer)
            LabelTextXOffsetVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Get or sets the y-offset of the label.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextYOffset() As Integer
        Get
            Return LabelTextYOffsetVal
        End Get
        Set(ByVal val As Integer)
            LabelTextYOffsetVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the label delimeter of the value to the upper value.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextDelimeter() As String
        Get
            Return LabelTextDelimeterVal
        End Get
        Set(ByVal val As String)
            LabelTextDelimeterVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the additional text on the progress bar, the percent "%" or the value "V".
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextAdditional() As String
        Get
            Return LabelTextAdditionalVal
        End Get
        Set(ByVal val As String)
            LabelTextAdditionalVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the font of the progress bar.
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextFont() As Font
        Get
            Return LabelTextFontVal
        End Get
        Set(ByVal val As Font)
            LabelTextFontVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the alignment of the text: Left, Center or Right
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextAlign() As LabelTextAlignEnum
        Get
            Return LabelTextAlignVal
        End Get
        Set(ByVal val As LabelTextAlignEnum)
            LabelTextAlignVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the custom label text
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextCustom() As String
        Get
            Return LabelTextCustomVal
        End Get
        Set(ByVal val As String)
            LabelTextCustomVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the version of the progress bar label: Percent, value or custom
    ''' </summary>
    <Category("BarLabel")> _
    Public Property LabelTextVersion() As LabelTextVersionEnum
        Get
            Return LabelTextVersionVal
        End Get
        Set(ByVal val As LabelTextVersionEnum)
            LabelTextVersionVal = val
            ' The suffix only swaps between " %" and " V" while it still holds the other
            ' default, so a custom suffix is kept. It is set through the property, which
            ' repaints as well.
            If val = LabelTextVersionEnum.Value AndAlso LabelTextAdditional = " %" Then
                LabelTextAdditional = " V"
            End If
            If val = LabelTextVersionEnum.Percent AndAlso LabelTextAdditional = " V" Then
                LabelTextAdditional = " %"
            End If
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if there is a drop shadow on the label.
    ''' </summary>
    <Category("BarLabelEffect")> _
    Public Property LabelDropShadow() As Boolean
        Get
            Return LabelDropShadowVal
        End Get
        Set(ByVal val As Boolean)
            LabelDropShadowVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the x-offset of the drop shadow.
    ''' </summary>
    <Category("BarLabelEffect")> _
    Public Property LabelDropShadowXOffset() As Integer
        Get
            Return LabelDropShadowXOffsetVal
        End Get
        Set(ByVal val As Integer)
            LabelDropShadowXOffsetVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the y-offset of the drop shadow.
    ''' </summary>
    <Category("BarLabelEffect")> _
    Public Property LabelDropShadowYOffset() As Integer
        Get
            Return LabelDropShadowYOffsetVal
        End Get
        Set(ByVal val As Integer)
            LabelDropShadowYOffsetVal = val
            Me.Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets the color of the drop shadow.
    ''' </summary>
    <Category("BarLabelEffect")> _
    Public Property LabelDropShadowColor() As Color
        Get
            Return LabelColorDropShadowVal
        End Get
        Set(ByVal val As Color)
            LabelColorDropShadowVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Quality of the label.
    ''' </summary>
    <Category("BarLabelQuality")> _
    Public Property LabelTextQuality() As TextRenderingHint
        Get
            Return LabelTextQualityVal
        End Get
        Set(ByVal val As TextRenderingHint)
            LabelTextQualityVal = val
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' UserPaint lets OnPaint draw everything itself. ResizeRedraw repaints on resize
        ' because the bar width and the label position depend on the size.
        ' OptimizedDoubleBuffer paints off screen to avoid flicker.
        Me.SetStyle(ControlStyles.UserPaint Or _
        ControlStyles.ResizeRedraw Or _
        ControlStyles.OptimizedDoubleBuffer, True)

        ' UpdateStyles applies the styles set above to the control.
        Me.UpdateStyles()
    End Sub

    ''' <summary>
    ''' Puts the progress bar one step (its value parameter) forward
    ''' </summary>
    Public Sub PerformValueStep(ByVal Value As Double)
        ' This goes through the Value setter, so the result is clamped and the value events
        ' fire. A negative step moves the bar back.
        Me.Value = Me.Value + Value
    End Sub

    ''' <summary>
    ''' Puts the progress bar one step forward (percent step of its maximum)
    ''' </summary>
    Public Sub PerformPercentStep(ByVal Value As Double)
        ' The step is a percentage of the maximum, not of the range. With minimum 100 and
        ' maximum 200, a step of 10 adds 20.
        Me.Value = Me.Value + (BarValueMaxVal / 100 * Value)
    End Sub


    ''' <summary>
    ''' Creates the string that will be drawn.
    ''' </summary>
    Private Function GetFinalLabelString() As String
        'String that will be drawn.
        Dim FinalLabelString As String = ""

        If LabelTextVersionVal = LabelTextVersionEnum.Percent Then
            ' With the upper value shown, the percent label always uses "100" as its upper
            ' value, for example "40 / 100 %".
            If LabelShowUpperValueVal Then
                'Show the Maximum.
                FinalLabelString = CType(CDec((Value - BarValueMinVal) / If(BarValueMaxVal = BarValueMinVal, 1, BarValueMaxVal - BarValueMinVal)) * 100, Integer).ToString _
                & LabelTextDelimeterVal & "100" & LabelTextAdditionalVal
            Else
                ' The percentage is the position within the range, (Value - Min) / (Max - Min)
                ' * 100, not Value / Max. Converting to Integer rounds half to even: a value
                ' of 25 in 0..200 gives 12.5 and shows "12 %".
                FinalLabelString = CType(CDec((Value - BarValueMinVal) / If(BarValueMaxVal = BarValueMinVal, 1, BarValueMaxVal - BarValueMinVal)) * 100, Integer).ToString & LabelTextAdditionalVal
            End If

        ElseIf LabelTextVersionVal = LabelTextVersionEnum.Value Then
            ' Value and ValueMaximum are formatted with the current culture and are not
            ' rounded, so a value of 1/3 shows all its digits.
            If LabelShowUpperValueVal Then
                'Show the maximum
                FinalLabelString = Value.ToString & LabelTextDelimeterVal & ValueMaximum & LabelTextAdditionalVal
            Else
                'Don't show the maximum
                FinalLabelString = Value.ToString + LabelTextAdditionalVal
            End If
        Else
            ' Custom text is shown as it is; the suffix and the delimiter are not added.
            FinalLabelString = LabelTextCustomVal
        End If

        Return FinalLabelString
    End Function
    ''' <summary>
    ''' Gets the stringalignment of the given string.
    ''' </summary>
    Private Function GetFinalLabelPosition(ByVal LabelStringSize As SizeF) As PointF
        If LabelTextAlignVal = LabelTextAlignEnum.Left Then
            ' Left and right alignment keep a 5-pixel margin from the edge. The vertical
            ' position centres the text height in the control and is rounded to whole pixels
            ' before the y-offset is added. For example, height 24 and text height 13 give
            ' 5.5, which rounds to 6.
            Return New PointF(5 + LabelTextXOffsetVal, CType(((Me.Height / 2) - (LabelStringSize.Height / 2)), Integer) + LabelTextYOffsetVal)
        ElseIf LabelTextAlignVal = LabelTextAlignEnum.Center Then
            Return New PointF(CType(((Me.Width / 2) - (LabelStringSize.Width / 2)) + LabelTextXOffsetVal, Integer), _
            CType(((Me.Height / 2) - (LabelStringSize.Height / 2)), Integer) + LabelTextYOffsetVal)
        Else
            ' Unlike the centre case, the right-aligned x is not rounded to whole pixels.
            Return New PointF(Me.Width - 5 - LabelStringSize.Width + LabelTextXOffsetVal, CType(((Me.Height / 2) - (LabelStringSize.Height / 2)), Integer) + LabelTextYOffsetVal)
        End If
    End Function

    ''' <summary>
    ''' Gets the angle for the animationshading
    ''' </summary>
    Private Function GetAngle() As Integer
        Return Angle
    End Function

    ''' <summary>
    ''' Gets the opacity for the animationshading.
    ''' </summary>
    Private Function GetOpacity() As Integer
        ' Color.FromArgb throws an ArgumentException for an alpha outside 0 to 255. Opacity
        ' can step past its limits: with an odd MaxOpacity such as 151 it runs 151, 149, ...,
        ' 1, -1 before it turns. So the value is clamped here before it reaches the animation
        ' brush.
        If Opacity >= 255 Then
            Opacity = 255
        ElseIf Opacity <= 0 Then
            Opacity = 0
        End If
        Return Opacity
    End Function

    ''' <summary>
    ''' The animation timer.
    ''' </summary>
    Private Sub timAnimation_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timAnimation.Elapsed
        ' The angle turns the animation gradient by 5 degrees per tick and wraps at 720. That
        ' is 144 ticks, about 14 seconds at 99 ms. It always stays a multiple of 5 between 0
        ' and 715.
        Angle += 5
        If Angle >= 720 Then Angle = 0

        ' The direction is chosen from the value before this tick's step, so Opacity moves
        ' back and forth between about 0 and MaxOpacity in steps of 2. With the default of 150
        ' and the 99 ms interval, one fade down or up takes 75 ticks, roughly 7.4 seconds.
        If Opacity <= 0 Then
            OpacityStep = 2
        ElseIf Opacity >= MaxOpacity Then
            OpacityStep = -2
        End If

        Opacity += OpacityStep

        Me.Invalidate()
    End Sub


    ''' <summary>
    ''' Draws the whole progressbar.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Layers are painted in a fixed order: fill, hatch, animation, glass, label, border.
        ' Each layer is drawn over the ones before it, so no effect covers the label and the
        ' border is always on top.
        Dim g As Graphics = e.Graphics

        'Set all required graphic settings. (quality)
        g.TextRenderingHint = LabelTextQualityVal
        ' These quality settings apply only to this paint call's Graphics. They are set before
        ' anything is drawn, so they affect every layer below.
        g.SmoothingMode = BarQualitySmoothingModeVal
        g.InterpolationMode = BarQualityInterpolationModeVal
        g.CompositingQuality = BarQualityCompositingVal

        'Get the size of the bar.
        'Note that the width of the rectangle will be altered.
        Dim BarRectangle As New System.Drawing.Rectangle(-1, -1, Me.Width + 1, Me.Height + 1)

        'Evaluate the size of the bar.
        ' Equal limits give an empty bar and 0 %, as the value then counts as at the minimum.
        Dim BarSize As Decimal = New Decimal((Value - BarValueMinVal) / If(BarValueMaxVal = BarValueMinVal, 1, BarValueMaxVal - BarValueMinVal))
        ' The bar rectangle starts one pixel above and left of the control and is one pixel
        ' wider and taller, so a full bar covers the whole client area. Its width is scaled by
        ' the fill ratio, and Convert.ToInt32 rounds half to even. For example, a 152 px
        ' control at 50 % gives 153 * 0.5 = 76.5, which is drawn as 76 pixels.
        BarRectangle.Width = Convert.ToInt32(BarRectangle.Width * BarSize)

        If BarImageBarVal Then

            ' TextureBrush needs an image. BarImageBarVal is only set to True by the BarImage
            ' setter, together with a non-null bitmap, so that setter must stay the only way
            ' to switch image mode on.
            Dim BarBrush As New TextureBrush(BarImageVal)
            If BarRightToLeftVal Then
                ' In right-to-left mode the same width is anchored at the right edge, with X =
                ' Width - filled width. Every later layer repeats this, so hatch, shine and
                ' glass stay on the filled part.
                e.Graphics.FillRectangle(BarBrush, New Rectangle(Me.Width - BarRectangle.Width, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            Else
                e.Graphics.FillRectangle(BarBrush, New Rectangle(BarRectangle.X, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            End If
            ' Each brush is created for one paint and disposed when its layer is done, because
            ' GDI+ brushes hold unmanaged handles.
            BarBrush.Dispose()
        ElseIf BarColorVersionVal = BarColorVersionEnum.Gradient Then
            'Create the gradient brush.

            Dim BarBrushGradient As New LinearGradientBrush(New System.Drawing.Rectangle(0, 0, Me.Width + BarColorGradientXOffsetVal, Me.Height + BarColorGradientYOffsetVal), BarColorGradient1Val, BarColorGradient2Val, BarColorGradientModeVal)
            'Draw the bar.
            If BarRightToLeftVal Then
                ' The gradient brush spans the whole control plus the offsets, not just the
                ' filled part. A partly filled bar therefore shows the slice of the gradient
                ' under it, and the colours do not stretch as the value changes.
                e.Graphics.FillRectangle(BarBrushGradient, New Rectangle(Me.Width - BarRectangle.Width, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            Else
                e.Graphics.FillRectangle(BarBrushGradient, BarRectangle)
            End If

            BarBrushGradient.Dispose()
        Else
            Dim BarBrushSolid As New SolidBrush(BarColorSingleVal)
            If BarRightToLeftVal Then
                e.Graphics.FillRectangle(BarBrushSolid, New Rectangle(Me.Width - BarRectangle.Width, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            Else
                e.Graphics.FillRectangle(BarBrushSolid, BarRectangle)
            End If
            BarBrushSolid.Dispose()
        End If

        If HatchVal Then
            ' The hatch background is transparent, so only the hatch lines, in HatchColor at
            ' HatchOpacity, are laid over the fill drawn above.
            Dim BarHatchBrush As New HatchBrush(HatchStyleVal, Color.FromArgb(HatchOpacityVal, HatchColorVal), Color.Transparent)
            If BarRightToLeftVal Then
                e.Graphics.FillRectangle(BarHatchBrush, New Rectangle(Me.Width - BarRectangle.Width, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            Else
                e.Graphics.FillRectangle(BarHatchBrush, New Rectangle(BarRectangle.X, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            End If
            BarHatchBrush.Dispose()
        End If

        'Check if the animation should be drawn.
        If BarEffectAnimationVal Then
            'Draw the animation.
            Dim BarAnimationBrush As New LinearGradientBrush(New Rectangle(BarRectangle.X, BarRectangle.Y, Me.Width, Me.Height), Color.Transparent, Color.Transparent, GetAngle, True)

            ' The animation brush has the full control size and is rotated by GetAngle with
            ' angle scaling on, so the bright band sweeps across the bar as the timer turns
            ' the angle. The blend is symmetric: transparent at both ends, a faint alpha of 25
            ' at 0.4 and 0.6, and the pulsing opacity at the centre, 0.5.
            Dim colors() As Color = {Color.Transparent, Color.FromArgb(25, BarColorAnimationVal), Color.FromArgb(GetOpacity, BarColorAnimationVal), Color.FromArgb(25, BarColorAnimationVal), Color.Transparent}
            ' GDI+ requires blend positions that start at 0, end at 1 and match the colours in
            ' count, so change both arrays together.
            Dim positions() As Single = {0.0F, 0.4F, 0.5F, 0.6F, 1.0F}
            Dim BarAnimationBrushColorBlend As New ColorBlend With {.Colors = colors, .Positions = positions}
            BarAnimationBrush.InterpolationColors = BarAnimationBrushColorBlend
            If BarRightToLeftVal Then
                e.Graphics.FillRectangle(BarAnimationBrush, New Rectangle(Me.Width - BarRectangle.Width, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            Else
                e.Graphics.FillRectangle(BarAnimationBrush, New Rectangle(BarRectangle.X, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height))
            End If
            BarAnimationBrush.Dispose()
        End If

        'Check if the glass should be drawn.
        If BarEffectGlassVal Then
            'Draw the glass.
            Dim BarGlassBrush As New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height / 2), Color.FromArgb(180, BarColorGlassVal), Color.FromArgb(25, BarColorGlassVal), LinearGradientMode.Vertical)
            ' The glass brush covers the top half of the control, fading from alpha 180 to 25,
            ' and is clipped here to the top half of the filled part. The half height is a
            ' Double converted to Integer with half-to-even rounding: a control 24 high gives
            ' 25 / 2 = 12.5, which becomes 12.
            If BarRightToLeftVal Then
                e.Graphics.FillRectangle(BarGlassBrush, New Rectangle(Me.Width - BarRectangle.Width, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height / 2))
            Else
                e.Graphics.FillRectangle(BarGlassBrush, New Rectangle(BarRectangle.X, BarRectangle.Y, BarRectangle.Width, BarRectangle.Height / 2))
            End If
            BarGlassBrush.Dispose()
        End If

        'Draw the label on the bar.
        If LabelVal Then
            Dim FinalLabelString As String = GetFinalLabelString()
            ' The text is measured with the label font so that GetFinalLabelPosition can align
            ' it, which means the string has to be built first.
            Dim FinalLabelStringSize As SizeF = e.Graphics.MeasureString(FinalLabelString, LabelTextFontVal)
            Dim FinalLabelLocation As PointF = GetFinalLabelPosition(FinalLabelStringSize)

            If LabelColorVersionVal = LabelColorVersionEnum.Gradient Then

                ' The shadow is drawn first, shifted by the shadow offsets, so the text lands
                ' on top of it.
                If LabelDropShadowVal Then
                    Dim DropShadowStringBrush As New SolidBrush(LabelColorDropShadowVal)
                    'Draw the dropshadow
                    e.Graphics.DrawString(FinalLabelString, LabelTextFontVal, DropShadowStringBrush, FinalLabelLocation.X + LabelDropShadowXOffsetVal, FinalLabelLocation.Y + LabelDropShadowYOffsetVal, StringFormat.GenericTypographic)
                    DropShadowStringBrush.Dispose()
                End If
                ' The gradient rectangle starts at the control's origin, as wide as the
                ' measured text and as tall as the control. With the default vertical mode
                ' only the height matters: colour 1 is at the top and colour 2 at the bottom
                ' of the control.
                ' An empty text measures zero wide, which the brush does not take, so it is at least 1.
                Dim LabelStringBrushGradient As New LinearGradientBrush(New Rectangle(0, 0, Math.Max(1, FinalLabelStringSize.Width), Me.Height), LabelColorGradient1Val, LabelColorGradient2Val, LabelColorGradientModeVal)
                e.Graphics.DrawString(FinalLabelString, LabelTextFontVal, LabelStringBrushGradient, FinalLabelLocation, StringFormat.GenericTypographic)
                LabelStringBrushGradient.Dispose()

            Else
                If LabelDropShadowVal Then
                    Dim DropShadowStringBrush As New SolidBrush(LabelColorDropShadowVal)
                    'Draw the dropshadow
                    e.Graphics.DrawString(FinalLabelString, LabelTextFontVal, DropShadowStringBrush, FinalLabelLocation.X + LabelDropShadowXOffsetVal, FinalLabelLocation.Y + LabelDropShadowYOffsetVal, StringFormat.GenericTypographic)
                    DropShadowStringBrush.Dispose()
                End If

                Dim LabelStringBrush As New SolidBrush(LabelColorSingleVal)
                e.Graphics.DrawString(FinalLabelString, LabelTextFontVal, LabelStringBrush, FinalLabelLocation, StringFormat.GenericTypographic)
                LabelStringBrush.Dispose()
            End If

        End If

        'Check if the border of the protressbar should be drawn.
        If BarEffectBorderVal Then
            'Draw boder.
            Dim BarBorderBrush As New SolidBrush(BarColorBorderVal)
            Dim BarBorderPen As New Pen(BarBorderBrush)
            ' A 1-pixel pen draws from x to x + width inclusive, so Width - 1 and Height - 1
            ' keep the right and bottom lines inside the client area.
            e.Graphics.DrawRectangle(BarBorderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            BarBorderPen.Dispose()
            BarBorderBrush.Dispose()
        End If
    End Sub


End Class
