' Zoom, time types, the list guide and 021's own scroll bars, as the control lays time out.
Imports System.Reflection
Imports Dbi.WinControl.Schedule

Public Class TimeScaleTests
    ''' <summary>The ruler labels of one paint: their values and texts.</summary>
    Private Shared Function Labels(s As dbiSchedule) As List(Of ValuePointEventArgs)
        Dim seen As New List(Of ValuePointEventArgs)
        ' Pumping first lets any paint already queued run before the handler is attached, so only
        ' the Refresh below contributes labels.
        Pump()
        Dim h As dbiSchedule.ValuePointEventHandler = Sub(o, e) seen.Add(e)
        AddHandler s.ValuePoint, h
        ' Refresh paints at once, so every ValuePoint event of that one paint is collected before
        ' the handler is removed.
        s.Refresh()
        RemoveHandler s.ValuePoint, h
        Return seen
    End Function

    Private Shared Sub Scroll(bar As ScrollBar, value As Integer)
        ' OnScroll is protected, so reflection calls it with a ThumbPosition event carrying the
        ' value. This raises the bar's Scroll event as a thumb drag would, but the bar's Value is
        ' not set here.
        GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, value)})
        Pump()
    End Sub

    <Fact>
    Public Sub P005_J2_RulerDragZooms()
        Using f = Open(Of dbiScheduleZoomInOut.Form1)()
            Dim s = Schedule(f)
            ' A point 100 px into the schedule and 10 px above the first row lies on the time
            ' ruler.
            Dim x = s.SchedLeft + 100, y = s.RowsTop - 10
            Drag(s, New Point(x, y), New Point(x, y + 50))
            Assert.Equal(90, s.TimeDistance)
            Assert.Equal("90", Find(Of Label)(f, "lblTime").Text)
            ' The first segment's width, 24 x 3 x 90 = 6480, scales with the new distance.
            Assert.Equal(24 * 3 * 90, s.Segments()(0).Item3)
            Drag(s, New Point(x, y), New Point(x, y - 75))
            Assert.Equal(45, s.TimeDistance)
        End Using
    End Sub

    <Fact>
    Public Sub P005_J3_WheelZoomsOrScrolls()
        Using f = Open(Of dbiScheduleZoomInOut.Form1)()
            Dim s = Schedule(f)
            Dim p = At(s, s.Items(0), Date.Today.AddHours(2))
            Mouse(s, "OnMouseWheel", p.X, p.Y, MouseButtons.None, 0, -120)
            ' While chkCancel is ticked, a notch of -120 zooms to 75 without scrolling. Unticked,
            ' the same notch scrolls the rows by 3 and leaves the zoom alone.
            Assert.Equal(75, s.TimeDistance)
            Assert.Equal(0, s.VertScrollValue)
            Find(Of CheckBox)(f, "chkCancel").Checked = False
            Mouse(s, "OnMouseWheel", p.X, p.Y, MouseButtons.None, 0, -120)
            Assert.Equal(75, s.TimeDistance)
            Assert.Equal(3, s.VertScrollValue)
        End Using
    End Sub

    <Fact>
    Public Sub P005_J4_SetViewFitsNineToFive()
        Using f = Open(Of dbiScheduleZoomInOut.Form1)()
            Dim s = Schedule(f)
            Click(f, "buttonSetTheView")
            ' The distance is the schedule width divided by 8 with integer division. For example,
            ' 805 px gives 100, so 09:00 sits at the left edge and 17:00 at 800 px, 5 px short of
            ' the right. The remainder is at most 7 px, hence the range below.
            Assert.Equal((s.SchedRight - s.SchedLeft) \ 8, s.TimeDistance)
            Assert.Equal(s.TimeDistance.ToString(), Find(Of Label)(f, "lblTime").Text)
            Assert.Equal(s.SchedLeft, s.XOf(Date.Today.AddHours(9)).Value)
            Assert.InRange(s.XOf(Date.Today.AddHours(17)).Value, s.SchedRight - 8, s.SchedRight)
        End Using
    End Sub

    <Fact>
    Public Sub P007_J2_J3_J4_GuideBesideThePointerPastTheDistance()
        Using f = Open(Of dbiScheduleListGuide.Form1)()
            Dim s = Schedule(f)
            Dim bar = s.Items(3).TimeBars(0)
            Dim p = Inside(s, bar)
            Mouse(s, "OnMouseDown", p.X, p.Y)
            Dim guide = s.ListGuide()
            Assert.Equal("Item 4 Col 1", guide.Item2)
            ' The guide's rectangle in Item1 starts 16 px right of the pointer, and Item2 holds
            ' the row's list text.
            Assert.Equal(p.X + 16, guide.Item1.Left)
            ' moved onto another row, the guide names that row, at that row
            Dim other = RowRect(s, s.Items(1))
            Mouse(s, "OnMouseMove", p.X + 5, other.Top + 5, MouseButtons.Left, 0)
            Assert.Equal("Item 2 Col 1", s.ListGuide().Item2)
            Assert.Equal(other.Top, s.ListGuide().Item1.Top)
            Mouse(s, "OnMouseMove", p.X, p.Y, MouseButtons.Left, 0)
            Mouse(s, "OnMouseUp", p.X, p.Y)
            Assert.Null(s.ListGuide())
            ' With these two options, a press on the same bar shows no guide. Later, radioButton1
            ' brings the guide back with the third column's text.
            Check(f, "radioButton7")
            Check(f, "radioButton4")
            Mouse(s, "OnMouseDown", p.X, p.Y)
            Assert.Null(s.ListGuide())
            Mouse(s, "OnMouseUp", p.X, p.Y)
            Check(f, "radioButton1")
            Mouse(s, "OnMouseDown", p.X, p.Y)
            Assert.Equal("Item 4 Col 3", s.ListGuide().Item2)
        End Using
    End Sub

    <Fact>
    Public Sub P007_J5_J6_J7_OpacityFadeAndFixedPosition()
        Using f = Open(Of dbiScheduleListGuide.Form1)()
            Dim s = Schedule(f)
            Check(f, "radioButton8")
            Check(f, "radioButton12")
            Check(f, "checkBox1")
            Dim p = Inside(s, s.Items(3).TimeBars(0))
            Mouse(s, "OnMouseDown", p.X, p.Y)
            Dim guide = s.ListGuide()
            ' 255 * 0.25 is 63.75, which CInt rounds to 64, the expected alpha in Item3.
            Assert.Equal(CInt(255 * 0.25), guide.Item3)
            ' In the fixed position, the guide's left edge is SchedLeft + 60 instead of beside the
            ' pointer.
            Assert.Equal(s.SchedLeft + 60, guide.Item1.Left)
            Mouse(s, "OnMouseUp", p.X, p.Y)
            Check(f, "radioButton14")
            Mouse(s, "OnMouseDown", p.X, p.Y)
            Assert.True(s.ListGuide().Item3 < CInt(255 * 0.25))
        End Using
    End Sub

    <Fact>
    Public Sub P014_J2_EachTimeTypeLabelsItsUnit()
        Using f = Open(Of TimeTypes.Form1)()
            Dim s = Schedule(f)
            Dim hours = Labels(s)
            ' With hour labels, label i reads i Mod 24, so values run 0 to 23 and wrap to 0 for
            ' each further day.
            Assert.Equal(Enumerable.Range(0, hours.Count).Select(Function(i) i Mod 24).ToArray(), hours.Select(Function(v) v.Value).ToArray())
            Assert.Equal(60, s.TimeDistance)
            Check(f, "optDays")
            ' Day mode spends 48 px per day: the first segment's width divided by its schedule's
            ' whole days. For example, 336 px over 7 days.
            Assert.Equal(48, s.Segments()(0).Item3 \ CInt((s.Schedules(0).End - s.Schedules(0).Start).TotalDays))
            Assert.Equal(Date.Today.AddDays(1).Day, Labels(s)(1).Value)
            Check(f, "optYears")
            Dim months = Labels(s)
            Assert.Equal(Date.Today.AddMonths(1).Month, months(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub P014_J3_RulerAlignPlacesTheLabels()
        Using f = Open(Of TimeTypes.Form1)()
            Dim s = Schedule(f)
            Check(f, "optLeft")
            s.Refresh()
            Assert.Equal(StringAlignment.Near, s._labels(1).Item3)
            Check(f, "RadioButton3")
            s.Refresh()
            Dim x = s.XOf(Date.Today.AddHours(1)).Value
            ' When centred, a label's midpoint, using its width halved by integer division, meets
            ' the x of 01:00.
            Assert.Equal(x, s._labels(1).Item1.Left + s._labels(1).Item1.Width \ 2)
            Assert.Equal(4, s.Schedules(0).LineMaxSize)
        End Using
    End Sub

    <Fact>
    Public Sub P014_J4_J5_MonthAndYearFormats()
        Using f = Open(Of TimeTypes.Form1)()
            Dim s = Schedule(f)
            Check(f, "optMonths")
            Check(f, "optMnWeeks")
            Dim weeks = Labels(s)
            Assert.Equal(Date.Today.AddDays(7).Day, weeks(1).Value)
            Check(f, "optYears")
            Check(f, "optYrQuarters")
            ' Quarter labels count from 1. For example, August gives (8 - 1) \ 3 + 1 = 3.
            Assert.Equal((Date.Today.Month - 1) \ 3 + 1, Labels(s)(0).Value)
            Check(f, "optYrWeeks")
            Dim w = Labels(s)
            ' The expected week number uses the control's own culture, with its calendar, week
            ' rule and first day of week.
            Assert.Equal(s.Culture.Calendar.GetWeekOfYear(Date.Today.AddDays(7), s.Culture.DateTimeFormat.CalendarWeekRule, s.Culture.DateTimeFormat.FirstDayOfWeek), w(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub P014_J6_J8_J9_DayNamesMajorLinesAndSegments()
        Using f = Open(Of TimeTypes.Form1)()
            Dim s = Schedule(f)
            Check(f, "optDays")
            Check(f, "chkDays")
            Assert.Equal(Date.Today.ToString("dddd d", s.Culture), Labels(s)(0).Text)
            Check(f, "chkMajorTimeLine", False)
            Assert.False(s.Schedules(0).MajorTimeLine)
            Check(f, "chkUserDrawnRulerSegments", False)
            Assert.False(s.Schedules(0).DisplayUserDrawnRulerSegments)
        End Using
    End Sub

    <Fact>
    Public Sub P014_J7_SnapToDivisions()
        Using f = Open(Of TimeTypes.Form1)()
            Dim s = Schedule(f)
            Check(f, "optS2DOn")
            ' With snapping on, 02:17 moves to 02:15. With snapping off, it is left as given.
            Assert.Equal(Date.Today.AddHours(2).AddMinutes(15), s.Snap(Date.Today.AddHours(2).AddMinutes(17)))
            Check(f, "optS2DOff")
            Assert.Equal(Date.Today.AddHours(2).AddMinutes(17), s.Snap(Date.Today.AddHours(2).AddMinutes(17)))
        End Using
    End Sub

    <Fact>
    Public Sub P021_J3_J4_OwnBarsSetScaleAndRowHeight()
        Using f = Open(Of dbiScheduleScrollbarOptions.Form1)()
            Dim s = Schedule(f)
            Dim zoom = Find(Of HScrollBar)(f, "hScrollBar1")
            ' At 0 the distance becomes 24, and at 4 it becomes 72.
            Scroll(zoom, 0)
            s.Refresh()
            Assert.Equal(24, s.TimeDistance)
            Assert.True(zoom.Visible)
            Scroll(zoom, 4)
            Assert.Equal(72, s.TimeDistance)
            ' The first segment is then 2 x 24 x 72 = 3456 px wide.
            Assert.Equal(2 * 24 * 72, s.Segments()(0).Item3)
            Scroll(Find(Of VScrollBar)(f, "vScrollBar1"), 0)
            ' At vertical value 0, a row is the list font's height plus 20 px.
            Assert.Equal(s.ListFont.Height + 20, s.RowHeight(s.Items(0)))
        End Using
    End Sub

    <Fact>
    Public Sub P022_J1_FourWholeWeeksThroughTheLastSunday()
        Using f = Open(Of dbiScheduleStyling.Form1)()
            Dim s = Schedule(f)
            Dim o = s.Schedules(0)
            ' Integer.MaxValue asks for the farthest scroll position, so the last ruler label is
            ' painted.
            s.SchedScrollValue = Integer.MaxValue
            Dim last = Labels(s).Last()
            Assert.Equal(s.LabelOf(o, o.End).Item2, last.Text)
            Assert.Equal(28 * s.DistanceOf(o), s.Segments()(0).Item3)
        End Using
    End Sub
End Class
