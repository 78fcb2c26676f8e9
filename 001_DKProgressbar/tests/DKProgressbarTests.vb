Imports DKProgressbar.DKProgressbar

''' <summary>
''' Tests that put a 100 × 20 bar through its properties and check the results, either by its value
''' and raised events or by rendering it to a bitmap and reading pixels.
''' </summary>
Public Class DKProgressbarTests

    Private Shared Function NewBar() As DKProgressbar.DKProgressbar
        Return New DKProgressbar.DKProgressbar With {.Size = New Size(100, 20)}
    End Function

    ''' <summary>
    ''' Renders the bar at its full size, as it would paint on screen, so pixel x positions map
    ''' directly onto the 100-pixel width.
    ''' </summary>
    Private Shared Function Render(bar As DKProgressbar.DKProgressbar) As Bitmap
        Dim bmp As New Bitmap(bar.Width, bar.Height)
        bar.DrawToBitmap(bmp, New Rectangle(0, 0, bar.Width, bar.Height))
        Return bmp
    End Function

    ''' <summary>
    ''' Compares pixel by pixel over a's size; every caller passes two renders of 100 × 20 bars, so
    ''' b covers the same area.
    ''' </summary>
    Private Shared Function SameImage(a As Bitmap, b As Bitmap) As Boolean
        For x As Integer = 0 To a.Width - 1
            For y As Integer = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    <Fact>
    Public Sub Value_IsClampedAndRaisesChangedThenLimitEvents()
        Dim bar = NewBar()
        Dim raised As New List(Of String)
        AddHandler bar.BarValueChanged, Sub() raised.Add("changed")
        AddHandler bar.BarValueMinReached, Sub() raised.Add("min")
        AddHandler bar.BarValueMaxReached, Sub() raised.Add("max")

        ' 150 lies above the default maximum of 100, so the value is clamped to 100, and
        ' BarValueChanged is raised before BarValueMaxReached.
        bar.Value = 150
        Assert.Equal(100.0, bar.Value)
        Assert.Equal({"changed", "max"}, raised)

        raised.Clear()
        bar.Value = -5
        Assert.Equal(0.0, bar.Value)
        Assert.Equal({"changed", "min"}, raised)

        raised.Clear()
        bar.Value = 40
        ' 40 lies strictly inside 0..100, so only the change event fires.
        Assert.Equal({"changed"}, raised)

        raised.Clear()
        ' Raising the minimum above the current 40 drags the value up to 60, which counts as a
        ' change that reached the minimum. Lowering the maximum below 90 drags the value down to
        ' 70 in the same way.
        bar.ValueMinimum = 60
        Assert.Equal(60.0, bar.Value)
        Assert.Equal({"changed", "min"}, raised)
        bar.Value = 90
        bar.ValueMaximum = 70
        Assert.Equal(70.0, bar.Value)
    End Sub

    <Fact>
    Public Sub Limits_CrossingTheOtherLimitAreMovedBesideIt()
        Dim bar = NewBar()
        ' A limit set across the other limit is moved to sit one unit beside it: a minimum of 150
        ' against a maximum of 100 becomes 99, and a maximum of 5 against a minimum of 10 becomes
        ' 11.
        bar.ValueMinimum = 150
        Assert.Equal(99.0, bar.ValueMinimum)

        bar = NewBar()
        bar.ValueMinimum = 10
        bar.ValueMaximum = 5
        Assert.Equal(11.0, bar.ValueMaximum)
    End Sub

    <Fact>
    Public Sub Steps_AddValueOrPercentOfMaximumAndClamp()
        Dim bar = NewBar()
        bar.ValueMaximum = 200
        bar.Value = 50
        ' With maximum 200: 50 + 10 = 60, and a 10 % step adds 10 % of the maximum, 20, which
        ' gives 80. A step of +500 clamps to 200, and −200 % is −400, which clamps to 0.
        bar.PerformValueStep(10)
        Assert.Equal(60.0, bar.Value)
        bar.PerformPercentStep(10)
        Assert.Equal(80.0, bar.Value)
        bar.PerformValueStep(500)
        Assert.Equal(200.0, bar.Value)
        bar.PerformPercentStep(-200)
        Assert.Equal(0.0, bar.Value)
    End Sub

    <Fact>
    Public Sub Paint_FillsTheShareFromEitherSideAndDrawsTheBorder()
        Dim bar = NewBar()
        bar.Label = False
        bar.ValueMinimum = 100
        bar.ValueMaximum = 200
        ' Value 125 in the range 100..200 is a quarter of the range, so the fill covers about x
        ' 0–25. Pixel x 15 is fill and x 35 is background, and with the border on, the top row at
        ' x 60 is black.
        bar.Value = 125

        Dim img = Render(bar)
        Assert.Equal(Color.DarkRed.ToArgb, img.GetPixel(15, 10).ToArgb)
        Assert.Equal(Color.LightGray.ToArgb, img.GetPixel(35, 10).ToArgb)
        Assert.Equal(Color.Black.ToArgb, img.GetPixel(60, 0).ToArgb)

        ' Right to left, the same quarter fills from the right edge, about x 75–100; with the
        ' border off, the top row shows background.
        bar.BarRightToLeft = True
        bar.BarEffectBorder = False
        img = Render(bar)
        Assert.Equal(Color.DarkRed.ToArgb, img.GetPixel(85, 10).ToArgb)
        Assert.Equal(Color.LightGray.ToArgb, img.GetPixel(65, 10).ToArgb)
        Assert.Equal(Color.LightGray.ToArgb, img.GetPixel(40, 0).ToArgb)

        ' With the maximum equal to the minimum the range is zero, and no fill is expected where
        ' the right-to-left fill was.
        bar.ValueMaximum = 100
        Assert.Equal(Color.LightGray.ToArgb, Render(bar).GetPixel(85, 10).ToArgb)
    End Sub

    ''' <summary>Each label is compared with the custom label holding the text it should show.</summary>
    <Fact>
    Public Sub Label_ShowsPercentValueOrCustomText()
        ' Builds a bar at value 25 of 200, applies one setup and renders it, so two setups can be
        ' compared image to image.
        Dim shown = Function(setup As Action(Of DKProgressbar.DKProgressbar)) As Bitmap
                        Dim bar = NewBar()
                        bar.ValueMaximum = 200
                        bar.Value = 25
                        setup(bar)
                        Return Render(bar)
                    End Function
        ' The '?' suffix is set before switching to Custom; the images only match if Custom text
        ' is drawn without that suffix.
        Dim custom = Function(text As String) shown(Sub(b)
                                                        b.LabelTextAdditional = "?"
                                                        b.LabelTextVersion = LabelTextVersionEnum.Custom
                                                        b.LabelTextCustom = text
                                                    End Sub)

        ' 25 of 200 is 12.5 %, which is drawn as '12 %' and not '13 %'. The default suffix is '
        ' %', and the upper value shown in Percent mode is 100.
        Assert.True(SameImage(custom("12 %"), shown(Sub(b) b.LabelTextAdditional = " %")))
        Assert.False(SameImage(custom("13 %"), shown(Sub(b) b.LabelTextAdditional = " %")))
        Assert.True(SameImage(custom("12 / 100 %"), shown(Sub(b) b.LabelShowUpperValue = True)))
        ' In Value mode the raw value is shown, with ' V' when the suffix is left alone, and the
        ' upper value is the maximum, 200. A suffix set earlier, such as ' kg', is kept, while
        ' switching back to Percent restores ' %'.
        Assert.True(SameImage(custom("25 V"), shown(Sub(b) b.LabelTextVersion = LabelTextVersionEnum.Value)))
        Assert.True(SameImage(custom("25 / 200 V"), shown(Sub(b)
                                                              b.LabelShowUpperValue = True
                                                              b.LabelTextVersion = LabelTextVersionEnum.Value
                                                          End Sub)))
        Assert.True(SameImage(custom("25 kg"), shown(Sub(b)
                                                         b.LabelTextAdditional = " kg"
                                                         b.LabelTextVersion = LabelTextVersionEnum.Value
                                                     End Sub)))
        Assert.True(SameImage(custom("12 %"), shown(Sub(b)
                                                        b.LabelTextVersion = LabelTextVersionEnum.Value
                                                        b.LabelTextVersion = LabelTextVersionEnum.Percent
                                                    End Sub)))
        ' A zero value and a zero maximum render alike. In Custom mode with no custom text, the
        ' gradient colour renders the same as the plain empty label.
        Assert.True(SameImage(shown(Sub(b) b.Value = 0), shown(Sub(b) b.ValueMaximum = 0)))
        Assert.True(SameImage(custom(""), shown(Sub(b)
                                                    b.LabelTextVersion = LabelTextVersionEnum.Custom
                                                    b.LabelColorVersion = LabelColorVersionEnum.Gradient
                                                End Sub)))
    End Sub

    <Fact>
    Public Sub Animation_KeepsRepaintingWhileOn()
        ' While the animation is on, the bar repaints by itself, so two renders 400 ms apart
        ' differ; once it is off, renders 300 ms apart are identical.
        Dim bar = NewBar()
        bar.BarEffectAnimation = True
        Dim first = Render(bar)
        Threading.Thread.Sleep(400)
        Assert.False(SameImage(first, Render(bar)))

        bar.BarEffectAnimation = False
        first = Render(bar)
        Threading.Thread.Sleep(300)
        Assert.True(SameImage(first, Render(bar)))
    End Sub

    <Fact>
    Public Sub BarImage_SwitchesToImageFillAndBack()
        Dim bar = NewBar()
        bar.Label = False
        Dim blue As New Bitmap(4, 4)
        Using g = Graphics.FromImage(blue)
            g.Clear(Color.Blue)
        End Using

        ' The 4 × 4 blue image still colours x 10, so the image covers the fill area rather than
        ' keeping its own size; clearing the image restores the DarkRed fill.
        bar.BarImage = blue
        Assert.Equal(Color.Blue.ToArgb, Render(bar).GetPixel(10, 10).ToArgb)
        bar.BarImage = Nothing
        Assert.Equal(Color.DarkRed.ToArgb, Render(bar).GetPixel(10, 10).ToArgb)
    End Sub
End Class
