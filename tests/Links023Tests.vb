' Part 023: clicking and dragging bars along their link chains.
Imports Dbi.WinControl.Schedule

Public Class Links023Tests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test gets a freshly opened form,
    ''' with bar colours and positions as they start, and Dispose closes it afterwards.
    ''' </summary>
    Private ReadOnly f As LinkNavigation.Form1 = Open(Of LinkNavigation.Form1)()
    Private ReadOnly s As dbiSchedule = Schedule(f)

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Bars are found by BackColorTo, which stays fixed while BackColor changes on a click, so it
    ''' serves as each bar's identity; First throws if no bar carries the colour.
    ''' </summary>
    Private Function Bar(colour As Color) As dbiTimeBarItem
        Return s.Items.Cast(Of dbiScheduleItem)().SelectMany(Function(r) r.TimeBars).First(Function(b) b.BackColorTo = colour)
    End Function

    Private Sub Press(b As dbiTimeBarItem)
        ' Inside is called once for each coordinate, and both results are for the same bar.
        ClickAt(s, Inside(s, b).X, Inside(s, b).Y)
    End Sub

    <Fact>
    Public Sub J3_ClickPaintsTheFollowingChain()
        Press(Bar(Color.Red))
        ' In the default forward mode, clicking red paints red and the three bars after it in red;
        ' blue is not in that chain and keeps its own colour.
        Assert.Equal({Color.Red, Color.Red, Color.Red, Color.Red}, {Bar(Color.Red), Bar(Color.Coral), Bar(Color.Turquoise), Bar(Color.Teal)}.Select(Function(b) b.BackColor).ToArray())
        Assert.Equal(Color.Blue, Bar(Color.Blue).BackColor)
    End Sub

    <Fact>
    Public Sub J2_BackwardPaintsThePrecedingChain()
        ' Backward mode is set before the press, so clicking coral paints the bars before it (red
        ' and blue) in coral, while turquoise after it keeps its colour.
        Find(Of RadioButton)(f, "RadioButtonBackward").Checked = True
        Press(Bar(Color.Coral))
        Assert.Equal({Color.Coral, Color.Coral}, {Bar(Color.Red), Bar(Color.Blue)}.Select(Function(b) b.BackColor).ToArray())
        Assert.Equal(Color.Turquoise, Bar(Color.Turquoise).BackColor)
    End Sub

    <Fact>
    Public Sub J4_DraggedBarTakesItsFollowersAlong()
        Dim red = Bar(Color.Red), coral = Bar(Color.Coral), teal = Bar(Color.Teal), blue = Bar(Color.Blue)
        Dim coralStart = coral.Start, tealStart = teal.Start, blueStart = blue.Start
        Dim p = Inside(s, red)
        ' The pointer moves by the pixel width of two days measured from red's start, so red moves
        ' two days; its followers coral and teal move by the same two days and blue stays put.
        Drag(s, p, New Point(p.X + s.XOf(red.Start.AddDays(2)).Value - s.XOf(red.Start).Value, p.Y))
        Assert.Equal(coralStart.AddDays(2), coral.Start)
        Assert.Equal(tealStart.AddDays(2), teal.Start)
        Assert.Equal(blueStart, blue.Start)
    End Sub

    <Fact>
    Public Sub J5_ResetGivesEachBarItsColourBack()
        Press(Bar(Color.Red))
        Click(f, "Button1")
        ' After the reset, every bar's BackColor must equal its BackColorTo again.
        Assert.All(s.Items.Cast(Of dbiScheduleItem)().SelectMany(Function(r) r.TimeBars), Sub(b) Assert.Equal(b.BackColorTo, b.BackColor))
    End Sub

    <Fact>
    Public Sub J6_NewBarsAreRefused()
        Dim row = s.Items(9)
        ' A drag from day 2 to day 4 of the first schedule across row 9 must leave that row
        ' without any bars.
        Drag(s, At(s, row, s.Schedules(0).Start.AddDays(2)), At(s, row, s.Schedules(0).Start.AddDays(4)))
        Assert.Empty(row.TimeBars)
    End Sub

    <Fact>
    Public Sub J8_LinkArrowTip()
        ' LinkPoints gives the two ends of the first link; the pointer rests 2 pixels left of the
        ' end point, on the arrow tip, and must raise a tooltip whose text contains " -> ".
        Dim ends = s.LinkPoints(s.Links(0), s.RowBounds())
        Mouse(s, "OnMouseMove", ends.Item2.X - 2, ends.Item2.Y, MouseButtons.None, 0)
        Assert.NotNull(s._tip)
        Assert.Contains(" -> ", s._tip.Text)
    End Sub
End Class
