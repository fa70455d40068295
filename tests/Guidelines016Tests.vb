' Part 016: guidelines inserted, dragged, edited and removed by mouse, and bars snapping to them.
Imports Dbi.WinControl.Schedule

Public Class Guidelines016Tests
    Implements IDisposable
    Private ReadOnly f As Guidelines.Form1 = Open(Of Guidelines.Form1)()
    Private ReadOnly s As dbiSchedule = Schedule(f)
    ''' <summary>
    ''' The guideline collection is kept so the tests can watch it grow, shrink and change after
    ''' mouse actions.
    ''' </summary>
    Private ReadOnly lines As Dbi.dbiCollection(Of dbiGuideLine) = s.Schedules(0).GuideLines

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Hour(h As Double) As Date
        Return s.Schedules(0).Start.AddHours(h)
    End Function

    Private Sub Mode(name As String)
        Find(Of RadioButton)(f, name).Checked = True
        Pump()
    End Sub

    ''' <summary>A point on the schedule at a time, on a row with no bars.</summary>
    Private Function Free(h As Double) As Point
        ' The view is scrolled so that h - 2 hours (never before hour 0) is at its left edge
        ' before the point is taken on row 0.
        ScrollTo(s, Hour(Math.Max(0, h - 2)))
        Return At(s, s.Items(0), Hour(h))
    End Function

    <Fact>
    Public Sub J2_J3_GuidelineModeClickInsertsAndResetsToEdit()
        Mode("optGuidelines")
        Assert.Equal(enumEditMode.Guideline, s.EditMode)
        Find(Of CheckBox)(f, "chkReset").Checked = True
        Dim pt = Free(8)
        ClickAt(s, pt.X, pt.Y)
        ' The insert adds a fourth line at index 3, at 8:00, with a width from 0 to 15.
        Assert.Equal(4, lines.Count)
        Assert.Equal(Hour(8), lines(3).LineTime)
        Assert.InRange(lines(3).Width, 0, 15)
        ' With chkReset checked, the mode returns to Edit after the insert and the Edit radio
        ' follows.
        Assert.Equal(enumEditMode.Edit, s.EditMode)
        Assert.True(Find(Of RadioButton)(f, "optEdit").Checked)
    End Sub

    <Fact>
    Public Sub J4_J5_DragMovesAGuidelineAndOffTheScheduleRemovesIt()
        Mode("optGuidelines")
        Dim moved As New List(Of Date)
        AddHandler s.GuideLineMove, Sub(o, e) moved.Add(e.LineTime)
        Dim line = lines(2)
        Dim from = Free(10.5)
        Drag(s, from, At(s, s.Items(0), Hour(12)))
        Assert.Equal(Hour(12), line.LineTime)
        Assert.Equal(Hour(12), moved.Last())
        Dim removed As Integer = 0
        AddHandler s.AfterGuideLineRemoved, Sub(o, e) removed += 1
        ' Dropping the line at x = 10 removes it from the collection, and AfterGuideLineRemoved
        ' fires exactly once.
        Drag(s, At(s, s.Items(0), Hour(12)), New Point(10, RowRect(s, s.Items(0)).Top))
        Assert.DoesNotContain(line, lines)
        Assert.Equal(1, removed)
    End Sub

    <Fact>
    Public Sub J6_J9_RightClickMenuLocksTheLine()
        Dim menu = Member(Of ContextMenuStrip)(f, "ContextMenuStrip1")
        Dim pt = Free(4 + 8 / 60)
        ClickAt(s, pt.X, pt.Y, MouseButtons.Right)
        Assert.True(menu.Visible)
        Dim lockItem = CType(menu.Items(2), ToolStripMenuItem)
        Assert.False(lockItem.Checked)
        lockItem.PerformClick()
        Assert.True(lines(1).Locked)
        menu.Close()
        Mode("optGuidelines")
        ' The locked line ignores the drag toward 7:00 and stays at 4:08.
        Drag(s, At(s, s.Items(0), lines(1).LineTime), At(s, s.Items(0), Hour(7)))
        Assert.Equal(Hour(4 + 8 / 60), lines(1).LineTime)
    End Sub

    <Fact>
    Public Sub J7_EditDialogWritesBack()
        Dim pt = Free(2.1)
        ClickAt(s, pt.X, pt.Y, MouseButtons.Right)
        Dim menu = Member(Of ContextMenuStrip)(f, "ContextMenuStrip1")
        WhileModal(Sub() menu.Items(0).PerformClick(), Sub(dlg)
                                                           Assert.Equal("Light Gray", Member(Of ComboBox)(dlg, "cmbColor").Text)
                                                           Member(Of ComboBox)(dlg, "cmbColor").Text = "Green"
                                                           Member(Of NumericUpDown)(dlg, "NumericUpDownWidth").Value = 3
                                                           Member(Of Button)(dlg, "OK_Button").PerformClick()
                                                       End Sub)
        Assert.Equal(Color.Green, lines(0).LineColor)
        Assert.Equal(3, lines(0).Width)
    End Sub

    <Fact>
    Public Sub J8_J10_RemoveOneThenAll()
        Dim pt = Free(10.5)
        ClickAt(s, pt.X, pt.Y, MouseButtons.Right)
        ' The second menu item removes the line at 10:30, leaving two. The clear button then
        ' removes the rest.
        Member(Of ContextMenuStrip)(f, "ContextMenuStrip1").Items(1).PerformClick()
        Assert.Equal(2, lines.Count)
        Click(f, "ButtonClearGuidelines")
        Assert.Equal(0, lines.Count)
    End Sub

    <Fact>
    Public Sub J11_J16_DrawnBarTakesItsTimesAsTextAndSnapsToAGuideline()
        ' With the distance at index 9, the 60 px move below equals one hour (10:30 to 11:30).
        Find(Of ComboBox)(f, "cmbDistance").SelectedIndex = 9
        Dim row = s.Items(0)
        Dim a = Free(10.5)
        ' The drag starts 8 px before 10:30, yet Start is 10:30, so the new bar snaps to the
        ' guideline there. Its text becomes "start - end".
        Drag(s, New Point(a.X - 8, a.Y), At(s, row, Hour(13)))
        Dim bar = row.TimeBars.Single()
        Assert.Equal(Hour(10.5), bar.Start)
        Assert.Equal(Hour(10.5).ToShortTimeString() & " - " & Hour(13).ToShortTimeString(), bar.Text)
        Dim p = Inside(s, bar, 20)
        Drag(s, p, New Point(p.X + 60, p.Y))
        Assert.Equal(Hour(11.5), bar.Start)
        Assert.StartsWith(Hour(11.5).ToShortTimeString(), bar.Text)
    End Sub

    <Fact>
    Public Sub J12_J13_J14_CtrlClickSelectsThenAlignToGuidelines()
        Dim b3 = s.Items(2).TimeBars(0), b6 = s.Items(5).TimeBars(0)
        ScrollTo(s, Hour(2))
        Dim p3 = Inside(s, b3, 40), p6 = Inside(s, b6, 40)
        ClickAt(s, p3.X, p3.Y)
        ' Holding Control during the second click adds that bar to the selection instead of
        ' replacing it.
        Hold(s, Keys.Control)
        ClickAt(s, p6.X, p6.Y)
        Hold(s, Keys.None)
        Assert.Equal(2, s.SelectedTimeBars.Count)
        Click(f, "ButtonAlignTBLeft")
        ' Align left puts both starts on the 2.1 h guideline. Align right then ends b6 on the 4:08
        ' guideline.
        Assert.Equal({Hour(2.1), Hour(2.1)}, {b3.Start, b6.Start})
        Click(f, "ButtonAlignTBRight")
        Assert.Equal(Hour(4 + 8 / 60), b6.End)
    End Sub

    <Fact>
    Public Sub J15_VerticalMovesOnlyWhenAllowed()
        Dim bar = s.Items(2).TimeBars(0)
        ScrollTo(s, Hour(2))
        ' With vertical moves off the bar stays in row 2. Once allowed, the same drag puts it in
        ' row 0.
        Find(Of CheckBox)(f, "chkVertical").Checked = False
        Dim p = Inside(s, bar, 40)
        Drag(s, p, New Point(p.X, RowRect(s, s.Items(0)).Top + 5))
        Assert.Same(s.Items(2), s.NodeFromTimeBar(bar))
        Find(Of CheckBox)(f, "chkVertical").Checked = True
        p = Inside(s, bar, 40)
        Drag(s, p, New Point(p.X, RowRect(s, s.Items(0)).Top + 5))
        Assert.Same(s.Items(0), s.NodeFromTimeBar(bar))
    End Sub

    <Fact>
    Public Sub J17_GuidelinesBehindOrOverTheBars()
        Find(Of RadioButton)(f, "radioButtonOverTimeBars").Checked = True
        Assert.Equal(enumGuideLinePosition.Over, s.GuideLinePosition)
        Dim bar = s.Items(2).TimeBars(0)
        lines(1).LineTime = bar.Start.AddHours(1)
        lines(1).Width = 3
        ScrollTo(s, Hour(2))
        Dim x = s.XOf(lines(1).LineTime).Value
        Dim y = Inside(s, bar).Y
        Using img As Bitmap = s.RenderImage(False, False, 0)
            Assert.Equal(Color.Blue.ToArgb(), img.GetPixel(x, y).ToArgb())
        End Using
        Find(Of RadioButton)(f, "radioButtonBehindTimeBars").Checked = True
        Using img As Bitmap = s.RenderImage(False, False, 0)
            Assert.NotEqual(Color.Blue.ToArgb(), img.GetPixel(x, y).ToArgb())
        End Using
    End Sub
End Class
