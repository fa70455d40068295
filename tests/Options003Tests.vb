' Part 003: the time bar options each control on the form switches, as the control applies them.
Imports Dbi.WinControl.Schedule

Public Class Options003Tests
    Implements IDisposable
    ''' <summary>
    ''' A new form is opened for each test instance and closed in Dispose, so options checked in one
    ''' test do not reach the next.
    ''' </summary>
    Private ReadOnly f As dbiScheduleTimeBarOptions.Form1 = Open(Of dbiScheduleTimeBarOptions.Form1)()

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Tab(index As Integer, name As String) As dbiSchedule
        ' The tab must be selected before the schedule on its page is looked up; Pump runs between
        ' the two steps.
        Find(Of TabControl)(f, "tabControl1").SelectedIndex = index
        Pump()
        Return Find(Of dbiSchedule)(f, name)
    End Function

    Private Function TextRectOf(s As dbiSchedule, bar As dbiTimeBarItem) As Rectangle
        ' TextRect needs a Graphics for its measurement; Using disposes it even though Return
        ' leaves inside the block.
        Using g As Graphics = s.CreateGraphics()
            Return s.TextRect(bar, BarAt(s, bar), g)
        End Using
    End Function

    <Fact>
    Public Sub J2_TextStandsBesideTheBarLeftOrRight()
        Dim s = Tab(0, "dbiSchedule1")
        Dim bar = s.Items(1).TimeBars(0)
        Check(f, "optRightBar")
        ' Right placement puts the text at or after the bar's right edge, left placement ends it
        ' at or before the left edge, and centre makes the text rectangle equal the bar's.
        Assert.True(TextRectOf(s, bar).Left >= BarAt(s, bar).Right)
        Assert.Equal(Color.Black, s.TimeBarForeColor)
        Check(f, "optLeftBar")
        Assert.True(TextRectOf(s, bar).Right <= BarAt(s, bar).Left)
        Check(f, "optCenter")
        Assert.Equal(BarAt(s, bar), TextRectOf(s, bar))
    End Sub

    <Fact>
    Public Sub J3_WordWrapWithTheLongText()
        Dim s = Tab(0, "dbiSchedule1")
        Check(f, "optCenter")
        Check(f, "chkWordWrap")
        Assert.True(s.TimeBarWordWrap)
        ' With word wrap on, the first bar of row 1 carries the long text and is aligned left.
        Assert.Equal(dbiTimeBarItem.enumTextAlign.Left, s.Items(1).TimeBars(0).TextAlign)
        Assert.StartsWith("This is some really long text", s.Items(1).TimeBars(0).Text)
    End Sub

    <Fact>
    Public Sub J4_J5_J6_BodyAndDatesWithCustomDateText()
        Dim s = Tab(0, "dbiSchedule1")
        Check(f, "chkBody")
        Assert.True(s.Schedules(0).DisplayBody)
        Dim dates As New List(Of TimeBarDateTextEventArgs)
        ' The handler collects the args of every TimeBarDateText event; the list is cleared before
        ' each Refresh, so each assertion sees one paint only.
        AddHandler s.TimeBarDateText, Sub(sender, e) dates.Add(e)
        Check(f, "chkDates")
        s.Refresh()
        ' Plain dates must use the short date format ("d") of the schedule's culture.
        Assert.Contains(dates, Function(d) d.Text = d.DateTime.ToString("d", s.Culture))
        dates.Clear()
        Check(f, "checkBoxCustomDateText")
        s.Refresh()
        ' With custom date text the handler must supply "12:00 am" in black, and once dates are
        ' unchecked no event may be raised.
        Assert.Contains(dates, Function(d) d.Text = "12:00 am" AndAlso d.ForeColor = Color.Black)
        Check(f, "chkDates", False)
        dates.Clear()
        s.Refresh()
        Assert.Empty(dates)
    End Sub

    <Fact>
    Public Sub J7_J8_TextAndImagesKeptInView()
        Dim s = Tab(0, "dbiSchedule1")
        Dim bar = s.Items(1).TimeBars(0)
        Check(f, "chkText")
        Check(f, "checkBoxImageView")
        Assert.Equal(enumImageIntoView.Both, s.ImageIntoView)
        Assert.Equal(-4, bar.StartImage)
        ' The scroll value is the bar's offset from SchedLeft plus 30, which must push the bar's
        ' left edge out of view, as the next assert requires.
        s.SchedScrollValue = BarAt(s, bar).Left - s.SchedLeft + 30
        Assert.True(BarAt(s, bar).Left < s.SchedLeft)
        ' With text kept in view, the text starts at SchedLeft; once unchecked, it starts at the
        ' bar's hidden left edge.
        Assert.Equal(s.SchedLeft, TextRectOf(s, bar).Left)
        Check(f, "chkText", False)
        Assert.Equal(BarAt(s, bar).Left, TextRectOf(s, bar).Left)
    End Sub

    <Fact>
    Public Sub J12_J13_J14_J16_LinkTypeDirectionStyleAndThickness()
        Dim s = Tab(1, "dbiSchedule2")
        Check(f, "optDirect")
        Check(f, "optDirSS")
        Check(f, "radioButtonDashed")
        ' Setting the thickness to 4 must give the first link a LineThickness of 4.0.
        Find(Of NumericUpDown)(f, "numericUpDownLinkLineThickness").Value = 4
        Dim link = s.Links(0)
        Assert.Equal(dbiLinkItem.enumLinkType.Direct, link.LinkType)
        Assert.Equal(dbiLinkItem.enumLinkDirection.StartToStart, link.LinkDirection)
        ' The "Dashed" option is expected to give DashDotDot.
        Assert.Equal(Drawing2D.DashStyle.DashDotDot, link.LineStyle)
        Assert.Equal(4.0F, link.LineThickness)
    End Sub

    <Fact>
    Public Sub J17_LinkColourStartsAsTheColourDrawn()
        Dim s = Tab(1, "dbiSchedule2")
        Assert.Equal(s.LinkLineColor, s.Links(0).LineColor)
    End Sub

    <Fact>
    Public Sub J18_StylesGiveHeightOffsetAndMilestone()
        Dim s = Tab(2, "dbiSchedule3")
        Dim a = s.Items(1).TimeBars(0), b = s.Items(1).TimeBars(1)
        ' Under the styles, bar a's body is 8 pixels high and bar b's body starts 15 pixels below
        ' it.
        Dim ra = s.BodyRect(a, BarAt(s, a)), rb = s.BodyRect(b, BarAt(s, b))
        Assert.Equal(8, ra.Height)
        Assert.Equal(15, rb.Top - ra.Top)
        Assert.True(s.StyleOf(s.Items(0).TimeBars(0)).Milestone)
        ' The first bar of row 0 has a milestone style, and the first bar of row 3 has no style.
        Assert.Null(s.StyleOf(s.Items(3).TimeBars(0)))
        ' the milestone's label beside its 4-pixel body is drawn in full height
        Dim milestone = s.Items(0).TimeBars(0)
        ScrollTo(s, milestone.Start)
        Dim label = TextRectOf(s, milestone)
        Using shown = Painted(s)
            ' Every y from 10 above to 10 below the label is kept if any pixel on that row is dark
            ' (brightness below 0.3); a span of more than 6 rows shows the text is not squeezed
            ' into the 4-pixel body.
            Dim inked = Enumerable.Range(label.Top - 10, label.Height + 20).Where(Function(y) Enumerable.Range(label.Left, label.Width).Any(Function(x) shown.GetPixel(x, y).GetBrightness() < 0.3)).ToList()
            Assert.True(inked.Last() - inked.First() > 6)
        End Using
        ' the percent strip's black to white gradient shows on screen in its own colours
        Dim percent = s.Items(5).TimeBars(0)
        Dim r = BarAt(s, percent)
        Using screen = OnScreen(s)
            ' The sample is 20 pixels in and 4 above the bar's bottom; R, G and B within 12 of
            ' each other mean a grey taken from the black-to-white gradient.
            Dim c = screen.GetPixel(r.Left + 20, r.Bottom - 4)
            Assert.True(Math.Abs(CInt(c.R) - c.G) < 12 AndAlso Math.Abs(CInt(c.G) - c.B) < 12, c.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub J19_HiddenBarsAreNotThere()
        Dim s = Tab(2, "dbiSchedule3")
        Dim blue = s.Items(6).TimeBars(1)
        Dim r = BarAt(s, blue)
        Check(f, "chkVisible", False)
        ' While the bar is hidden, a point 2 pixels inside it must hit no bar; once shown, it must
        ' hit exactly the blue bar.
        Assert.Empty(s.TimeBarsAt(New Point(r.Left + 2, r.Top + 2)))
        Check(f, "chkVisible")
        Assert.Equal(blue, s.TimeBarsAt(New Point(r.Left + 2, r.Top + 2)).Single())
    End Sub

    <Fact>
    Public Sub J20_OverlapMarkedInItsColour()
        Dim s = Tab(3, "dbiSchedule4")
        Dim b = s.Items(1).TimeBars(1)
        ' Scrolling to the bar's start brings it into view; the pixel 3 in from its left and 3
        ' above the row's bottom must be the overlap colour in the rendered image.
        ScrollTo(s, b.Start)
        Dim r = BarAt(s, b)
        Dim row = RowRect(s, s.Items(1))
        Using img As Bitmap = s.RenderImage(False, False, 0)
            Assert.Equal(s.Schedules(0).OverlapColor.ToArgb(), img.GetPixel(r.Left + 3, row.Bottom - 3).ToArgb())
        End Using
    End Sub
End Class
