' 011: the note dialog, from the part's start and as that start opens it.
Imports System.IO
Imports Dbi.WinControl.Schedule
Imports ScheduleNotes

Public Class Notes011Tests
    ''' <summary>
    ''' The room runs from 9 to 17 today and the note sits at 10, inside it; xUnit makes new fields
    ''' for each test, so J3's changes to the note do not carry over to other tests.
    ''' </summary>
    Private ReadOnly room As New dbiScheduleObject(Date.Today.AddHours(9), Date.Today.AddHours(17))
    Private ReadOnly note As New dbiScheduleNote With {.NoteTime = Date.Today.AddHours(10), .Text = "Projector booked", .Schedule = room}

    ''' <summary>Opens the dialog on the note as the start does; the caller acts on it.</summary>
    Private Function Dialog() As MeetingRoomNoteDialog
        Dim schedule As New dbiSchedule()
        schedule.Schedules.Add(room)
        ' callingScheduleObject is set before Show, so the dialog is open on both the note and the
        ' room.
        Dim dlg As New MeetingRoomNoteDialog(note, schedule)
        dlg.callingScheduleObject = room
        ' Show returns at once, unlike ShowDialog, so the caller can set controls and press
        ' buttons on the open dialog.
        dlg.Show()
        Pump()
        Return dlg
    End Function

    <Fact>
    Public Sub J1_StartOpensTheDialogOnANoteAndPrintsItAfterOK()
        Dim out As New StringWriter()
        Dim console0 As TextWriter = Console.Out
        ' Console output goes to a StringWriter so the printed note can be compared; Finally
        ' restores the old writer even when an assertion in the handler fails.
        Console.SetOut(out)
        Try
            ' The dialog's assembly entry point is invoked with no arguments, and the handler
            ' checks that the label shows 10:00 before clicking OK.
            WhileModal(Sub() GetType(MeetingRoomNoteDialog).Assembly.EntryPoint.Invoke(Nothing, Nothing),
                       Sub(dlg)
                           Assert.Contains("10:00", Find(Of Label)(dlg, "LabelDateTimeofNote").Text)
                           Find(Of Button)(dlg, "OK_Button").PerformClick()
                       End Sub)
        Finally
            Console.SetOut(console0)
        End Try
        ' The expected line joins Text, Locked, ImageIndex, ImageAlignment and the room's start
        ' and end in short time format ("t").
        Assert.Equal("Text=Projector booked; Locked=False; ImageIndex=0; ImageAlignment=MiddleLeft; Schedule=" & room.Start.ToString("t") & "-" & room.End.ToString("t"), out.ToString().Trim())
    End Sub

    <Fact>
    Public Sub J2_J5_J6_ChosenIconPositionAndTextAreWrittenAtOK()
        Using dlg = Dialog()
            ' The warning icon must give ImageIndex 1; the note's fields are checked after the
            ' dialog is disposed, so the values must have been written by OK.
            Find(Of RadioButton)(dlg, "RadioButtonIconWarning").Checked = True
            Find(Of CheckBox)(dlg, "CheckBoxLocked").Checked = True
            Find(Of ComboBox)(dlg, "ComboBoxImageAlignment").SelectedItem = ContentAlignment.BottomRight
            Find(Of TextBox)(dlg, "TextBoxNoteDescription").Text = "Room cleaned"
            Click(dlg, "OK_Button")
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
        End Using
        Assert.Equal(1, note.ImageIndex)
        Assert.True(note.Locked)
        Assert.Equal(ContentAlignment.BottomRight, note.ImageAlignment)
        Assert.Equal("Room cleaned", note.Text)
        Assert.Same(room, note.Schedule)
    End Sub

    <Fact>
    Public Sub J3_UnlockingANoteOutsideTheScheduleAsksFirst()
        ' Moving the note to 18:00 puts it after the room's 17:00 end.
        note.NoteTime = Date.Today.AddHours(18)
        note.Locked = True
        Using dlg = Dialog()
            Dim locked = Find(Of CheckBox)(dlg, "CheckBoxLocked")
            Dim asked As String = Nothing
            ' Unchecking Locked raises "Note Time out of Schedule Range"; answering No keeps the
            ' box checked.
            WhileModal(Sub() locked.Checked = False, Sub(box)
                                                          asked = box.Text
                                                          box.DialogResult = DialogResult.No
                                                      End Sub)
            Assert.Equal("Note Time out of Schedule Range", asked)
            Assert.True(locked.Checked)
            ' Answering Yes unchecks it, and CheckBoxAllSchedules is then disabled.
            WhileModal(Sub() locked.Checked = False, Sub(box) box.DialogResult = DialogResult.Yes)
            Assert.False(locked.Checked)
            Assert.False(Find(Of CheckBox)(dlg, "CheckBoxAllSchedules").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub J4_LockedToAllSchedulesLeavesNoSchedule()
        Using dlg = Dialog()
            ' Locked together with all schedules must leave the note with no Schedule.
            Find(Of CheckBox)(dlg, "CheckBoxLocked").Checked = True
            Find(Of CheckBox)(dlg, "CheckBoxAllSchedules").Checked = True
            Click(dlg, "OK_Button")
        End Using
        Assert.Null(note.Schedule)
    End Sub

    <Fact>
    Public Sub J7_EmptyTextIsRefused()
        Using dlg = Dialog()
            ' Text of spaces only counts as empty: OK raises a box whose caption ends with " -
            ' Warning", the dialog stays open and the note keeps its text.
            Find(Of TextBox)(dlg, "TextBoxNoteDescription").Text = "   "
            Dim warned As String = Nothing
            WhileModal(Sub() Find(Of Button)(dlg, "OK_Button").PerformClick(), Sub(box)
                                                                                 warned = box.Text
                                                                                 box.DialogResult = DialogResult.OK
                                                                             End Sub)
            Assert.EndsWith(" - Warning", warned)
            Assert.True(dlg.Visible)
        End Using
        Assert.Equal("Projector booked", note.Text)
    End Sub

    <Fact>
    Public Sub J8_CancelLeavesTheNote()
        Using dlg = Dialog()
            Find(Of TextBox)(dlg, "TextBoxNoteDescription").Text = "Changed"
            ' Cancel sets DialogResult.Cancel, and the text change is not written to the note.
            Click(dlg, "Cancel_Button")
            Assert.Equal(DialogResult.Cancel, dlg.DialogResult)
        End Using
        Assert.Equal("Projector booked", note.Text)
    End Sub
End Class
