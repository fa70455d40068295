Imports Dbi.WinControl.Schedule

''' <summary>
''' The start of this part: a schedule with one meeting room from 09:00 to 17:00 today and a note
''' at 10:00 in it, edited in MeetingRoomNoteDialog. After OK the note's values go to the console.
''' </summary>
Module Program
    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Dim schedule As New dbiSchedule()
        Dim room As New dbiScheduleObject(Date.Today.AddHours(9), Date.Today.AddHours(17))
        schedule.Schedules.Add(room)
        Dim note As New dbiScheduleNote With {.NoteTime = Date.Today.AddHours(10), .Text = "Projector booked", .Schedule = room}
        Using dlg As New MeetingRoomNoteDialog(note, schedule)
            dlg.callingScheduleObject = room
            If dlg.ShowDialog() = DialogResult.OK Then Console.WriteLine(Describe(note))
        End Using
    End Sub

    Function Describe(ByVal note As dbiScheduleNote) As String
        Return String.Format("Text={0}; Locked={1}; ImageIndex={2}; ImageAlignment={3}; Schedule={4}",
            note.Text, note.Locked, note.ImageIndex, note.ImageAlignment, If(note.Schedule Is Nothing, "all schedules", note.Schedule.Start.ToString("t") & "-" & note.Schedule.End.ToString("t")))
    End Function
End Module
