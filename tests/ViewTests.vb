' Issue 5: what the control shows of what it holds, as each part's window gives it.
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
            Assert.InRange(rows.Count, 2, 19)
            Assert.Equal(s.ListFont.Height + 30, rows(0).Value.Height)
            Assert.True(s.Controls.OfType(Of VScrollBar)().Single().Visible)
        End Using
    End Sub

    <Fact>
    Public Sub P005_BarsStandWhereTheirTimesPutThem()
        Using f = Open(Of dbiScheduleZoomInOut.Form1)()
            Dim s = Schedule(f)
            Dim r = BarAt(s, s.Items(3).TimeBars(0))
            Assert.Equal(s.SchedLeft + 8 * 60, r.Left)
            Assert.Equal(4 * 60, r.Width)
            Assert.Equal(s.Items(3).TimeBars(0), s.TimeBarsAt(New Point(r.Left + 5, r.Top + 2)).Single())
            Assert.Equal(Date.Today.AddHours(8), s.DateTimeAt(r.Left))
        End Using
    End Sub

    <Fact>
    Public Sub P002_J5_FlatCheckBoxesFollowTheBox()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            Dim complete As Integer = s.Columns.IndexOf(s.Columns.First(Function(c) c.DataType = Dbi.WinControl.enumDataType.Bool))
            Dim task = s.Items(0).Items(0)
            Find(Of CheckBox)(f, "checkBox3").Checked = False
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
            ClickAt(s, 20, r.Top + 3)
            Assert.True(task.Selected)
            Assert.Equal(Color.FromArgb(102, 172, 222).ToArgb(), s.BandColor(s.Schedules(0), task, 0).ToArgb())
            Find(Of CheckBox)(f, "checkBox4").Checked = False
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
            Assert.Equal(before - category.Items.Count, Shown(s))
            ClickAt(s, glyph.Left + 4, glyph.Top + 4)
            Assert.Equal(before, Shown(s))
        End Using
    End Sub

    <Fact>
    Public Sub P008_J2_HiddenScheduleTakesNoRoom()
        Using f = Open(Of dbiScheduleTimeDistance.Form1)()
            Dim s = Schedule(f)
            Assert.Equal({24 * 30, 25 * 24 * 48, 24 * 60}, s.Segments().Select(Function(g) g.Item3).ToArray())
            Find(Of CheckBox)(f, "checkBox2").Checked = False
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
            Assert.Equal({Color.MistyRose, Color.Lavender, Color.Linen}, s.Schedules.Select(Function(o) s.BandColor(o, row, 2)).ToArray())
            Assert.False(s.Items(3).Selected)
        End Using
    End Sub

    <Fact>
    Public Sub P021_J10_OwnScrollBarsScrollRowsAndTime()
        Using f = Open(Of dbiScheduleScrollbarOptions.Form1)()
            Dim s = Schedule(f)
            Dim v = s.Controls.OfType(Of VScrollBar)().Single()
            Mouse(v, "OnMouseDown", v.Width \ 2, v.Height - 5)
            Mouse(v, "OnMouseUp", v.Width \ 2, v.Height - 5)
            Assert.Equal("Item 2", s.RowBounds()(0).Key.Text)
            Dim h = s.Controls.OfType(Of HScrollBar)().First(Function(b) b.Left >= s.SchedLeft)
            Dim before = s.DateTimeAt(s.SchedLeft)
            Mouse(h, "OnMouseDown", h.Width - 5, h.Height \ 2)
            Mouse(h, "OnMouseUp", h.Width - 5, h.Height \ 2)
            Assert.True(s.DateTimeAt(s.SchedLeft) > before)
        End Using
    End Sub

    <Fact>
    Public Sub P023_J1_LinkedBarsAreAllOnScreen()
        Using f = Open(Of LinkNavigation.Form1)()
            Dim s = Schedule(f)
            For Each link As dbiLinkItem In s.Links
                Assert.False(BarAt(s, link.TimeBarFrom).IsEmpty)
                Assert.False(BarAt(s, link.TimeBarTo).IsEmpty)
            Next
        End Using
    End Sub
End Class
