' What the control shows of what it holds, as each part's window gives it.
Imports Dbi.WinControl.Schedule

Public Class ViewTests
    Private Shared Function Shown(s As dbiSchedule) As Integer
        Return s.VisibleRows().Count
    End Function

    <Fact>
    Public Sub P001_TwentyTallRowsNeedTheVerticalScrollBar()
        Using f = Open(Of ToolTips.Form1)()
            Dim s = Schedule(f)
            Dim rows = s.RowBounds()
            ' More than one row shows but not all, which fits the visible vertical bar asserted
            ' below.
            Assert.InRange(rows.Count, 2, 19)
            ' Rows are the list font's height plus 30 px.
            Assert.Equal(s.ListFont.Height + 30, rows(0).Value.Height)
            Assert.True(s.Controls.OfType(Of VScrollBar)().Single().Visible)
        End Using
    End Sub

    <Fact>
    Public Sub P005_BarsStandWhereTheirTimesPutThem()
        Using f = Open(Of dbiScheduleZoomInOut.Form1)()
            Dim s = Schedule(f)
            s.VertScrollValue = 3
            Dim r = BarAt(s, s.Items(3).TimeBars(0))
            ' The bar starts 8 x 60 = 480 px into the schedule and is 4 x 60 = 240 px wide, and
            ' DateTimeAt maps its left edge back to 08:00.
            Assert.Equal(s.SchedLeft + 8 * 60, r.Left)
            Assert.Equal(4 * 60, r.Width)
            ' A point 5 px in and 2 px down from the bar's corner hits only that bar.
            Assert.Equal(s.Items(3).TimeBars(0), s.TimeBarsAt(New Point(r.Left + 5, r.Top + 2)).Single())
            Assert.Equal(Date.Today.AddHours(8), s.DateTimeAt(r.Left))
            Using shown = Painted(s)
                ' The pixel 3 px in from the right edge and 3 px below the band top is in the
                ' ruler title's back colour.
                Assert.Equal(s.RulerTitleBackColor.ToArgb(), shown.GetPixel(s.SchedRight - 3, s.TopBand + 3).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub P002_J1_NotesHeaderTextThenItsImage()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            Dim notes As Integer = s.Columns.Count - 1
            ' The last column's header line sits below the band top and, when the title is shown,
            ' below the title.
            Dim y As Integer = s.TopBand + If(s.DisplayTitle, s.TitleHeight, 0)
            Dim text As New List(Of Integer), image As New List(Of Integer)
            Using shown = Painted(s)
                ' Scans the header cell inset by 2 px on each side. Dark pixels with brightness
                ' under 0.4 count as text, and pure white ones count as image.
                For x As Integer = s.ColumnLeft(notes) + 2 To s.ColumnLeft(notes) + s.ColumnWidth(notes) - 2
                    For dy As Integer = 2 To s.HeaderLineHeight - 3
                        Dim c As Color = shown.GetPixel(x, y + dy)
                        If c.GetBrightness() < 0.4 Then text.Add(x)
                        If c.ToArgb() = Color.White.ToArgb() Then image.Add(x)
                    Next
                Next
            End Using
            Assert.NotEmpty(text)
            Assert.NotEmpty(image)
            ' Every text pixel lies left of every image pixel.
            Assert.True(text.Max() < image.Min())
        End Using
    End Sub

    <Fact>
    Public Sub P002_J5_FlatCheckBoxesFollowTheBox()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            ' The first column of Bool type holds the check boxes.
            Dim complete As Integer = s.Columns.IndexOf(s.Columns.First(Function(c) c.DataType = Dbi.WinControl.enumDataType.Bool))
            Dim task = s.Items(0).Items(0)
            Find(Of CheckBox)(f, "checkBox3").Checked = False
            ' Unticking checkBox3 adds the Flat flag to the cell's check state, and ticking it
            ' removes the flag again.
            Assert.True((s.CheckState(task, complete) And ButtonState.Flat) = ButtonState.Flat)
            Find(Of CheckBox)(f, "checkBox3").Checked = True
            Assert.False((s.CheckState(task, complete) And ButtonState.Flat) = ButtonState.Flat)
        End Using
    End Sub

    <Fact>
    Public Sub P002_J6_SelectedBandReachesIntoTheSchedule()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            Dim task = s.Items(0).Items(1)
            Dim r = RowRect(s, task)
            ' A click at x = 20 falls in the list part of the row and selects it.
            ClickAt(s, 20, r.Top + 3)
            Assert.True(task.Selected)
            Assert.Equal(Color.FromArgb(102, 172, 222).ToArgb(), s.BandColor(s.Schedules(0), task, 0).ToArgb())
            Find(Of CheckBox)(f, "checkBox4").Checked = False
            ' With checkBox4 off, the selected row's band colour at column 0 equals that of the
            ' unselected fourth row.
            Assert.Equal(s.BandColor(s.Schedules(0), s.Items(0).Items(3), 0), s.BandColor(s.Schedules(0), task, 0))
        End Using
    End Sub

    <Fact>
    Public Sub P002_J7_GlyphCollapsesInEveryStyle()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            Find(Of RadioButton)(f, "radioButton2").Checked = True
            Dim category = s.Items(0)
            Dim before = Shown(s)
            Dim glyph = s.GlyphRect(category, RowRect(s, category))
            ClickAt(s, glyph.Left + 4, glyph.Top + 4)
            ' Collapsing the category lowers the visible row count by exactly its child count, and
            ' a second click restores it.
            Assert.Equal(before - category.Items.Count, Shown(s))
            ClickAt(s, glyph.Left + 4, glyph.Top + 4)
            Assert.Equal(before, Shown(s))
        End Using
    End Sub

    <Fact>
    Public Sub P008_J2_HiddenScheduleTakesNoRoom()
        Using f = Open(Of dbiScheduleTimeDistance.Form1)()
            Dim s = Schedule(f)
            ' Item3 holds the segment widths of the three schedules: 720, 28800 and 1440 px.
            Assert.Equal({24 * 30, 25 * 24 * 48, 24 * 60}, s.Segments().Select(Function(g) g.Item3).ToArray())
            Find(Of CheckBox)(f, "checkBox2").Checked = False
            ' Hiding the second schedule leaves two segments at offsets 0 and 720, so the third
            ' starts where the first ends.
            Assert.Equal({0, 24 * 30}, s.Segments().Select(Function(g) g.Item2).ToArray())
            Find(Of CheckBox)(f, "checkBox2").Checked = True
            Assert.Equal(3, s.Segments().Count)
        End Using
    End Sub

    <Fact>
    Public Sub P008_J3_SelectedRowInEachSchedulesColour()
        Using f = Open(Of dbiScheduleTimeDistance.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items(2)
            ClickAt(s, s.SchedLeft + 10, RowRect(s, row).Top + 3)
            Assert.True(row.Selected)
            ' Clicking in the schedule area selects the row, and each schedule gives it its own
            ' band colour at column 2.
            Assert.Equal({Color.MistyRose, Color.Lavender, Color.Linen}, s.Schedules.Select(Function(o) s.BandColor(o, row, 2)).ToArray())
            ' Only the clicked row is selected, and its neighbour stays unselected.
            Assert.False(s.Items(3).Selected)
        End Using
    End Sub

    <Fact>
    Public Sub P021_J10_OwnScrollBarsScrollRowsAndTime()
        Using f = Open(Of dbiScheduleScrollbarOptions.Form1)()
            Dim s = Schedule(f)
            Dim v = s.Controls.OfType(Of VScrollBar)().Single()
            ' A press 5 px above the bottom of the vertical bar scrolls the rows so the first one
            ' shown is Item 2.
            Mouse(v, "OnMouseDown", v.Width \ 2, v.Height - 5)
            Mouse(v, "OnMouseUp", v.Width \ 2, v.Height - 5)
            Assert.Equal("Item 2", s.RowBounds()(0).Key.Text)
            ' Of the horizontal bars, this picks the one lying under the schedule area, not under
            ' the list.
            Dim h = s.Controls.OfType(Of HScrollBar)().First(Function(b) b.Left >= s.SchedLeft)
            Dim before = s.DateTimeAt(s.SchedLeft)
            Mouse(h, "OnMouseDown", h.Width - 5, h.Height \ 2)
            Mouse(h, "OnMouseUp", h.Width - 5, h.Height \ 2)
            ' Pressing near its right end makes the time at the schedule's left edge later.
            Assert.True(s.DateTimeAt(s.SchedLeft) > before)
        End Using
    End Sub

    <Fact>
    Public Sub P023_J1_LinkedBarsAreAllOnScreen()
        Using f = Open(Of LinkNavigation.Form1)()
            Dim s = Schedule(f)
            For Each link As dbiLinkItem In s.Links
                ' Both ends of every link must have a non-empty on-screen rectangle.
                Assert.False(BarAt(s, link.TimeBarFrom).IsEmpty)
                Assert.False(BarAt(s, link.TimeBarTo).IsEmpty)
            Next
        End Using
    End Sub
    ''' <summary>
    ''' The view half of every part's J1: the rows stand one under the other from the top of the
    ''' row area, each bar on screen inside its row from its start to its end, and the vertical
    ''' scroll bar is there exactly when the rows do not fit.
    ''' </summary>
    <Theory>
    <InlineData(GetType(ToolTips.Form1))>
    <InlineData(GetType(dbiScheduleListFeatures.Form1))>
    <InlineData(GetType(dbiScheduleTimeBarOptions.Form1))>
    <InlineData(GetType(dbiScheduleListConditionalEditing.Form1))>
    <InlineData(GetType(dbiScheduleZoomInOut.Form1))>
    <InlineData(GetType(dbiScheduleListEditNavigation.Form1))>
    <InlineData(GetType(dbiScheduleListGuide.Form1))>
    <InlineData(GetType(dbiScheduleTimeDistance.Form1))>
    <InlineData(GetType(dbiScheduleUserDrawnSchedule.Form1))>
    <InlineData(GetType(dbiScheduleUserDrawnList.Form1))>
    <InlineData(GetType(dbiScheduleReporting.formMain))>
    <InlineData(GetType(MultiSchedule.Form1))>
    <InlineData(GetType(TimeTypes.Form1))>
    <InlineData(GetType(dbiScheduleListEditing.Form1))>
    <InlineData(GetType(Guidelines.Form1))>
    <InlineData(GetType(UndoRedoHistory.Form1))>
    <InlineData(GetType(dbiScheduleListCustomControls.Form1))>
    <InlineData(GetType(EditModes.Form1))>
    <InlineData(GetType(ScheduleColors.Form1))>
    <InlineData(GetType(dbiScheduleScrollbarOptions.Form1))>
    <InlineData(GetType(dbiScheduleStyling.Form1))>
    <InlineData(GetType(LinkNavigation.Form1))>
    Public Sub J1_WhatLoadBuiltIsLaidOut(form As Type)
        ' Each form type is created and shown fresh, and it is disposed in Finally even when an
        ' assertion fails.
        Dim f As Form = CType(Activator.CreateInstance(form), Form)
        Try
            f.Show()
            Pump()
            Dim s = Schedule(f)
            s.Refresh()
            Dim rows = s.RowBounds()
            Assert.NotEmpty(rows)
            Dim y = s.RowsTop
            For Each r In rows
                ' Rows must be contiguous: each begins where the previous one ended, starting at
                ' RowsTop, with the height RowHeight gives.
                Assert.Equal(y, r.Value.Top)
                Assert.Equal(s.RowHeight(r.Key), r.Value.Height)
                y += r.Value.Height
                Dim item = TryCast(r.Key, dbiScheduleItem)
                ' Rows that are not a dbiScheduleItem have no bars and give an empty list.
                For Each bar As dbiTimeBarItem In If(item Is Nothing, New List(Of dbiTimeBarItem), item.TimeBars.ToList())
                    Dim x1 = s.XOf(bar.Start), x2 = s.XOf(bar.End)
                    ' Hidden bars and bars with either end off the time scale, where XOf gives no
                    ' value, are skipped.
                    If Not bar.Visible OrElse Not x1.HasValue OrElse Not x2.HasValue Then Continue For
                    Dim b = s.BarRect(bar, r.Value)
                    Assert.Equal(x1.Value, b.Left)
                    ' The width is the pixel span with a 1 px minimum. For example, a bar from x
                    ' 300 to 300 is 1 px wide.
                    Assert.Equal(Math.Max(1, x2.Value - x1.Value), b.Width)
                    Assert.True(b.Top >= r.Value.Top AndAlso b.Bottom <= r.Value.Bottom)
                Next
            Next
            Dim total = s.VisibleRows().Sum(Function(n) s.RowHeight(n))
            Dim vbar = s.Controls.OfType(Of VScrollBar)().Single()
            ' Only in Normal view, the bar is visible exactly when the visible rows' heights
            ' together exceed the row area. For example, 12 rows of 30 px (360 px) in a 300 px
            ' area need the bar.
            If s.VertScrollViewType = enumVertScrollViewType.Normal Then Assert.Equal(total > s.RowsBottom - s.RowsTop, vbar.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
