' Parts 009, 012, 013: bookings made, sized and moved by mouse under the parts' rules, and drag and drop.
Imports System.Reflection
Imports Dbi.WinControl.Schedule

''' <summary>
''' Each test opens one sample form, finds its schedule control, and drives it through the control's
''' own mouse and drag handlers. It then checks the bookings' times, rows, selection and raised
''' events.
''' </summary>
Public Class Bars009To013Tests
    ''' <summary>009's docks: the first day block, dock n of the twelve.</summary>
    Private Shared Function Dock(s As dbiSchedule, n As Integer) As dbiScheduleItem
        ' Docks are taken four to a top-level item, so integer division picks the item and Mod
        ' picks the child. For n = 7, (7 - 1) \ 4 = 1 and (7 - 1) Mod 4 = 2, giving
        ' Items(1).Items(2). For n = 1 it gives Items(0).Items(0).
        Return s.Items((n - 1) \ 4).Items((n - 1) Mod 4)
    End Function

    Private Shared Function Hour(h As Double) As Date
        ' Times are offsets from today's midnight, and fractional hours are allowed. Hour(14.5) is
        ' 14:30 today, so these tests rely on the form laying its bookings out on the current day.
        Return Date.Today.AddHours(h)
    End Function

    <Fact>
    Public Sub P009_J5_ClickSelectsTheTruck()
        Using f = Open(Of dbiScheduleUserDrawnSchedule.Form1)()
            Dim s = Schedule(f)
            Dim bar = Dock(s, 2).TimeBars(0)
            Dim pt = Inside(s, bar)
            ClickAt(s, pt.X, pt.Y)
            Assert.True(bar.IsSelected)
            Dim drawn As New List(Of UserDrawnBarEventArgs)
            ' The handler is attached only after the click, so it collects only the events raised
            ' by the forced Refresh. The assertion needs the clicked bar to be reported as
            ' selected with PaintBar off.
            AddHandler s.UserDrawnBar, Sub(o, e) drawn.Add(e)
            s.Refresh()
            Assert.Contains(drawn, Function(e) e.TimeBarItem Is bar AndAlso e.TimeBarItem.IsSelected AndAlso Not e.PaintBar)
        End Using
    End Sub

    <Fact>
    Public Sub P009_J15_ShortBookingStretchedAndOverlapRefused()
        Using f = Open(Of dbiScheduleUserDrawnSchedule.Form1)()
            Dim s = Schedule(f)
            ' The pointer moves only half an hour on the empty dock 3. Yet the booking made runs
            ' from 14:30 to 16:30, so a short drag is lengthened to two hours instead of ending at
            ' 15:00.
            Drag(s, At(s, Dock(s, 3), Hour(14.5)), At(s, Dock(s, 3), Hour(15)))
            Dim made = Dock(s, 3).TimeBars.Single()
            Assert.Equal(Hour(14.5), made.Start)
            Assert.Equal(Hour(16.5), made.End)
            ' Dock 2 already holds a booking. The single count afterwards shows that the booking
            ' this drag would make there is not kept.
            Drag(s, At(s, Dock(s, 2), Hour(7.5)), At(s, Dock(s, 2), Hour(8)))
            Assert.Single(Dock(s, 2).TimeBars)
        End Using
    End Sub

    <Fact>
    Public Sub P009_J16_ResizeBelowTwoHoursRefusedIntoAConflictUndone()
        Using f = Open(Of dbiScheduleUserDrawnSchedule.Form1)()
            Dim s = Schedule(f)
            Dim bar = Dock(s, 2).TimeBars(0)
            Dim r = BarAt(s, bar)
            ' Grabbing one pixel inside the right edge resizes the bar. Dropping at 10:45 is
            ' refused and End stays 12:00, while dropping at 11:45 is accepted. The first target
            ' therefore falls below the minimum length and the second does not.
            Drag(s, New Point(r.Right - 1, r.Top + 3), New Point(s.XOf(Hour(10.75)).Value - 1, r.Top + 3))
            Assert.Equal(Hour(12), bar.End)
            Drag(s, New Point(r.Right - 1, r.Top + 3), New Point(s.XOf(Hour(11.75)).Value - 1, r.Top + 3))
            Assert.Equal(Hour(11.75), bar.End)
            ' A second booking, 14:00 to 16:00, is drawn on dock 2 so that the next resize has
            ' something to run into.
            Drag(s, At(s, Dock(s, 2), Hour(14)), At(s, Dock(s, 2), Hour(16)))
            Dim other = Dock(s, 2).TimeBars(1)
            Dim r2 = BarAt(s, other)
            ' Pulling this bar's left edge back to 11:00 would overlap the first booking, which
            ' now ends at 11:45. The resize is expected to be undone, so Start returns to 14:00.
            Drag(s, New Point(r2.Left, r2.Top + 3), New Point(s.XOf(Hour(11)).Value, r2.Top + 3))
            Assert.Equal(Hour(14), other.Start)
        End Using
    End Sub

    <Fact>
    Public Sub P009_J17_MoveIntoAConflictUndone()
        Using f = Open(Of dbiScheduleUserDrawnSchedule.Form1)()
            Dim s = Schedule(f)
            Dim bar = Dock(s, 2).TimeBars(0)
            Dim pt = Inside(s, bar, 30)
            ' The pointer goes 200 px right and down into dock 4's row. The asserts show that the
            ' bar changes row and starts at 11:00 afterwards.
            Drag(s, pt, New Point(pt.X + 200, RowRect(s, Dock(s, 4)).Top + 5))
            Assert.Same(Dock(s, 4), s.NodeFromTimeBar(bar))
            Assert.Equal(Hour(11), bar.Start)
            Dim second = Dock(s, 7).TimeBars(0)
            Dim p2 = Inside(s, second, 30)
            ' This moves the bar straight down from dock 7 into dock 4, which now holds the first
            ' bar. The move is expected to be undone, so the bar stays in dock 7.
            Drag(s, p2, New Point(p2.X, RowRect(s, Dock(s, 4)).Top + 5))
            Assert.Same(Dock(s, 7), s.NodeFromTimeBar(second))
        End Using
    End Sub

    <Fact>
    Public Sub P012_J2_DraggedBarRelabelled()
        Using f = Open(Of dbiScheduleReporting.formMain)()
            Dim s = Schedule(f)
            Dim bar = s.Items(0).Items(1).TimeBars(0)
            Dim start = bar.Start
            Dim pt = Inside(s, bar)
            ' In this form 120 px to the right is expected to be exactly one day later.
            Drag(s, pt, New Point(pt.X + 120, pt.Y))
            Assert.Equal(start.AddDays(1), bar.Start)
            ' The label must begin with the first three letters of the English day name, a space
            ' and the short time of the new start. A Tuesday start, for example, gives "Tue "
            ' followed by the culture's short time.
            Assert.StartsWith(bar.Start.DayOfWeek.ToString().Substring(0, 3) & " " & bar.Start.ToShortTimeString(), bar.Text)
        End Using
    End Sub

    <Fact>
    Public Sub P013_J2_HoverReportsRowAndBar()
        Using f = Open(Of MultiSchedule.Form1)()
            Dim s = Schedule(f)
            Dim seen As New List(Of ItemMouseOverEventArgs)
            AddHandler s.ItemMouseOver, Sub(o, e) seen.Add(e)
            Dim bar = s.Items(0).TimeBars(0)
            Dim pt = Inside(s, bar)
            ' The first move hovers over the bar. The second hovers inside row 8's band where no
            ' bar is hit, which the handler reports with a negative BarIndex.
            Mouse(s, "OnMouseMove", pt.X, pt.Y, MouseButtons.None, 0)
            Mouse(s, "OnMouseMove", pt.X, RowRect(s, s.Items(8)).Top + 3, MouseButtons.None, 0)
            Assert.Same(bar, seen(0).TimeBarItem)
            Assert.Equal(0, seen(0).BarIndex)
            Assert.Same(s.Items(8), seen(1).ScheduleItem)
            Assert.True(seen(1).BarIndex < 0)
        End Using
    End Sub

    <Fact>
    Public Sub P013_J3_DroppedBookingMovesToTheDropPoint()
        Using f = Open(Of MultiSchedule.Form1)()
            Dim s = Schedule(f)
            Dim source = s.Items(0).TimeBars(0)
            ' The duration is captured before the drop so the booking that lands on the target row
            ' can be compared with it.
            Dim length = source.End - source.Start
            Dim pt = Inside(s, source)
            ClickAt(s, pt.X, pt.Y)
            Dim target = s.Items(6)
            ' Drag event arguments carry screen coordinates, so the client point is converted with
            ' PointToScreen. The drop time is two hours into the second schedule, on row 6.
            Dim drop = s.PointToScreen(At(s, target, s.Schedules(1).Start.AddHours(2)))
            Dim data As New DataObject(source)
            Dim over As New DragEventArgs(data, 0, drop.X, drop.Y, DragDropEffects.Move, DragDropEffects.None)
            ' OnDragOver is protected, so it is reached through reflection on Control. The handler
            ' must set Effect to Move, which the next assert checks before dropping.
            GetType(Control).GetMethod("OnDragOver", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(s, {over})
            Assert.Equal(DragDropEffects.Move, over.Effect)
            ' After the drop the source is gone from row 0. The last bar on the target keeps the
            ' source's length and text and gets a Body beginning "From: ".
            GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(s, {New DragEventArgs(data, 0, drop.X, drop.Y, DragDropEffects.Move, DragDropEffects.Move)})
            Assert.DoesNotContain(source, s.Items(0).TimeBars)
            Dim moved = target.TimeBars.Last()
            Assert.Equal(length, moved.End - moved.Start)
            Assert.Equal(source.Text, moved.Text)
            Assert.StartsWith("From: ", moved.Body)
        End Using
    End Sub

    <Fact>
    Public Sub P013_J4_RightDragDrawsANewBooking()
        Using f = Open(Of MultiSchedule.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items(8)
            Dim a = At(s, row, s.Schedules(0).Start.AddHours(1)), b = At(s, row, s.Schedules(0).Start.AddHours(3))
            ' A plain move to the start point comes before the right-button drag, and the later
            ' right drags repeat this order.
            Mouse(s, "OnMouseMove", a.X, a.Y, MouseButtons.None, 0)
            Drag(s, a, b, MouseButtons.Right)
            Dim made = row.TimeBars.Single(Function(t) t.Text = "New Bar")
            Assert.Equal(s.Schedules(0).Start.AddHours(1), made.Start)
            Assert.Equal(s.Schedules(0).Start.AddHours(3), made.End)
            Dim c = At(s, row, s.Schedules(0).Start.AddHours(6))
            Mouse(s, "OnMouseMove", c.X, c.Y, MouseButtons.None, 0)
            Dim d = At(s, row, s.Schedules(0).Start.AddHours(4))
            ' This second booking is drawn backwards, from six hours back to four. It moves one
            ' pixel first and then jumps to the end point. The count of two "New Bar" items shows
            ' a right-to-left drag also creates one.
            Mouse(s, "OnMouseDown", c.X, c.Y, MouseButtons.Right)
            Mouse(s, "OnMouseMove", c.X - 1, c.Y, MouseButtons.Right, 0)
            Mouse(s, "OnMouseMove", d.X, d.Y, MouseButtons.Right, 0)
            Mouse(s, "OnMouseUp", d.X, d.Y, MouseButtons.Right)
            Assert.Equal(2, row.TimeBars.Where(Function(t) t.Text = "New Bar").Count())
            ' the band the part draws over the control stays until something shown changes
            Dim paints As Integer = 0
            AddHandler s.Paint, Sub() paints += 1
            Dim e = At(s, row, s.Schedules(0).Start.AddHours(7)), g = At(s, row, s.Schedules(0).Start.AddHours(8))
            Mouse(s, "OnMouseMove", e.X, e.Y, MouseButtons.None, 0)
            Wait()
            Mouse(s, "OnMouseDown", e.X, e.Y, MouseButtons.Right)
            Mouse(s, "OnMouseMove", g.X, g.Y, MouseButtons.Right, 0)
            ' The counter is reset after the button-held move, so only paints during the following
            ' wait are counted. Zero paints means the band stayed without a repaint.
            paints = 0
            Wait()
            Assert.Equal(0, paints)
            Mouse(s, "OnMouseUp", g.X, g.Y, MouseButtons.Right)
            paints = 0
            ' Changing TimeDistance alters what is shown. A nonzero count afterwards proves the
            ' Paint handler is live, so the earlier zero is meaningful.
            s.TimeDistance += 10
            Wait()
            Assert.True(paints > 0)
        End Using
    End Sub

    ''' <summary>Lets the control's repaint timer run a few times.</summary>
    Private Shared Sub Wait()
        ' Four 150 ms sleeps, each followed by Pump, give the repaint timer about 600 ms to fire.
        For i As Integer = 1 To 4
            Threading.Thread.Sleep(150)
            Pump()
        Next
    End Sub

    <Fact>
    Public Sub P013_J5_J6_OwnMoveScrollsAtTheEdgeAndKeepsToItsDay()
        Using f = Open(Of MultiSchedule.Form1)()
            Dim s = Schedule(f)
            Dim bar = s.Items(0).TimeBars(0)
            Dim pt = Inside(s, bar)
            ' The lead is the time between the bar's start and the grabbed point. After the move,
            ' the expected start is the pointer's time minus this lead.
            Dim lead = s.DateTimeAt(pt.X) - bar.Start
            Mouse(s, "OnMouseDown", pt.X, pt.Y)
            For i As Integer = 1 To 3
                ' The three moves land at SchedRight - 3, - 4 and - 5, keeping the pointer just
                ' inside the right edge so the control scrolls.
                Mouse(s, "OnMouseMove", s.SchedRight - 2 - i, pt.Y, MouseButtons.Left, 0)
            Next
            Mouse(s, "OnMouseUp", s.SchedRight - 5, pt.Y)
            Assert.True(s.SchedScrollValue > 0)
            ' The bar can only pass the end of the first schedule because the view scrolled.
            Assert.True(bar.Start > s.Schedules(0).End)
            ' the bar follows the pointer's time through the scroll
            Assert.InRange((s.DateTimeAt(s.SchedRight - 5) - lead - bar.Start).TotalMinutes, -30, 30)
            Find(Of CheckBox)(f, "checkboxClosedSchedules").Checked = True
            s.SchedScrollValue = 0
            Dim kept = s.Items(1).TimeBars(0)
            ' The day is the schedule whose Start to End range, inclusive at both ends, contains
            ' the booking's start.
            Dim day = s.Schedules.Cast(Of dbiScheduleObject)().First(Function(d) kept.Start >= d.Start AndAlso kept.Start <= d.End)
            pt = Inside(s, kept)
            ' HitBar returns a pair whose second item is the hit bar. This confirms the point
            ' lands on the booking before it is dragged.
            Assert.Same(kept, s.HitBar(pt).Item2)
            ' 400 px to the right would carry the booking past its day. End is expected to stop
            ' exactly at that day's End.
            Drag(s, pt, New Point(pt.X + 400, pt.Y))
            Assert.Equal(day.End, kept.End)
        End Using
    End Sub
End Class
