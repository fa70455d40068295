' Part 017: each edit made by mouse in each mode lands in the undo history, which the form lists.
Imports Dbi.WinControl.Schedule

''' <summary>
''' Each test edits through the mouse and buttons and then checks the form's undo and redo list
''' boxes, the control's history counts and the buttons' enabled state.
''' </summary>
Public Class History017Tests
    Implements IDisposable
    Private ReadOnly f As UndoRedoHistory.Form1 = Open(Of UndoRedoHistory.Form1)()
    Private ReadOnly s As dbiSchedule = Schedule(f)

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Hour(h As Double) As Date
        Return Date.Today.AddHours(h)
    End Function

    Private Function Undos() As String()
        ' The entries come from the list box, newest first, as the first test's order shows.
        Return Find(Of ListBox)(f, "ListBoxUndoHistory").Items.Cast(Of String)().ToArray()
    End Function

    Private Function Redos() As String()
        Return Find(Of ListBox)(f, "ListBoxRedoHistory").Items.Cast(Of String)().ToArray()
    End Function

    Private Function Draw(row As Integer, a As Double, b As Double) As dbiTimeBarItem
        Drag(s, At(s, s.Items(row), Hour(a)), At(s, s.Items(row), Hour(b)))
        ' The bar just drawn is the last one on its row.
        Return s.Items(row).TimeBars.Last()
    End Function

    Private Sub Mode(name As String)
        Find(Of RadioButton)(f, name).Checked = True
        Pump()
    End Sub

    <Fact>
    Public Sub J2_J3_EachModeEditsAndIsListedNewestFirst()
        Dim first = Draw(0, 1, 3)
        Dim second = Draw(2, 4, 6)
        Dim p = Inside(s, first, 20)
        Drag(s, p, New Point(p.X + 60, p.Y))
        Mode("optLink")
        Drag(s, Inside(s, first), Inside(s, second))
        Assert.Same(second, s.Links.Single().TimeBarTo)
        Mode("optUnlink")
        Drag(s, Inside(s, first), Inside(s, second))
        Assert.Empty(s.Links)
        Mode("optSplit")
        ClickAt(s, s.XOf(Hour(5)).Value, Inside(s, second).Y)
        Assert.Equal(2, s.Items(2).TimeBars.Count)
        Mode("optErase")
        ClickAt(s, Inside(s, first).X, Inside(s, first).Y)
        Assert.Empty(s.Items(0).TimeBars)
        Dim lines = Undos()
        ' Seven actions give eight entries because the split is recorded as a Create and a Size
        ' that share group 6.
        Assert.Equal(8, lines.Length)
        Assert.Equal("Group 7 .. Action:  Remove from Resource - 1", lines(0))
        Assert.Equal("Group 6 .. Action:  Create in Resource - 3", lines(1))
        Assert.Equal("Group 6 .. Action:  Size in Resource - 3", lines(2))
        Assert.StartsWith("Group 5 .. Action:  UnLink from ", lines(3))
        Assert.StartsWith("Group 4 .. Action:  Link from ", lines(4))
        Assert.Equal("Group 3 .. Action:  Move in Resource - 1", lines(5))
        Assert.Equal("Group 2 .. Action:  Create in Resource - 3", lines(6))
        Assert.Equal("Group 1 .. Action:  Create in Resource - 1", lines(7))
        Assert.True(Find(Of Button)(f, "ButtonUndo").Enabled)
    End Sub

    <Fact>
    Public Sub J4_J5_UndoRevertsTheNewestGroupAndRedoMakesItAgain()
        Dim bar = Draw(1, 2, 4)
        Mode("optSplit")
        ClickAt(s, s.XOf(Hour(3)).Value, Inside(s, bar).Y)
        Assert.Equal(Hour(3), bar.End)
        Click(f, "ButtonUndo")
        Assert.Equal(Hour(4), bar.End)
        Assert.Single(s.Items(1).TimeBars)
        ' Undoing the split restores End to 4:00 and leaves one bar. The split's two entries move
        ' to the redo list.
        Assert.Equal(2, Redos().Length)
        Assert.True(Find(Of Button)(f, "ButtonRedo").Enabled)
        Click(f, "ButtonUndo")
        Assert.Empty(s.Items(1).TimeBars)
        Assert.False(Find(Of Button)(f, "ButtonUndo").Enabled)
        Click(f, "ButtonRedo")
        ' Redo brings back the same bar object, and the split's two entries stay in the redo list
        ' until the second redo empties it.
        Assert.Same(bar, s.Items(1).TimeBars.Single())
        Assert.Equal(2, Redos().Length)
        Click(f, "ButtonRedo")
        Assert.Equal(2, s.Items(1).TimeBars.Count)
        Assert.Empty(Redos())
    End Sub

    <Fact>
    Public Sub J6_J7_ClearingTheHistories()
        Draw(1, 2, 4)
        Draw(3, 2, 4)
        ' After the undo, one entry sits in the redo list. Clearing each list empties both the box
        ' and the control's history.
        Click(f, "ButtonUndo")
        Click(f, "ButtonUndoClear")
        Assert.Empty(Undos())
        Assert.Equal(0, s.UndoHistory.Count)
        Assert.False(Find(Of Button)(f, "ButtonUndo").Enabled)
        Click(f, "ButtonRedoClear")
        Assert.Empty(Redos())
        Assert.Equal(0, s.RedoHistory.Count)
        ' With the undo history cleared, Undo leaves the row 1 bar in place.
        Click(f, "ButtonUndo")
        Assert.Single(s.Items(1).TimeBars)
    End Sub
End Class
