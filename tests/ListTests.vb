' The list under a person's mouse and keys, in parts 002, 004, 006, 010, 015, 018.
Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule

Public Class ListTests
    <Fact>
    Public Sub P002_J2_PaperClipTogglesNotesWithoutSelecting()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            Dim task = s.Items(0).Items(0)
            ' Column 4 of the first task holds the paper clip; a click there must toggle the notes
            ' without selecting the task.
            Dim clip = Cell(s, task, 4)
            ClickAt(s, clip.X, clip.Y)
            Assert.True(task.BodyVisible)
            Assert.False(task.Selected)
            Dim notes = s.NotesRect(task, 0)
            ' The notes area must be taller than one line of BodyFont and still end within the
            ' task's row height.
            Assert.True(notes.Height > s.BodyFont.Height)
            Assert.True(notes.Bottom <= s.RowHeight(task))
            ClickAt(s, clip.X, clip.Y)
            Assert.False(task.BodyVisible)
        End Using
    End Sub

    <Fact>
    Public Sub P002_J3_J4_RowHeightDragAndRowMove()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            Dim task = s.Items(0).Items(1)
            Dim r = RowRect(s, task)
            ' The press is one pixel above the row's bottom edge and the pointer moves 20 pixels
            ' down, so the row must grow by exactly 20.
            Drag(s, New Point(40, r.Bottom - 1), New Point(40, r.Bottom + 19))
            Assert.Equal(r.Height + 20, RowRect(s, task).Height)
            Dim first = s.Items(0).Items(0)
            Dim p = Cell(s, first, 0)
            ' Dropping the first task 3 pixels above the third task's bottom edge must move it to
            ' index 2.
            Drag(s, p, New Point(p.X, RowRect(s, s.Items(0).Items(2)).Bottom - 3))
            Assert.Same(first, s.Items(0).Items(2))
            Find(Of CheckBox)(f, "checkBox2").Checked = False
            ' With checkBox2 cleared, dragging the task back onto the first row must leave it at
            ' index 2.
            Drag(s, Cell(s, first, 0), Cell(s, s.Items(0).Items(0), 0))
            Assert.Same(first, s.Items(0).Items(2))
        End Using
    End Sub

    <Fact>
    Public Sub P002_J9_SortableHeaderSortsTheTasks()
        Using f = Open(Of dbiScheduleListFeatures.Form1)()
            Dim s = Schedule(f)
            ' VB's integer division binds tighter than minus, so this is half a header line above
            ' RowsTop; with RowsTop 40 and HeaderLineHeight 21 it gives 40 - 10 = 30, the middle
            ' of the header strip.
            Dim header = s.RowsTop - s.HeaderLineHeight \ 2
            ClickAt(s, Cell(s, s.Items(0), 2).X, header)
            ' The due dates are parsed from column 2 in list order; the first click on the header
            ' must sort them ascending and the second descending.
            Dim due = s.Items(0).Items.Cast(Of dbiScheduleItem)().Select(Function(t) Date.Parse(t.GetCellText(2))).ToList()
            Assert.Equal(due.OrderBy(Function(d) d), due)
            ClickAt(s, Cell(s, s.Items(0), 2).X, header)
            due = s.Items(0).Items.Cast(Of dbiScheduleItem)().Select(Function(t) Date.Parse(t.GetCellText(2))).ToList()
            Assert.Equal(due.OrderByDescending(Function(d) d), due)
            ' the unlocked Task Name column resizes by its divider, the locked Duration does not
            Dim divider = s.CellRect(s.Items(0), 1, RowRect(s, s.Items(0))).Left
            ' Column 1's left edge is the divider after column 0; a 40-pixel drag must leave
            ' column 0 at 140.
            Drag(s, New Point(divider, header), New Point(divider + 40, header))
            Assert.Equal(140, s.Columns(0).Width)
            ' After the first drag the next divider sits 40 pixels further right plus column 1's
            ' width, and column 1 must still be 80 after it is dragged.
            divider += 40 + s.Columns(1).Width
            Drag(s, New Point(divider, header), New Point(divider + 40, header))
            Assert.Equal(80, s.Columns(1).Width)
            ' the header under the pointer shows HeaderOverColor
            Mouse(s, "OnMouseMove", Cell(s, s.Items(0), 3).X, header, MouseButtons.None, 0)
            Using shown = Painted(s)
                Assert.Equal(Color.White.ToArgb(), shown.GetPixel(Cell(s, s.Items(0), 3).X + 20, header - 4).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub P004_J2_CheckClickMovesTheLock()
        Using f = Open(Of dbiScheduleListConditionalEditing.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items(0)
            Dim box = Cell(s, row, 1)
            ' Clicking the check box in column 1 clears it, and columns 2 and 3 must then read "3"
            ' and "Skip Me".
            ClickAt(s, box.X, box.Y)
            Assert.False(row.GetCellChecked(1))
            Assert.Equal({"3", "Skip Me"}, {row.GetCellText(2), row.GetCellText(3)})
        End Using
    End Sub

    <Fact>
    Public Sub P004_J3_J4_LockedCellRefusedAndSkipped()
        Using f = Open(Of dbiScheduleListConditionalEditing.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items(0)
            Dim asked As String = Nothing
            ' WhileModal runs the double-click and answers the message box it raises; the box's
            ' caption is recorded, and no editor may open on column 2.
            WhileModal(Sub() DoubleClickAt(s, Cell(s, row, 2).X, Cell(s, row, 2).Y), Sub(box)
                                                                                         asked = box.Text
                                                                                         box.DialogResult = DialogResult.OK
                                                                                     End Sub)
            Assert.Equal("Invalid Cell", asked)
            Assert.Null(s.EditNode)
            ' Column 0 opens the editor 13 pixels below the row's top at a height of 23, and Tab
            ' from there must land on column 3.
            DoubleClickAt(s, Cell(s, row, 0).X, Cell(s, row, 0).Y)
            Assert.Same(row, s.EditNode)
            Assert.Equal(RowRect(s, row).Top + 13, s.TextBox.Top)
            Assert.Equal(23, s.TextBox.Height)
            Press(s.TextBox, Keys.Tab)
            Assert.Same(s.Columns(3), s.EditColumn)
        End Using
    End Sub

    <Fact>
    Public Sub P006_J2_J3_UpAndDownMoveTheEditorInItsColumn()
        Using f = Open(Of dbiScheduleListEditNavigation.Form1)()
            Dim s = Schedule(f)
            DoubleClickAt(s, Cell(s, s.Items(2), 1).X, Cell(s, s.Items(2), 1).Y)
            Assert.Same(s.Items(2), s.EditNode)
            s.TextBox.Text = "Changed"
            ' Down must first write the typed text into row 2, then open the editor on row 3 in
            ' the same column and make row 3 the only selected row.
            Press(s.TextBox, Keys.Down)
            Assert.Equal("Changed", s.Items(2).GetCellText(1))
            Assert.Same(s.Items(3), s.EditNode)
            Assert.Same(s.Columns(1), s.EditColumn)
            Assert.Same(s.Items(3), s.AllRows().Single(Function(r) r.Selected))
            Press(s.TextBox, Keys.Up)
            ' Two Ups from row 3 go through row 2 and reach row 1.
            Press(s.TextBox, Keys.Up)
            Assert.Same(s.Items(1), s.EditNode)
        End Using
    End Sub

    <Fact>
    Public Sub P006_J4_J5_TabOverriddenOrNotAndEscape()
        Using f = Open(Of dbiScheduleListEditNavigation.Form1)()
            Dim s = Schedule(f)
            DoubleClickAt(s, Cell(s, s.Items(2), 1).X, Cell(s, s.Items(2), 1).Y)
            ' While chkOverride is checked, Tab and Shift+Tab move the editor between rows and
            ' keep the column.
            Press(s.TextBox, Keys.Tab)
            Assert.Same(s.Items(3), s.EditNode)
            Press(s.TextBox, Keys.Tab Or Keys.Shift)
            Assert.Same(s.Items(2), s.EditNode)
            Find(Of CheckBox)(f, "chkOverride").Checked = False
            ' Once chkOverride is cleared, Tab moves to column 2 on the same row.
            Press(s.TextBox, Keys.Tab)
            Assert.Same(s.Columns(2), s.EditColumn)
            Assert.Same(s.Items(2), s.EditNode)
            s.TextBox.Text = "Dropped"
            ' Escape closes the editor without storing "Dropped", so the cell keeps "Data 3".
            Press(s.TextBox, Keys.Escape)
            Assert.Null(s.EditNode)
            Assert.Equal("Data 3", s.Items(2).GetCellText(2))
        End Using
    End Sub

    <Fact>
    Public Sub P010_J6_J7_J8_PaintedButtonsAndLabel()
        Using f = Open(Of dbiScheduleUserDrawnList.Form1)()
            Dim s = Schedule(f)
            s.Refresh()
            Dim row = s.Items(0)
            ' The painted buttons are hit at fixed x positions 45 and 70, 8 pixels below the row's
            ' top; each sets its own bit in Data (1 and 2) and does not select the row.
            Dim y = RowRect(s, row).Top + 8
            ClickAt(s, 45, y)
            Assert.Equal(1, row.Data And 1)
            Assert.False(row.Selected)
            ClickAt(s, 70, y)
            Assert.Equal(2, row.Data And 2)
            s.Refresh()
            ' A click at x 100 opens the label editor with its left edge at 92, and Enter writes
            ' the new text to the row.
            ClickAt(s, 100, y)
            Assert.Same(row, s.EditNode)
            Assert.Equal(92, s.TextBox.Left)
            s.TextBox.Text = "Renamed"
            Press(s.TextBox, Keys.Enter)
            Assert.Equal("Renamed", row.Text)
        End Using
    End Sub

    <Fact>
    Public Sub P015_J2_J3_J4_EditorsByColumnAndDigitsOnly()
        Using f = Open(Of dbiScheduleListEditing.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items.Cast(Of dbiScheduleItem)().First(Function(r) Not r.Header)
            DoubleClickAt(s, Cell(s, row, 1).X, Cell(s, row, 1).Y)
            Assert.Equal(Color.FromArgb(33, 115, 70), s.TextBox.BackColor)
            s.TextBox.Text = ""
            ' The editor is emptied first; then, of the typed "4a2", only the digits must remain.
            Type(s.TextBox, "4a2")
            Assert.Equal("42", s.TextBox.Text)
            Press(s.TextBox, Keys.Enter)
            Assert.Equal("42", row.GetCellText(1))
            ' Enter stores "42" and moves on to column 2, whose editor is a single combo box with
            ' 7 entries.
            Assert.Same(s.Columns(2), s.EditColumn)
            Dim combo = s.Controls.OfType(Of ComboBox)().Single()
            Assert.True(combo.Visible)
            Assert.Equal(7, combo.Items.Count)
            Dim header = s.Items.Cast(Of dbiScheduleItem)().First(Function(r) r.Header)
            Dim asked As String = Nothing
            ' Calling EditCell on a header row must raise a message box with the caption "Header
            ' Item", which the handler answers with OK.
            WhileModal(Sub() s.EditCell(header, s.Columns(0)), Sub(box)
                                                                   asked = box.Text
                                                                   box.DialogResult = DialogResult.OK
                                                               End Sub)
            Assert.Equal("Header Item", asked)
        End Using
    End Sub

    <Fact>
    Public Sub P015_J5_J6_LabelEditAndNavigationSkipReadOnly()
        Using f = Open(Of dbiScheduleListEditing.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items.Cast(Of dbiScheduleItem)().First(Function(r) Not r.Header)
            ' Even with chkLabelEdit cleared, a double-click on column 0 must still open the
            ' editor.
            Find(Of CheckBox)(f, "chkLabelEdit").Checked = False
            DoubleClickAt(s, Cell(s, row, 0).X, Cell(s, row, 0).Y)
            Assert.Same(row, s.EditNode)
            Press(s.TextBox, Keys.Escape)
            s.EditCell(row, s.Columns(2))
            ' Tab from the combo box in column 2 must pass over columns 3 and 4 and open column 5.
            Press(s.Controls.OfType(Of ComboBox)().Single(), Keys.Tab)
            Assert.Same(s.Columns(5), s.EditColumn)
        End Using
    End Sub

    <Fact>
    Public Sub P015_J7_ScrollToCellBringsTheLastCellIntoView()
        Using f = Open(Of dbiScheduleListEditing.Form1)()
            Dim s = Schedule(f)
            Click(f, "button2")
            Dim last = s.Items(s.Items.Count - 1)
            ' After button2, the last row must be among the drawn rows and end above RowsBottom,
            ' and its column 5 cell must lie within the list's width.
            Assert.Contains(s.RowBounds(), Function(r) r.Key Is last AndAlso r.Value.Bottom <= s.RowsBottom)
            Dim cell = s.CellRect(last, 5, RowRect(s, last))
            Assert.True(cell.Left >= 0 AndAlso cell.Right <= s.ListWidth)
            Click(f, "button1")
            ' After button1, the first drawn row must be the first item again.
            Assert.Same(s.Items(0), s.RowBounds()(0).Key)
        End Using
    End Sub

    <Fact>
    Public Sub P018_J2_J4_J5_DatePickerEditsTheDateColumn()
        Using f = Open(Of dbiScheduleListCustomControls.Form1)()
            Dim s = Schedule(f)
            Dim picker = f.dateTimePicker1
            Dim row = s.Items(1)
            ' The date column of row 1 opens the date picker 13 pixels below the row's top instead
            ' of the text box.
            DoubleClickAt(s, Cell(s, row, 2).X, Cell(s, row, 2).Y)
            Assert.True(picker.Visible)
            Assert.Equal(RowRect(s, row).Top + 13, picker.Top)
            Assert.Same(row, s.EditNode)
            picker.Value = New Date(2030, 5, 17)
            ' Escape discards the picked date, so the cell must still hold some other date.
            Press(picker, Keys.Escape)
            Assert.NotEqual(New Date(2030, 5, 17), Convert.ToDateTime(row.GetCellText(2)))
            DoubleClickAt(s, Cell(s, row, 2).X, Cell(s, row, 2).Y)
            picker.Value = New Date(2030, 5, 17)
            ' Enter commits the date and moves the edit to column 3, which uses the text box.
            Press(picker, Keys.Enter)
            Assert.Equal(New Date(2030, 5, 17), Convert.ToDateTime(row.GetCellText(2)))
            Assert.Same(s.Columns(3), s.EditColumn)
            Press(s.TextBox, Keys.Tab Or Keys.Shift)
            Assert.True(picker.Visible)
            picker.Value = New Date(2031, 1, 2)
            ' Clicking another row while the picker is open must hide it and keep the date that
            ' was picked.
            ClickAt(s, Cell(s, s.Items(4), 0).X, Cell(s, s.Items(4), 0).Y)
            Assert.False(picker.Visible)
            Assert.Equal(New Date(2031, 1, 2), Convert.ToDateTime(row.GetCellText(2)))
            ' a scroll ends the edit too, keeping the date picked
            DoubleClickAt(s, Cell(s, row, 2).X, Cell(s, row, 2).Y)
            picker.Value = New Date(2032, 3, 4)
            Dim scroll = s.Controls.OfType(Of VScrollBar)().Single()
            ' OnScroll is a protected ScrollBar method, so it is invoked through reflection with a
            ' SmallIncrement to raise Scroll as a user's scroll would; the edit must then end and
            ' keep 2032-03-04.
            GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(scroll, {New ScrollEventArgs(ScrollEventType.SmallIncrement, 1)})
            Assert.False(picker.Visible)
            Assert.Null(s.EditNode)
            Assert.Equal(New Date(2032, 3, 4), Convert.ToDateTime(row.GetCellText(2)))
        End Using
    End Sub

    <Fact>
    Public Sub P018_J3_TextCellsWithTheBuiltInEditor()
        Using f = Open(Of dbiScheduleListCustomControls.Form1)()
            Dim s = Schedule(f)
            Dim row = s.Items(0)
            DoubleClickAt(s, Cell(s, row, 0).X, Cell(s, row, 0).Y)
            ' Text columns use the built-in text box with a single-line border, and Tab commits
            ' its text before moving on to column 1.
            Assert.Equal(BorderStyle.FixedSingle, s.TextBox.BorderStyle)
            s.TextBox.Text = "First"
            Press(s.TextBox, Keys.Tab)
            Assert.Equal("First", row.GetCellText(0))
            Assert.Same(s.Columns(1), s.EditColumn)
        End Using
    End Sub
End Class
