Imports Dbi.WinControl.Schedule

''' <summary>
''' Builds a demo schedule when the form loads and lets three checkboxes show or hide its bars. Load
''' adds twenty rows and three time bars, then ticks the boxes. Each CheckedChanged handler picks a
''' bar by its position in Schedules, so the bars must stay added in this order, with box 1 to bar 0
''' and so on.
''' </summary>
Public Class Form1


    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Despite its name, this holds today's date at midnight, not the start of the month.
        Dim currentMonth As New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day, 0, 0, 0)
        Dim firstDay As New DateTime(DateTime.Today.Year, DateTime.Today.Month, 1, 0, 0, 0)
        ' Control-wide spacing; the second and third bars override it with 48 and 60.
        dbiSchedule1.TimeDistance = 30
        For i As Integer = 1 To 20
            Dim item As dbiScheduleItem = New dbiScheduleItem("Item " & i.ToString)
            dbiSchedule1.Items.Add(item)
        Next i
        Dim sched As dbiScheduleObject = New dbiScheduleObject(currentMonth, currentMonth.AddDays(1))
        sched.SelectedBackColor = Color.MistyRose
        sched.OverlapColor = Color.MediumVioletRed
        sched.OverlapWidth = 3
        sched.DisplayOverlap = True
        dbiSchedule1.Schedules.Add(sched)
        ' Runs from the first of this month to 25 days later.
        sched = New dbiScheduleObject(firstDay, firstDay.AddDays(25))
        sched.SelectedBackColor = Color.Lavender
        sched.TimeType = enumTimeType.Day
        sched.TimeDistance = 48
        sched.BackColor = Color.LightSkyBlue
        dbiSchedule1.Schedules.Add(sched)
        sched = New dbiScheduleObject(currentMonth.AddDays(5), currentMonth.AddDays(6))
        sched.SelectedBackColor = Color.Linen
        sched.TimeDistance = 60
        dbiSchedule1.Schedules.Add(sched)
        dbiSchedule1.LineArrowPosition = enumLineArrowPosition.DateCell
        ' The boxes start unchecked, so each change fires its handler and sets Visible. This must
        ' follow the Schedules.Add calls, or the handlers' indexes would be out of range.
        checkBox1.Checked = True
        checkBox2.Checked = True
        checkBox3.Checked = True
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Me.Close()
    End Sub

    Private Sub checkBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox1.CheckedChanged
        dbiSchedule1.Schedules(0).Visible = checkBox1.Checked
    End Sub
    Private Sub checkBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox2.CheckedChanged
        dbiSchedule1.Schedules(1).Visible = checkBox2.Checked
    End Sub
    Private Sub checkBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox3.CheckedChanged
        dbiSchedule1.Schedules(2).Visible = checkBox3.Checked
    End Sub


End Class
