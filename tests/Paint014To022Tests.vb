' Parts 014, 020, 021, 022: ruler events, colour features, scroll bar styles and styles.
Imports Dbi.WinControl.Schedule

Public Class Paint014To022Tests
    ''' <summary>The args one event gives over one paint, as the part's handler left them.</summary>
    Private Shared Function OnePaint(Of T)(s As dbiSchedule, attach As Action(Of Action(Of T))) As List(Of T)
        Dim seen As New List(Of T)
        ' Pump runs before the handler is attached, and exactly one Refresh follows, which
        ' repaints at once, so only one paint adds to the list; the handler is never removed, so
        ' earlier calls keep adding to their own lists.
        Pump()
        attach(Sub(e) seen.Add(e))
        s.Refresh()
        Return seen
    End Function

    <Fact>
    Public Sub P014_J10_QuarterLabelsRestyled()
        Using f = Open(Of TimeTypes.Form1)()
            Dim s = Schedule(f)
            Check(f, "optYears")
            Check(f, "optYrQuarters")
            ' With years shown in quarters, the second quarter's label must be "2 Qtr", DodgerBlue
            ' and bold.
            Dim seen = OnePaint(Of ValuePointEventArgs)(s, Sub(add) AddHandler s.ValuePoint, Sub(o, e) add(e))
            Dim q2 = seen.First(Function(v) v.Value = 2)
            Assert.Equal("2 Qtr", q2.Text)
            Assert.Equal(Color.DodgerBlue, q2.ForeColor)
            Assert.True(q2.Font.Bold)
            Check(f, "optYrMonths")
            seen = OnePaint(Of ValuePointEventArgs)(s, Sub(add) AddHandler s.ValuePoint, Sub(o, e) add(e))
            ' Month labels must end with ".".
            Assert.EndsWith(".", seen(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub P014_J11_WeekSegmentsShadedInOrder()
        Using f = Open(Of TimeTypes.Form1)()
            Dim s = Schedule(f)
            Dim seen = OnePaint(Of UserDrawnRulerSegmentEventArgs)(s, Sub(add) AddHandler s.UserDrawnRulerSegment, Sub(o, e) add(e))
            ' Segments must be numbered 0, 1, 2 and so on in paint order, and their first text
            ' must start with "Week ".
            Assert.Equal(Enumerable.Range(0, seen.Count).ToArray(), seen.Select(Function(e) e.Segment).ToArray())
            Assert.StartsWith("Week ", seen(0).Text)
            ' Zip pairs each segment with the one after it, so every date must be strictly later
            ' than the one before.
            Assert.True(seen.Zip(seen.Skip(1), Function(a, b) a.DateTime < b.DateTime).All(Function(x) x))
            Check(f, "chkUserDrawnRulerSegments", False)
            Assert.Empty(OnePaint(Of UserDrawnRulerSegmentEventArgs)(s, Sub(add) AddHandler s.UserDrawnRulerSegment, Sub(o, e) add(e)))
        End Using
    End Sub

    <Fact>
    Public Sub P020_J3_J4_AlternatingAndHeaderColours()
        Using f = Open(Of ScheduleColors.Form1)()
            Dim s = Schedule(f)
            Dim o = s.Schedules(0)
            Click(f, "btnAlternate")
            ' Alternating colours make row 0 white and row 1 orange; each click on btnHeader
            ' switches row 2 to orange and then back to the schedule's BackColor.
            Assert.Equal({Color.White, Color.Orange}, {s.BandColor(o, s.Items(0), 0), s.BandColor(o, s.Items(1), 1)})
            Click(f, "btnHeader")
            Assert.Equal(Color.Orange, s.BandColor(o, s.Items(2), 2))
            Click(f, "btnHeader")
            Assert.Equal(o.BackColor, s.BandColor(o, s.Items(2), 2))
        End Using
    End Sub

    <Fact>
    Public Sub P020_J5_J6_CustomAreasDailyLinesAndOffset()
        Using f = Open(Of ScheduleColors.Form1)()
            Dim s = Schedule(f)
            Click(f, "btnCustom")
            Dim seg = s.Segments()(0)
            Dim row = RowRect(s, s.Items(1))
            Dim daily = s.Items(1).CustomAreas(0)
            ' In the first segment, row 1's daily area must give 30 rectangles and the second area
            ' a single rectangle 1 pixel wide.
            Assert.Equal(30, s.AreaRects(daily, seg, row).Count)
            Assert.Equal(1, s.AreaRects(s.CustomAreas(1), seg, row).Single().Width)
            Find(Of NumericUpDown)(f, "numericUpDownCustomAreaOffset").Value = 5
            ' The offset of 5 moves the daily rectangles 5 pixels below the row's top, and a
            ' second click on btnCustom removes every area.
            Assert.Equal(row.Top + 5, s.AreaRects(daily, seg, row)(0).Top)
            Click(f, "btnCustom")
            Assert.Equal(0, s.CustomAreas.Count)
        End Using
    End Sub

    <Fact>
    Public Sub P020_J7_WeekendsShaded()
        Using f = Open(Of ScheduleColors.Form1)()
            Dim s = Schedule(f)
            Click(f, "btnWeekend")
            ' The Saturday is the first one among today and the six days after it.
            Dim saturday = Enumerable.Range(0, 7).Select(Function(i) Date.Today.AddDays(i)).First(Function(d) d.DayOfWeek = DayOfWeek.Saturday)
            ' The current position is added back, so the Saturday lands at SchedLeft; with it at x
            ' 620, SchedLeft 200 and value 0, the new value is 420.
            s.SchedScrollValue = s.XOf(saturday).Value - s.SchedLeft + s.SchedScrollValue
            ' Noon is mid-day, so the sampled pixel lies well inside the weekend shading.
            Dim x = s.XOf(saturday.AddHours(12)).Value
            Using img As Bitmap = s.RenderImage(False, False, 0)
                Assert.Equal(Color.LightGray.ToArgb(), img.GetPixel(x, RowRect(s, s.Items(0)).Top + 3).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub P020_J8_J9_J10_TimeLinesImageAndWatermark()
        Using f = Open(Of ScheduleColors.Form1)()
            Dim s = Schedule(f)
            Dim o = s.Schedules(0)
            Dim lines = o.DisplayTimeLines
            Click(f, "btnTimeLines")
            ' btnTimeLines must switch DisplayTimeLines and CurrentTimeLine to the opposite of the
            ' first value.
            Assert.Equal(Not lines, o.DisplayTimeLines)
            Assert.Equal(Not lines, s.CurrentTimeLine)
            Click(f, "ButtonBackImage")
            Assert.NotNull(o.BackgroundImage)
            Click(f, "ButtonWatermark")
            Assert.Equal("Northwind Labs", s.WatermarkText)
        End Using
    End Sub

    <Fact>
    Public Sub P021_J2_J5_J6_ReservedGapsReportedEveryPaint()
        Using f = Open(Of dbiScheduleScrollbarOptions.Form1)()
            Dim s = Schedule(f)
            Dim seen = OnePaint(Of ScheduleScrollBarsOffsetAreaEventArgs)(s, Sub(add) AddHandler s.ScheduleScrollBarsOffsetArea, Sub(o, e) add(e))
            Dim horz = seen.Single(Function(e) e.ScrollBar = enumScrollBarType.Horizontal)
            Assert.Equal(100, horz.Length)
            ' The horizontal gap must be 100 long and start at SchedLeft on the client's bottom
            ' edge.
            Assert.Equal(New Point(s.SchedLeft, s.ClientSize.Height - horz.Area.Height), horz.Area.Location)
            Assert.True(Find(Of HScrollBar)(f, "hScrollBar1").Visible)
            Check(f, "chkHorz", False)
            Check(f, "chkVert", False)
            seen = OnePaint(Of ScheduleScrollBarsOffsetAreaEventArgs)(s, Sub(add) AddHandler s.ScheduleScrollBarsOffsetArea, Sub(o, e) add(e))
            ' With both options unchecked, every reported gap must have length 0 and hScrollBar1
            ' must be hidden.
            Assert.All(seen, Sub(e) Assert.Equal(0, e.Length))
            Assert.False(Find(Of HScrollBar)(f, "hScrollBar1").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub P021_J7_J8_J9_BlockAndNoneStyles()
        Using f = Open(Of dbiScheduleScrollbarOptions.Form1)()
            Dim s = Schedule(f)
            Dim rowsBottom = s.RowsBottom
            ' Regular: the list's bar stands under the list, disabled while the columns fit, its
            ' track in the colour the part set, like the vertical bar's
            Dim list = s.Controls.OfType(Of HScrollBar)().Single(Function(b) b.Left = 0)
            ' The list's scroll bar, at left 0, is shown but disabled.
            Assert.True(list.Visible)
            Assert.False(list.Enabled)
            Dim vertical = s.Controls.OfType(Of VScrollBar)().Single()
            Using screen = OnScreen(s)
                ' Both tracks are sampled in the middle of the list bar and 20 pixels above the
                ' bottom of the vertical bar, and both must show (0, 114, 198).
                Assert.Equal(Color.FromArgb(0, 114, 198).ToArgb(), screen.GetPixel(list.Left + list.Width \ 2, list.Top + 5).ToArgb())
                Assert.Equal(Color.FromArgb(0, 114, 198).ToArgb(), screen.GetPixel(vertical.Left + 5, vertical.Bottom - 20).ToArgb())
            End Using
            Check(f, "RadioButton5")
            Check(f, "RadioButton8")
            s.Refresh()
            ' After RadioButton5 and RadioButton8, neither the schedule's horizontal bar nor the
            ' vertical bar may be visible, and no gap events are raised.
            Assert.False(s.Controls.OfType(Of HScrollBar)().Any(Function(b) b.Visible AndAlso b.Left >= s.SchedLeft))
            Assert.False(s.Controls.OfType(Of VScrollBar)().Single().Visible)
            Dim seen = OnePaint(Of ScheduleScrollBarsOffsetAreaEventArgs)(s, Sub(add) AddHandler s.ScheduleScrollBarsOffsetArea, Sub(o, e) add(e))
            Assert.Empty(seen)
            Check(f, "radioButton3")
            Check(f, "RadioButton4")
            Check(f, "RadioButton7")
            s.Refresh()
            ' After radioButton3, RadioButton4 and RadioButton7, the rows reach the client's
            ' bottom and the schedule reaches its right edge.
            Assert.Equal(s.ClientSize.Height, s.RowsBottom)
            Assert.Equal(s.ClientSize.Width, s.SchedRight)
        End Using
    End Sub

    <Fact>
    Public Sub P022_J2_EachStyleRecolours()
        Using f = Open(Of dbiScheduleStyling.Form1)()
            Dim s = Schedule(f)
            Check(f, "radioButton2")
            ' Each style gives its own title colour; radioButton1 also fills the title left to
            ' right.
            Assert.Equal(Color.FromArgb(33, 115, 70).ToArgb(), s.TitleBackColor.ToArgb())
            Check(f, "radioButton1")
            Assert.Equal(Color.FromArgb(0, 114, 198).ToArgb(), s.TitleBackColor.ToArgb())
            Assert.Equal(Dbi.enumFillType.LeftToRight, s.TitleFillType)
            ' Windows 11 shows the inactive selection's text on its background
            Check(f, "RadioButton5")
            ' The two brightness values must differ by more than 0.5.
            Assert.True(Math.Abs(s.InactiveForeColor.GetBrightness() - s.InactiveBackColor.GetBrightness()) > 0.5)
        End Using
    End Sub

    <Fact>
    Public Sub P022_J2_ZuneSchedulePaneJoinsTheStripedList()
        Using f = Open(Of dbiScheduleStyling.Form1)()
            Dim s = Schedule(f)
            Check(f, "radioButton4")
            ' Row 2 is taken as an even row and row 3 as an odd one.
            Dim even = RowRect(s, s.Items(2)), odd = RowRect(s, s.Items(3))
            Using img As Bitmap = s.RenderImage(False, False, 0)
                ' 20 pixels left of SchedLeft the list alternates (60, 60, 60) and (47, 47, 47); 5
                ' pixels right, the schedule pane shows (47, 47, 47) on both rows.
                Assert.Equal({Color.FromArgb(60, 60, 60).ToArgb(), Color.FromArgb(47, 47, 47).ToArgb()}, {img.GetPixel(s.SchedLeft - 20, even.Top + 3).ToArgb(), img.GetPixel(s.SchedLeft - 20, odd.Top + 3).ToArgb()})
                Assert.Equal({Color.FromArgb(47, 47, 47).ToArgb(), Color.FromArgb(47, 47, 47).ToArgb()}, {img.GetPixel(s.SchedLeft + 5, even.Top + 3).ToArgb(), img.GetPixel(s.SchedLeft + 5, odd.Top + 3).ToArgb()})
            End Using
        End Using
    End Sub
End Class
