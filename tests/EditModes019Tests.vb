' Part 019: the edit modes by mouse, the toolbar, cursors, restrictions and the ruler guide.
Imports Dbi.WinControl.Schedule

''' <summary>
''' xUnit builds a new instance for each test, so every test gets a fresh form from the field
''' initialisers. Dispose closes that form.
''' </summary>
Public Class EditModes019Tests
    Implements IDisposable
    Private ReadOnly f As EditModes.Form1 = Open(Of EditModes.Form1)()
    Private ReadOnly s As dbiSchedule = Schedule(f)

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Day(d As Double) As Date
        ' Days are offsets from the first schedule's start, and fractions are allowed: Day(1.5) is
        ' 36 hours after it.
        Return s.Schedules(0).Start.AddDays(d)
    End Function

    <Fact>
    Public Sub J2_J3_EditModeCreatesMovesAndSizes()
        ' Erase is checked first, so choosing Edit afterwards changes the selection.
        Check(f, "optErase")
        Check(f, "optEdit")
        Assert.Equal(enumEditMode.Edit, s.EditMode)
        Assert.StartsWith("The Edit mode", Find(Of Label)(f, "lblDesc").Text)
        Drag(s, At(s, s.Items(0), Day(1)), At(s, s.Items(0), Day(3)))
        Dim bar = s.Items(0).TimeBars.Single()
        Dim p = Inside(s, bar, 30)
        ' 60 px equals one day here. The drawn bar, Day(1) to Day(3), moves to Day(2) to Day(4).
        ' The edge drag from r.Right - 1 to r.Right + 59 adds another 60 px, so End becomes
        ' Day(5).
        Drag(s, p, New Point(p.X + 60, p.Y))
        Assert.Equal(Day(2), bar.Start)
        Dim r = BarAt(s, bar)
        Drag(s, New Point(r.Right - 1, r.Top + 3), New Point(r.Right + 59, r.Top + 3))
        Assert.Equal(Day(5), bar.End)
    End Sub

    <Fact>
    Public Sub J4_EraseModeRemovesTheBar()
        Check(f, "optErase")
        Dim bar = s.Items(1).TimeBars(0)
        ' In Erase mode a single click on a bar removes it.
        ClickAt(s, Inside(s, bar).X, Inside(s, bar).Y)
        Assert.Empty(s.Items(1).TimeBars)
    End Sub

    <Fact>
    Public Sub J5_RubberBandThenTheGroupMoves()
        Check(f, "optSelect")
        Dim a = s.Items(1).TimeBars(0), b = s.Items(4).TimeBars(0)
        ' The band runs from Day(1.5) at row 1's top to Day(4) at row 4's bottom. It takes in both
        ' bars, and they are listed in row order.
        Drag(s, New Point(s.XOf(Day(1.5)).Value, RowRect(s, s.Items(1)).Top + 2), New Point(s.XOf(Day(4)).Value, RowRect(s, s.Items(4)).Bottom - 2))
        Assert.Equal({a, b}, s.SelectedTimeBars.ToArray())
        Dim p = Inside(s, a, 30)
        ' Moving one selected bar moves the group by one day each. A goes from Day(2) to Day(3)
        ' and b from Day(3) to Day(4).
        Drag(s, p, New Point(p.X + 60, p.Y))
        Assert.Equal({Day(3), Day(4)}, {a.Start, b.Start})
    End Sub

    <Fact>
    Public Sub J6_J7_LinkThenUnlink()
        Check(f, "optConnect")
        Dim a = s.Items(1).TimeBars(0), b = s.Items(4).TimeBars(0)
        ' Dragging from a to b makes a link from a to b. The unlink drag below runs the other way
        ' and still removes it.
        Drag(s, Inside(s, a), Inside(s, b))
        Dim link = s.Links.Single()
        Assert.Same(a, link.TimeBarFrom)
        Assert.Same(b, link.TimeBarTo)
        Check(f, "optUnlink")
        Drag(s, Inside(s, b), Inside(s, a))
        Assert.Empty(s.Links)
    End Sub

    <Fact>
    Public Sub J8_SplitInTwoAlike()
        Check(f, "optSplit")
        Dim row = s.Items(4)
        Dim bar = row.TimeBars(0)
        ' The click at Day(5) splits the Day(3) to Day(8) bar. The original keeps Day(3) to
        ' Day(5), and a second bar covers Day(5) to Day(8).
        ClickAt(s, s.XOf(Day(5)).Value, Inside(s, bar).Y)
        Assert.Equal(2, row.TimeBars.Count)
        Assert.Equal({Day(3), Day(5)}, {bar.Start, bar.End})
        Assert.Equal({Day(5), Day(8)}, {row.TimeBars(1).Start, row.TimeBars(1).End})
    End Sub

    <Fact>
    Public Sub J9_GuidelineModeAddsMovesAndRemovesAndBarsSnap()
        Check(f, "optGuidelines")
        Dim y = RowRect(s, s.Items(3)).Top + 5
        ClickAt(s, s.XOf(Day(10)).Value, y)
        Dim line = s.Schedules(0).GuideLines.Single()
        Drag(s, New Point(s.XOf(Day(10)).Value, y), New Point(s.XOf(Day(11)).Value, y))
        Assert.Equal(Day(11), line.LineTime)
        Check(f, "optEdit")
        Dim bar = s.Items(1).TimeBars(0)
        Dim p = Inside(s, bar, 30)
        ' The x offset puts the bar's left edge 3 px before the guideline at Day(11). Start is
        ' expected to snap onto Day(11).
        Drag(s, p, New Point(p.X + s.XOf(Day(11)).Value - BarAt(s, bar).Left - 3, p.Y))
        Assert.Equal(Day(11), bar.Start)
        Check(f, "optGuidelines")
        ' Dragging the guideline out to x = 5 takes it off the schedule and removes it.
        Drag(s, New Point(s.XOf(Day(11)).Value, y), New Point(5, y))
        Assert.Empty(s.Schedules(0).GuideLines)
    End Sub

    <Fact>
    Public Sub J10_ReadOnlyRowAndBarResist()
        ' This row and its bar resist all three edits. A new draw adds nothing, a move leaves
        ' Start at Day(1), and Erase leaves the bar in place.
        Dim row = s.Items(5)
        Dim bar = row.TimeBars.Single()
        Drag(s, At(s, row, Day(10)), At(s, row, Day(12)))
        Assert.Single(row.TimeBars)
        Dim p = Inside(s, bar, 30)
        Drag(s, p, New Point(p.X + 120, p.Y))
        Assert.Equal(Day(1), bar.Start)
        Check(f, "optErase")
        ClickAt(s, p.X, p.Y)
        Assert.Single(row.TimeBars)
    End Sub

    <Fact>
    Public Sub J11_ToolbarPicksTheModeAndTheRadiosFollow()
        ' A right click on empty space opens the mode toolbar with its seven items in the order
        ' asserted below.
        ClickAt(s, s.XOf(Day(15)).Value, RowRect(s, s.Items(3)).Top + 5, MouseButtons.Right)
        Assert.True(s._toolbar.Visible)
        Assert.Equal({"Edit", "Erase", "Select", "Link", "Unlink", "Split", "Guideline"}, s._toolbar.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
        ' Clicking Erase on the toolbar must also update the form: the radio and the description
        ' label follow the new mode.
        s._toolbar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Erase").PerformClick()
        s._toolbar.Close()
        Assert.Equal(enumEditMode.Erase, s.EditMode)
        Assert.True(Find(Of RadioButton)(f, "optErase").Checked)
        Assert.StartsWith("The Erase mode", Find(Of Label)(f, "lblDesc").Text)
    End Sub

    <Fact>
    Public Sub J12_CustomCursorsFromTheImages()
        Dim pt = At(s, s.Items(3), Day(15))
        Mouse(s, "OnMouseMove", pt.X, pt.Y, MouseButtons.None, 0)
        Assert.Same(Cursors.Cross, s.Cursor)
        Check(f, "optUseCustom")
        Assert.NotNull(s.PencilCursor)
        Assert.Equal(New Point(0, 16), s.PencilHotSpot)
        Mouse(s, "OnMouseMove", pt.X + 1, pt.Y, MouseButtons.None, 0)
        Assert.NotSame(Cursors.Cross, s.Cursor)
        ' the image's transparent inside lets what is under the cursor show; its outline is drawn
        Using under As New Bitmap(32, 32), g = Graphics.FromImage(under)
            g.Clear(Color.Red)
            s.Cursor.Draw(g, New Rectangle(0, 0, 32, 32))
            Assert.Equal(Color.Red.ToArgb(), under.GetPixel(16, 16).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), under.GetPixel(0, 16).ToArgb())
        End Using
        Check(f, "optUseDefault")
        Mouse(s, "OnMouseMove", pt.X, pt.Y, MouseButtons.None, 0)
        Assert.Same(Cursors.Cross, s.Cursor)
    End Sub

    <Fact>
    Public Sub J13_RestrictionsHold()
        Dim bar = s.Items(1).TimeBars(0)
        ' With horizontal moves off, a 60 px drag leaves Start at Day(2). With resizing off, the
        ' edge drag leaves End at Day(5).
        Check(f, "chkHorizontal", False)
        Dim p = Inside(s, bar, 30)
        Drag(s, p, New Point(p.X + 60, p.Y))
        Assert.Equal(Day(2), bar.Start)
        Check(f, "chkResize", False)
        Dim r = BarAt(s, bar)
        Drag(s, New Point(r.Right - 1, r.Top + 3), New Point(r.Right + 59, r.Top + 3))
        Assert.Equal(Day(5), bar.End)
        Check(f, "chkNew", False)
        Drag(s, At(s, s.Items(3), Day(10)), At(s, s.Items(3), Day(12)))
        Assert.Empty(s.Items(3).TimeBars)
        ' Horizontal moves are turned back on and vertical moves off. The straight drag down to
        ' row 3 must leave the bar in row 1.
        Check(f, "chkVertical", False)
        Check(f, "chkHorizontal")
        p = Inside(s, bar, 30)
        Drag(s, p, New Point(p.X, RowRect(s, s.Items(3)).Top + 5))
        Assert.Same(s.Items(1), s.NodeFromTimeBar(bar))
    End Sub

    <Fact>
    Public Sub J14_J15_J16_RulerGuideOverTheSelectedBar()
        Dim bar = s.Items(1).TimeBars(0)
        ClickAt(s, Inside(s, bar, 30).X, Inside(s, bar, 30).Y)
        Check(f, "CheckBoxRulerGuide", False)
        ' With the option off the guide is an empty rectangle. With it on, the guide spans the
        ' selected bar's left edge and width.
        Assert.True(s.RulerGuide().IsEmpty)
        Check(f, "CheckBoxRulerGuide")
        Dim guide = s.RulerGuide()
        Assert.Equal(BarAt(s, bar).Left, guide.Left)
        Assert.Equal(BarAt(s, bar).Width, guide.Width)
        Find(Of NumericUpDown)(f, "NumericUpDownRulerGuideOffset").Value = 10
        Assert.Equal(10, s.RulerSelectOffset)
        ' The offset from the numeric box moves the guide's top to TopBand plus 10.
        Assert.Equal(s.TopBand + 10, s.RulerGuide().Top)
        ' WhileModal runs the button click and handles the dialog it opens: it sets the form's
        ' color dialog to red and closes it with OK.
        WhileModal(Sub() Click(f, "ButtonRulerGuideColor"), Sub(dlg)
                                                                Member(Of ColorDialog)(f, "ColorDialogRulerSelectColor").Color = Color.Red
                                                                dlg.DialogResult = DialogResult.OK
                                                            End Sub)
        Assert.Equal(Color.Red.ToArgb(), s.RulerSelectColor.ToArgb())
    End Sub
End Class
