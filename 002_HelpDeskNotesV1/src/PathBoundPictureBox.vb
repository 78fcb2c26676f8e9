Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Properties control picture to load, draw border, size to fit image or centered.
''' </summary>
''' <remarks>Allows for binding to control properties as are derived from ContainerControl. </remarks>
<System.ComponentModel.DefaultBindingProperty("PicturePath")>
Partial Public Class PathBoundPictureBox
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised only when the new path differs from the current one.
    ''' </summary>
    Public Event PicturePathChanged(Path As String)

    Private BorderColorValue As Color = Color.Black
    Private Path As [String] = ""
    Private CenteredImageValue As [Boolean] = False

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Paint the control itself, double buffered, to avoid flicker.
        Me.SetStyle(ControlStyles.UserPaint Or _
                    ControlStyles.ResizeRedraw Or _
                    ControlStyles.OptimizedDoubleBuffer, True)

        Me.UpdateStyles()
    End Sub

    ''' <summary>
    ''' Path to the image. 
    ''' </summary>
    <Bindable(True)>
    <RefreshProperties(RefreshProperties.All)>
    <SettingsBindable(True)>
    <DefaultValue("")>
    Public Property PicturePath() As [String]
        Get
            Return Path
        End Get

        Set(value As [String])
            ' VB string comparison treats Nothing as "", so changing between those two raises no
            ' event and no repaint.
            If Path <> value Then
                Path = value
                RaiseEvent PicturePathChanged(Path)
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Color of the border.
    ''' </summary>
    <Category("Appearance")>
    Public Property BorderColor() As Color
        Get
            Return BorderColorValue
        End Get

        Set(value As Color)
            BorderColorValue = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Center the image in the picturebox without resizing, if true.  Size to fit, if false.
    ''' </summary>
    <Category("Appearance")>
    Public Property CenteredImage() As [Boolean]
        Get
            Return CenteredImageValue
        End Get

        Set(value As [Boolean])
            CenteredImageValue = value
            Me.Invalidate()
        End Set
    End Property


    Private Function PathToBitmap(VPath As String) As Image
        Dim img As Image = Nothing
        ' Returns Nothing when the path is empty, no file exists or the file cannot be read as an
        ' image, and then only the border is painted. The image is copied, as one read from a
        ' stream needs that stream open as long as it is drawn.
        If VPath <> "" AndAlso System.IO.File.Exists(Path) Then
            Try
                Using fs As New FileStream(Path, FileMode.Open, _
                                                    FileAccess.Read)
                    Using loaded As Image = Image.FromStream(fs)
                        img = New Bitmap(loaded)
                    End Using
                End Using
            Catch ex As Exception
            End Try
        End If
        Return img
    End Function

    Private Function CalculateRect(imgSize As Size, _
                                    SurfaceSize As Size) As Rectangle
        Dim ImgWidth As Integer = imgSize.Width
        Dim ImgHeight As Integer = imgSize.Height

        ' "/" on integers yields a Double, so the scale keeps its fraction and can enlarge a small
        ' image as well as shrink it.
        Dim WidthScale As Single = CSng(SurfaceSize.Width / ImgWidth)
        Dim HeightScale As Single = CSng(SurfaceSize.Height / ImgHeight)

        Dim ScalingRatio As Single

        ' The smaller scale wins so the whole image fits. For example, a 200x100 image in a
        ' 100x100 control gives scales 0.5 and 1.0, so it is drawn 100x50 at (0, 25).
        If HeightScale < WidthScale Then
            'scale by height
            ScalingRatio = HeightScale
        Else
            'scale by width
            ScalingRatio = WidthScale
        End If

        Dim NewWidth As Integer = CInt(ImgWidth * ScalingRatio)
        Dim NewHeight As Integer = CInt(ImgHeight * ScalingRatio)

        Dim X As Integer = CInt((SurfaceSize.Width - NewWidth) / 2)
        Dim Y As Integer = CInt((SurfaceSize.Height - NewHeight) / 2)
        Return New Rectangle(X, Y, NewWidth, NewHeight)
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim BorderBrush As New SolidBrush(BorderColorValue)
        Dim BorderPen As New Pen(BorderBrush)
        ' The file is read again, and the image released, on every paint.
        Dim img As Image = PathToBitmap(Path)
        Dim G As Graphics = e.Graphics

        If img IsNot Nothing Then
            Select Case CenteredImageValue
                Case False
                    ' Inset by one pixel on each side so the image leaves the border line
                    ' uncovered.
                    G.DrawImage(img, New Rectangle(1, 1, _
                    Me.Width - 2, Me.Height - 2))

                Case True

                    G.DrawImage(img, CalculateRect(img.Size, _
                    Me.Size))

            End Select

            img.Dispose()
        End If
        ' Drawn after the image so it stays on top. Width and height are one less because the pen
        ' also covers the pixel at the right and bottom edge.
        G.DrawRectangle(BorderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        G = Nothing

        Me.Validate()

        BorderPen.Dispose()
        BorderBrush.Dispose()
    End Sub

End Class
