' Part 010: the list drawn by the part in the control's user drawn events.
Imports System.Reflection
Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule

Public Class UserDrawn010Tests
    Implements IDisposable
    Private ReadOnly f As dbiScheduleUserDrawnList.Form1 = Open(Of dbiScheduleUserDrawnList.Form1)()
    Private ReadOnly s As dbiSchedule = Schedule(f)

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    ''' <summary>One paint, with the lists emptied of what earlier paints gave them.</summary>
    Private Sub Repaint(ParamArray lists() As IList)
        ' Pumping first lets queued paints run before the lists are cleared, so only the Refresh
        ' below fills them. Handlers that the tests attached stay attached.
        Pump()
        For Each l As IList In lists
            l.Clear()
        Next
        s.Refresh()
    End Sub

    <Fact>
    Public Sub J2_TitleDrawnByThePart()
        Dim seen As New List(Of UserDrawnTitleEventArgs)
        AddHandler s.UserDrawnTitle, Sub(o, e) seen.Add(e)
        Repaint(seen)
        Assert.False(seen.Single().PaintTitle)
        ' There is a single title event, covering the list's width and the title's height from the
        ' control's top-left corner.
        Assert.Equal(New Rectangle(0, 0, s.ListWidth, s.TitleHeight), seen(0).Rect)
        Find(Of CheckBox)(f, "checkBoxUDTitle").Checked = False
        Repaint(seen)
        ' Unticking checkBoxUDTitle hands title painting back to the control.
        Assert.True(seen.Single().PaintTitle)
    End Sub

    <Fact>
    Public Sub J3_SecondColumnHeaderDrawnByThePart()
        Dim seen As New List(Of UserDrawnColumnHeaderEventArgs)
        AddHandler s.UserDrawnColumnHeader, Sub(o, e) seen.Add(e)
        Repaint(seen)
        Assert.Equal({0, 1, 2}, seen.Select(Function(e) e.ColumnIndex).ToArray())
        ' Columns 0, 1 and 2 come in order, and only column 1 has PaintHeader false.
        Assert.Equal({True, False, True}, seen.Select(Function(e) e.PaintHeader).ToArray())
        Assert.Same(s.Columns(1), seen(1).ColumnItem)
    End Sub

    <Fact>
    Public Sub J4_PercentCellsOnlyForPlainRows()
        Dim seen As New List(Of UserDrawnCellEventArgs)
        AddHandler s.UserDrawnCell, Sub(o, e) seen.Add(e)
        Repaint(seen)
        Assert.NotEmpty(seen)
        Assert.All(seen, Sub(e) Assert.False(e.NodeItem.Header))
        ' Header rows raise no cell events, and every cell of column 1 has PaintCell false.
        Assert.All(seen.Where(Function(e) e.ColumnIndex = 1), Sub(e) Assert.False(e.PaintCell))
    End Sub

    <Fact>
    Public Sub J4_SelectedRowRepaintsWhenTheFocusComesAndGoes()
        ' CopyFromScreen reads the real screen, so the form is brought to the front first.
        f.Activate()
        Dim row = s.Items(0).Items(0)
        ClickAt(s, Cell(s, row, 0).X, Cell(s, row, 0).Y)
        Dim pixel As Func(Of Integer) = Function()
                                            Pump()
                                            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                                                ' Reads the pixel 2 px inside the row's top-left
                                                ' corner, after a pump so any repaint has finished.
                                                g.CopyFromScreen(s.PointToScreen(New Point(2, RowRect(s, row).Top + 2)), Point.Empty, New Size(1, 1))
                                                Return bmp.GetPixel(0, 0).ToArgb()
                                            End Using
                                        End Function
        Assert.Equal(Color.FromArgb(0, 114, 198).ToArgb(), pixel())
        Find(Of CheckBox)(f, "checkBoxUDTitle").Focus()
        ' Moving focus to the check box changes the selected row's colour, and focusing the
        ' control restores the first colour.
        Assert.Equal(Color.FromArgb(220, 220, 220).ToArgb(), pixel())
        s.Focus()
        Assert.Equal(Color.FromArgb(0, 114, 198).ToArgb(), pixel())
    End Sub

    <Fact>
    Public Sub J5_EveryRowEveryPaintWithItsHotRegions()
        Dim order As New List(Of String)
        Dim nodes As New List(Of UserDrawnNodeEventArgs)
        AddHandler s.BeforePaint, Sub(o, e) order.Add("before")
        AddHandler s.UserDrawnNode, Sub(o, e)
                                        order.Add("node")
                                        nodes.Add(e)
                                    End Sub
        Repaint(order, nodes)
        Dim shown = s.RowBounds()
        Assert.Equal("before", order(0))
        ' BeforePaint comes first, then one node event per shown row in RowBounds order.
        Assert.Equal(shown.Select(Function(r) r.Key), nodes.Select(Function(e) e.NodeItem))
        Assert.All(nodes, Sub(e) Assert.Same(e.Item, e.NodeItem))
        ' PaintNode is false exactly for header rows and true for plain rows.
        Assert.All(nodes, Sub(e) Assert.Equal(e.NodeItem.Header, Not e.PaintNode))
        Dim regions = CType(GetType(dbiScheduleUserDrawnList.Form1).GetField("m_arrMyItems", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), IList)
        ' The form's private m_arrMyItems list holds three entries per header row drawn in that
        ' paint.
        Assert.Equal(3 * nodes.Where(Function(e) e.NodeItem.Header).Count(), regions.Count)
    End Sub
End Class
