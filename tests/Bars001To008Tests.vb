' Parts 001, 003, 008: bars under a person's mouse, with tips and the part's handlers.
Imports Dbi.WinControl.Schedule

''' <summary>
''' Each test opens one of the sample forms, drives its schedule control with simulated mouse,
''' keyboard and button input, and then checks both the data left in the rows and bars and the
''' control's internal tip, alignment and painting state.
''' </summary>
Public Class Bars001To008Tests
    ''' <summary>The tips BeforeToolTips gives while an action runs, as the part's handler left them.</summary>
    Private Shared Function Tips(s As dbiSchedule, action As Action) As List(Of BeforeToolTipsEventArgs)
        Dim seen As New List(Of BeforeToolTipsEventArgs)
        ' The delegate is kept in a variable because RemoveHandler must be given this same
        ' delegate to detach it. A second lambda would not match, and the handler would stay
        ' attached.
        Dim h As dbiSchedule.BeforeToolTipsEventHandler = Sub(o, e) seen.Add(e)
        AddHandler s.BeforeToolTips, h
        action()
        RemoveHandler s.BeforeToolTips, h
        Return seen
    End Function

    <Fact>
    Public Sub P001_J2_OneTipKindAtATime()
        Using f = Open(Of ToolTips.Form1)()
            Dim s = Schedule(f)
            Find(Of RadioButton)(f, "RadioButton3").Checked = True
            ' The array order is create, change, over, vertical scroll. Checking the third radio
            ' button must turn on the over-bar tip and leave the other three off.
            Assert.Equal({False, False, True, False}, {s.TipsOnCreateBar, s.TipsOnChangeBar, s.TipsOnOverBar, s.TipsOnVScroll})
        End Using
    End Sub

    <Fact>
    Public Sub P001_J3_DragOnARowCreatesABarWithTheCreateTip()
        Using f = Open(Of ToolTips.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items(1)
            ' The drag runs on the second row from 2:00 to 5:00. The last tip seen is the one
            ' shown at the end of the drag, and its text must contain " - ".
            Dim seen = Tips(s, Sub() Drag(s, At(s, row, Date.Today.AddHours(2)), At(s, row, Date.Today.AddHours(5))))
            Assert.Equal(enumTipsType.create, seen.Last().TipsType)
            Assert.Contains(" - ", seen.Last().Text)
            Dim bar = row.TimeBars.Single()
            Assert.Equal(Date.Today.AddHours(2), bar.Start)
            Assert.Equal(Date.Today.AddHours(5), bar.End)
            ' Once the drag ends, no tip may remain on screen.
            Assert.Null(s._tip)
        End Using
    End Sub

    <Fact>
    Public Sub P001_J4_MoveAndSizeWithTheChangeTip()
        Using f = Open(Of ToolTips.Form1)()
            Dim s = Schedule(f)
            Find(Of RadioButton)(f, "RadioButton2").Checked = True
            Dim bar As New dbiTimeBarItem(Date.Today.AddHours(2), Date.Today.AddHours(4))
            s.Items(0).TimeBars.Add(bar)
            ' The assertion below expects a 60-pixel move to shift the start by one hour, from
            ' 2:00 to 3:00. Every tip raised during the drag must be of the change kind.
            Dim seen = Tips(s, Sub() Drag(s, Inside(s, bar, 30), Inside(s, bar, 30 + 60)))
            Assert.Equal(Date.Today.AddHours(3), bar.Start)
            Assert.All(seen, Sub(t) Assert.Equal(enumTipsType.change, t.TipsType))
            Dim r = BarAt(s, bar)
            ' The grab point is the bar's last pixel column, where a drag resizes the bar instead
            ' of moving it. After the move the bar runs from 3:00 to 5:00, so 60 pixels more takes
            ' its end to 6:00.
            Drag(s, New Point(r.Right - 1, r.Top + 3), New Point(r.Right + 59, r.Top + 3))
            Assert.Equal(Date.Today.AddHours(6), bar.End)
        End Using
    End Sub

    <Fact>
    Public Sub P001_J5_HoverShowsTheOverTip()
        Using f = Open(Of ToolTips.Form1)()
            Dim s = Schedule(f)
            Find(Of RadioButton)(f, "RadioButton3").Checked = True
            Dim bar As New dbiTimeBarItem(Date.Today.AddHours(2), Date.Today.AddHours(4)) With {.Text = "Job"}
            s.Items(0).TimeBars.Add(bar)
            Dim pt = Inside(s, bar)
            ' A move with no button held is a hover. It must raise exactly one tip event, and the
            ' shown text must begin with the bar's text and a space.
            Dim seen = Tips(s, Sub() Mouse(s, "OnMouseMove", pt.X, pt.Y, MouseButtons.None, 0))
            Assert.Equal(enumTipsType.over, seen.Single().TipsType)
            Assert.StartsWith("Job ", s._tip.Text)
        End Using
    End Sub

    <Fact>
    Public Sub P001_J6_ThumbDragTipNamesTheRowScrolledTo()
        Using f = Open(Of ToolTips.Form1)()
            Dim s = Schedule(f)
            Find(Of RadioButton)(f, "RadioButton4").Checked = True
            Dim bar = s.Controls.OfType(Of VScrollBar)().Single()
            ' ScrollBar.OnScroll is protected, so it is called by reflection. This stands in for a
            ' thumb drag without real mouse input.
            Dim scroll = GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            ' A ThumbTrack to value 3 points at the fourth row, so the tip must name "Resource -
            ' 4".
            scroll.Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbTrack, 3)})
            Assert.Equal("Scroll list to Resource - 4", s._tip.Text)
            Using g = s.CreateGraphics()
                ' The tip must lie wholly to the left of the scroll bar.
                Assert.True(s.TipRect(g).Right <= bar.Left)
            End Using
            ' While the thumb is still tracking, the view does not move and the first shown row is
            ' still the first one. Only EndScroll scrolls the rows and clears the tip.
            Assert.Equal("Resource - 1", s.RowBounds()(0).Key.Text)
            scroll.Invoke(bar, {New ScrollEventArgs(ScrollEventType.EndScroll, 3)})
            Assert.Equal("Resource - 4", s.RowBounds()(0).Key.Text)
            Assert.Null(s._tip)
        End Using
    End Sub

    <Fact>
    Public Sub P001_J7_OverrideRestylesTheTip()
        Using f = Open(Of ToolTips.Form1)()
            Dim s = Schedule(f)
            Find(Of CheckBox)(f, "cbOverride").Checked = True
            Dim row = s.Items(1)
            ' The mouse goes down at 2:00 and then moves to 4:00 with the left button held. This
            ' starts a bar-creation drag, during which the form's override handler restyles the
            ' tip.
            Mouse(s, "OnMouseDown", At(s, row, Date.Today.AddHours(2)).X, At(s, row, Date.Today.AddHours(2)).Y)
            Mouse(s, "OnMouseMove", At(s, row, Date.Today.AddHours(4)).X, At(s, row, Date.Today.AddHours(4)).Y, MouseButtons.Left, 0)
            Assert.Equal("Overriden Tool Tip", s._tip.Text)
            Assert.Equal(ContentAlignment.MiddleCenter, s._tip.Align)
            Assert.Equal(Dbi.enumBorderType.Raised, s._tip.BorderType)
            Using g = s.CreateGraphics(), shown = Painted(s)
                Dim r = s.TipRect(g)
                ' The expected width is the measured text width, converted by CInt, plus 8 pixels.
                Assert.Equal(CInt(g.MeasureString("Overriden Tool Tip", s._tip.Font).Width) + 8, r.Width)
                ' The pixels at the left and right edges, at mid-height, must both have this
                ' colour. This shows that the restyled tip is painted across its full width.
                Assert.Equal(Color.FromArgb(0, 114, 198).ToArgb(), shown.GetPixel(r.Left, r.Top + r.Height \ 2).ToArgb())
                Assert.Equal(Color.FromArgb(0, 114, 198).ToArgb(), shown.GetPixel(r.Right - 1, r.Top + r.Height \ 2).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub P003_J9_J22_EnterLeaveAndBarsUnderThePointer()
        Using f = Open(Of dbiScheduleTimeBarOptions.Form1)()
            Dim s = Find(Of dbiSchedule)(f, "dbiSchedule1")
            ' The bar is scrolled into view first, so that the pixel position used to find it
            ' falls inside the control.
            ScrollTo(s, s.Items(1).TimeBars(0).Start)
            Dim pt = Inside(s, s.Items(1).TimeBars(0))
            Mouse(s, "OnMouseMove", pt.X, pt.Y, MouseButtons.None, 0)
            Assert.Equal("Entered TimeBar", Find(Of Label)(f, "lblTBEnterLeave").Text)
            ' Moving 60 pixels straight down takes the pointer off the bar and must raise the
            ' leave event.
            Mouse(s, "OnMouseMove", pt.X, pt.Y + 60, MouseButtons.None, 0)
            Assert.Equal("Left TimeBar", Find(Of Label)(f, "lblTBEnterLeave").Text)
            Find(Of TabControl)(f, "tabControl1").SelectedIndex = 3
            Pump()
            Dim s4 = Find(Of dbiSchedule)(f, "dbiSchedule4")
            ScrollTo(s4, s4.Items(1).TimeBars(1).Start)
            ' Offset 3 inside the second bar lands where it overlaps the first bar of that row, so
            ' the label must count two bars.
            Dim overlap = Inside(s4, s4.Items(1).TimeBars(1), 3)
            Mouse(s4, "OnMouseMove", overlap.X, overlap.Y, MouseButtons.None, 0)
            Assert.Equal("Number of TimeBars under mouse: 2", Find(Of Label)(f, "lblTimeBarsAt").Text)
        End Using
    End Sub

    <Fact>
    Public Sub P003_J10_ShiftDragCopiesTheBar()
        Using f = Open(Of dbiScheduleTimeBarOptions.Form1)()
            Dim s = Find(Of dbiSchedule)(f, "dbiSchedule1")
            Dim row = s.Items(1)
            Dim bar = row.TimeBars(0)
            Dim start = bar.Start
            ScrollTo(s, start)
            Hold(s, Keys.Shift)
            ' The drag distance is the pixel width of 12 hours, taken from XOf. With Shift held,
            ' the original bar must stay put, and a copy with the same text is appended starting
            ' 12 hours later.
            Drag(s, Inside(s, bar, 20), Inside(s, bar, 20 + s.XOf(start.AddHours(12)).Value - s.XOf(start).Value))
            Hold(s, Keys.None)
            Assert.Equal(2, row.TimeBars.Count)
            Assert.Equal(start, bar.Start)
            Assert.Equal(start.AddHours(12), row.TimeBars(1).Start)
            Assert.Equal(bar.Text, row.TimeBars(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub P003_J11_MovedBarKeepsItsLink()
        Using f = Open(Of dbiScheduleTimeBarOptions.Form1)()
            Find(Of TabControl)(f, "tabControl1").SelectedIndex = 1
            Pump()
            Dim s = Find(Of dbiSchedule)(f, "dbiSchedule2")
            Dim bar = s.Links(0).TimeBarTo
            ScrollTo(s, bar.Start)
            Dim target = s.Items(2)
            ' The bar is dragged straight down to 5 pixels below the top of the third row. The
            ' link must still point at the same bar object and must still yield drawable points.
            Drag(s, Inside(s, bar), New Point(Inside(s, bar).X, RowRect(s, target).Top + 5))
            Assert.Same(target, s.NodeFromTimeBar(bar))
            Assert.Same(bar, s.Links(0).TimeBarTo)
            Assert.NotNull(s.LinkPoints(s.Links(0), s.RowBounds()))
        End Using
    End Sub

    <Fact>
    Public Sub P003_J21_ToggleWhichBarIsInFront()
        Using f = Open(Of dbiScheduleTimeBarOptions.Form1)()
            Find(Of TabControl)(f, "tabControl1").SelectedIndex = 3
            Pump()
            Dim s = Find(Of dbiSchedule)(f, "dbiSchedule4")
            Dim first = s.Items(1).TimeBars(0), second = s.Items(1).TimeBars(1)
            ' The button sends one bar behind the other, so index 0 becomes the other bar.
            ' Clicking twice restores the first order.
            Click(f, "btnToBack")
            Assert.Same(second, s.Items(1).TimeBars(0))
            Click(f, "btnToBack")
            Assert.Same(first, s.Items(1).TimeBars(0))
        End Using
    End Sub

    <Fact>
    Public Sub P003_J23_AlignmentLinesWhileDragging()
        Using f = Open(Of dbiScheduleTimeBarOptions.Form1)()
            Find(Of TabControl)(f, "tabControl1").SelectedIndex = 4
            Pump()
            Dim s = Find(Of dbiSchedule)(f, "dbiSchedule5")
            Dim moveMe = s.Items.Cast(Of dbiScheduleItem).SelectMany(Function(r) r.TimeBars).First(Function(b) b.Text = "Move Me")
            Dim sizeMe = s.Items.Cast(Of dbiScheduleItem).SelectMany(Function(r) r.TimeBars).First(Function(b) b.Text = "Size Me")
            ScrollTo(s, moveMe.Start)
            ' The bar to move is shifted right 300 pixels at a time until the target start lies
            ' within 300 pixels. The view is scrolled after each shift so the final drag stays on
            ' screen.
            While s.XOf(sizeMe.Start).Value - s.XOf(moveMe.Start).Value > 300
                Dim p = Inside(s, moveMe, 20)
                Drag(s, p, New Point(p.X + 300, p.Y))
                ScrollTo(s, moveMe.Start)
            End While
            Dim from = Inside(s, moveMe, 20)
            ' The shift places the moved bar's left edge 2 pixels past the target's start. The
            ' test expects an alignment line at that x while dragging, and the start snapped onto
            ' it on release.
            Dim shift = s.XOf(sizeMe.Start).Value - BarAt(s, moveMe).Left + 2
            Mouse(s, "OnMouseDown", from.X, from.Y)
            Mouse(s, "OnMouseMove", from.X + shift, from.Y, MouseButtons.Left, 0)
            ' The check is made between mouse-down and mouse-up, while the alignment lines are
            ' still held.
            Assert.Contains(s.XOf(sizeMe.Start).Value, s._alignX)
            Mouse(s, "OnMouseUp", from.X + shift, from.Y)
            Assert.Equal(sizeMe.Start, moveMe.Start)
        End Using
    End Sub

    <Fact>
    Public Sub P008_J4_DrawnBarsOverlapMarked()
        Using f = Open(Of dbiScheduleTimeDistance.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items(0)
            ' These drags draw two bars, one from 2:00 to 6:00 and one from 12:00 to 16:00.
            Drag(s, At(s, row, Date.Today.AddHours(2)), At(s, row, Date.Today.AddHours(6)))
            Drag(s, At(s, row, Date.Today.AddHours(12)), At(s, row, Date.Today.AddHours(16)))
            Dim second = row.TimeBars(1)
            ' The second bar is moved left by the pixel width of 8 hours, from 12:00 to 4:00. It
            ' now overlaps the first bar between 4:00 and 6:00.
            Drag(s, Inside(s, second, 20), New Point(Inside(s, second, 20).X - s.XOf(Date.Today.AddHours(8)).Value + s.XOf(Date.Today).Value, Inside(s, second).Y))
            Assert.Equal(Date.Today.AddHours(4), second.Start)
            Using img As Bitmap = s.RenderImage(False, False, 0)
                ' The pixel at 5:00, 3 pixels above the row's bottom, lies in that overlap and
                ' must carry the overlap mark's colour.
                Assert.Equal(Color.MediumVioletRed.ToArgb(), img.GetPixel(s.XOf(Date.Today.AddHours(5)).Value, RowRect(s, row).Bottom - 3).ToArgb())
            End Using
        End Using
    End Sub
End Class
