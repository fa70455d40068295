' Part 009: the control's user drawn events while it paints, each box switching one of them.
Imports Dbi.WinControl.Schedule

Public Class UserDrawn009Tests
    Implements IDisposable
    Private ReadOnly f As dbiScheduleUserDrawnSchedule.Form1 = Open(Of dbiScheduleUserDrawnSchedule.Form1)()
    Private ReadOnly s As dbiSchedule = Schedule(f)

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Sub Box(name As String, value As Boolean)
        ' Setting Checked raises CheckedChanged, and the pump lets the change and any repaint
        ' settle before the next step.
        Find(Of CheckBox)(f, name).Checked = value
        Pump()
    End Sub

    ''' <summary>The args of one event over one paint, as the part's handler left them.</summary>
    Private Function Paint(Of T)(attach As Action(Of Action(Of T))) As List(Of T)
        Dim seen As New List(Of T)
        ' Pumping before attaching keeps paints already queued out of the list.
        Pump()
        ' The caller attaches its own handler, which forwards each event's args to the list. The
        ' handler stays attached after return, so later Refresh calls in the same test keep
        ' appending to this list.
        attach(Sub(e) seen.Add(e))
        s.Refresh()
        Return seen
    End Function

    <Fact>
    Public Sub J2_HeaderBandInTwoPartsWhileOn()
        Dim seen = Paint(Of UserDrawnHeaderEventArgs)(Sub(add) AddHandler s.UserDrawnHeader, Sub(o, e) add(e))
        ' The first two header events come for the list area and then the schedule area.
        Assert.Equal({True, False}, seen.Take(2).Select(Function(e) e.ListArea).ToArray())
        Assert.Equal(56, seen(0).Rect.Height)
        Dim top = s.RowsTop
        Box("chkUserDrawnHeader", False)
        ' Turning the header off lifts the rows by the band's 56 px, and no header events follow.
        Assert.Equal(top - 56, s.RowsTop)
        seen.Clear()
        s.Refresh()
        Assert.Empty(seen)
    End Sub

    <Fact>
    Public Sub J3_FooterOncePerDayBlock()
        Dim seen = Paint(Of UserDrawnFooterEventArgs)(Sub(add) AddHandler s.UserDrawnFooter, Sub(o, e) add(e))
        Dim days = seen.Where(Function(e) Not e.ListArea).ToList()
        ' Schedule-area footers come in segment order, each starting at its segment's Item1 start.
        Assert.Equal(s.Segments().Select(Function(g) g.Item1.Start).ToArray(), days.Take(s.Segments().Count).Select(Function(e) e.LineStart).ToArray())
        ' The first day footer is 10 x 100 = 1000 px wide and 24 px tall.
        Assert.Equal(10 * 100, days(0).Rect.Width)
        Assert.Equal(24, days(0).Rect.Height)
        Box("chkUserDrawnFooter", False)
        Assert.False(s.FooterLine)
    End Sub

    <Fact>
    Public Sub J4_GroupLinesForUserDrawnRows()
        Dim seen = Paint(Of UserDrawnLineEventArgs)(Sub(add) AddHandler s.UserDrawnLine, Sub(o, e) add(e))
        Assert.NotEmpty(seen)
        ' Only rows marked UserDrawn raise line events.
        Assert.All(seen, Sub(e) Assert.True(e.ScheduleItem.UserDrawn))
        Assert.Equal(s.Schedules(0).Start, seen(0).LineStart)
    End Sub

    <Fact>
    Public Sub J5_J6_TrucksReplaceTheBarsAndTheIconFollows()
        Dim after As New List(Of UserDrawnBarAfterEventArgs)
        Dim bars = Paint(Of UserDrawnBarEventArgs)(Sub(add)
                                                       AddHandler s.UserDrawnBar, Sub(o, e) add(e)
                                                       AddHandler s.UserDrawnBarAfter, Sub(o, e) after.Add(e)
                                                   End Sub)
        ' Two bars are drawn, and the Or of PaintBar and PaintText is false, so both flags are
        ' false. Each after event repeats the rect of its bar event in the same order.
        Assert.Equal(2, bars.Count)
        Assert.All(bars, Sub(e) Assert.False(e.PaintBar Or e.PaintText))
        Assert.Equal(bars.Select(Function(e) e.Rect), after.Select(Function(e) e.Rect))
        Box("chkUserDrawnTimeBars", False)
        bars.Clear()
        s.Refresh()
        ' With the box off, every bar event leaves both flags true.
        Assert.All(bars, Sub(e) Assert.True(e.PaintBar And e.PaintText))
    End Sub

    <Fact>
    Public Sub J7_RulerTwicePerDayBlock()
        Dim seen = Paint(Of UserDrawnRulerEventArgs)(Sub(add) AddHandler s.UserDrawnRuler, Sub(o, e) add(e))
        ' There are two ruler events per segment: the first is marked FirstDraw and the second is
        ' not, both over the same rectangle.
        Assert.Equal(2 * s.Segments().Count, seen.Count)
        Assert.True(seen(0).FirstDraw)
        Assert.False(seen(1).FirstDraw)
        Assert.Equal(seen(0).Rect, seen(1).Rect)
    End Sub

    <Fact>
    Public Sub J8_J9_RulerTitleWeekAndHourWords()
        Dim titles = Paint(Of UserDrawnRulerTitleEventArgs)(Sub(add) AddHandler s.UserDrawnRulerTitle, Sub(o, e) add(e))
        Assert.Contains(" | Week ", titles(0).Text)
        Dim values = Paint(Of ValuePointEventArgs)(Sub(add) AddHandler s.ValuePoint, Sub(o, e) add(e))
        ' Values 7 and 12 get the part's words while chkValuePoint is ticked, and the plain 07:00
        ' text once it is not.
        Assert.Equal("SEVEN am", values.First(Function(v) v.Value = 7).Text)
        Assert.Equal("NOON", values.First(Function(v) v.Value = 12).Text)
        Box("chkValuePoint", False)
        values.Clear()
        s.Refresh()
        Assert.Equal("07:00", values.First(Function(v) v.Value = 7).Text)
    End Sub

    <Fact>
    Public Sub J10_DeadZonesDrawnByThePart()
        Dim seen = Paint(Of UserDrawnCustomAreaEventArgs)(Sub(add) AddHandler s.UserDrawnCustomArea, Sub(o, e) add(e))
        Assert.NotEmpty(seen)
        ' While the box is ticked, every custom area leaves PaintArea false, and the first is 100
        ' px wide.
        Assert.All(seen, Sub(e) Assert.False(e.PaintArea))
        Assert.Equal(100, seen(0).Rect.Width)
        Box("chkUserDrawnCustomArea", False)
        seen.Clear()
        s.Refresh()
        Assert.All(seen, Sub(e) Assert.True(e.PaintArea))
    End Sub

    <Fact>
    Public Sub J11_J12_J13_BlockScrollAreasOnlyInBlockStyle()
        ' Each Paint call paints once and leaves its handler attached, so all three lists keep
        ' collecting. With the three boxes ticked, one paint raises exactly one event of each
        ' kind.
        Dim list = Paint(Of UserDrawnListScrollAreaEventArgs)(Sub(add) AddHandler s.UserDrawnListScrollArea, Sub(o, e) add(e))
        Dim sched = Paint(Of UserDrawnSchedScrollAreaEventArgs)(Sub(add) AddHandler s.UserDrawnSchedScrollArea, Sub(o, e) add(e))
        Dim vert = Paint(Of UserDrawnVerticalScrollAreaEventArgs)(Sub(add) AddHandler s.UserDrawnVerticalScrollArea, Sub(o, e) add(e))
        Box("chkUserDrawnScroll", True)
        Box("chkUserDrawnScheduleScroll", True)
        Box("chkUserDrawnVerticalScroll", True)
        list.Clear() : sched.Clear() : vert.Clear()
        s.Refresh()
        Assert.Single(list)
        Assert.Single(sched)
        Assert.Single(vert)
        ' The list scroll area is as wide as the list.
        Assert.Equal(s.ListWidth, list(0).Rect.Width)
        Box("chkUserDrawnScroll", False)
        Box("chkUserDrawnScheduleScroll", False)
        Box("chkUserDrawnVerticalScroll", False)
        list.Clear() : sched.Clear() : vert.Clear()
        s.Refresh()
        ' Unticked, none of the three events is raised.
        Assert.Empty(list)
        Assert.Empty(sched)
        Assert.Empty(vert)
    End Sub
End Class
