Imports Dbi.WinControl.Schedule

''' <summary>
''' Form1 keeps one list of time steps, m_colDistances, shared by the ruler-drag handler, the wheel
''' handler and the set-view button. Each handler finds the control's current TimeDistance in the
''' list and moves along it by index, so the list must stay in ascending order for a neighbouring
''' index to be the next larger or smaller step.
''' </summary>
Public Class Form1

#Region "Variables"
    ' List of the distances to be used for zooming in and out on the schedule
    Private m_colDistances As New List(Of Integer)({5, 10, 15, 20, 30, 45, 60, 75, 90, 105, 110, 120})
#End Region

#Region "Events"
    ''' <summary>
    ''' Fills the schedule with sample data anchored at midnight today, so the sample content is the
    ''' same whenever the form opens.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fill the schedule with items and schedules
        Dim sDay As New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day, 0, 0, 0)

        ' This creates Items(0) to Items(19). The time bars below use indices 0, 3 and 7, so at
        ' least eight items must exist.
        For iIdx As Integer = 1 To 20
            dbiSchedule1.Items.Add(New dbiScheduleItem("Item #" & iIdx.ToString))
        Next

        ' The schedule runs for three days from midnight. buttonSetTheView_Click reads
        ' Schedules(0), so this schedule must be added before that button can work.
        Dim objSchedule = New dbiScheduleObject
        objSchedule.Start = sDay
        objSchedule.End = sDay.AddDays(3)
        dbiSchedule1.Schedules.Add(objSchedule)

        Dim timebaritem = New dbiTimeBarItem(sDay.AddHours(4), sDay.AddHours(6))
        dbiSchedule1.Items(0).TimeBars.Add(timebaritem)

        timebaritem = New dbiTimeBarItem(sDay.AddHours(8), sDay.AddHours(12))
        dbiSchedule1.Items(3).TimeBars.Add(timebaritem)

        timebaritem = New dbiTimeBarItem(sDay.AddHours(2), sDay.AddHours(6))
        dbiSchedule1.Items(7).TimeBars.Add(timebaritem)
    End Sub

    ''' <summary>
    ''' ' This event is called when the user clicks and drags the mouse on the Ruler
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dbiSchedule1_RulerDrag(ByVal sender As Object, ByVal e As RulerDragEventArgs) Handles dbiSchedule1.RulerDrag
        ' Find current index for distance
        Dim iCurrentIdx As Integer = -1
        ' Linear search for the distance reported by the drag. Setting iIdx to Count ends the loop
        ' early. If no match is found, iCurrentIdx stays -1, and the clamp below then turns a drag
        ' of zero rows into index 0 (5).
        For iIdx As Integer = 0 To m_colDistances.Count - 1
            If m_colDistances(iIdx) = e.TimeDistance Then
                iCurrentIdx = iIdx
                iIdx = m_colDistances.Count
            End If
        Next

        ' Compute new index
        Dim iNewIdx As Integer = iCurrentIdx + Convert.ToInt16(CDbl(e.Target.Y - e.Source.Y) / 25)

        ' Check boundaries
        iNewIdx = Math.Max(0, Math.Min(m_colDistances.Count - 1, iNewIdx))

        ' Set the new time distance
        If dbiSchedule1.TimeDistance <> m_colDistances(iNewIdx) Then
            ' Assigns only when the value changes, which avoids setting the same distance again on
            ' every drag event.
            dbiSchedule1.TimeDistance = m_colDistances(iNewIdx)
        End If

        ' Show it in the label
        lblTime.Text = dbiSchedule1.TimeDistance.ToString
    End Sub

    ''' <summary>
    ''' This event is called when the user rotates the mouse wheel
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dbiSchedule1_MouseWheelCheck(ByVal sender As Object, ByVal e As MouseWheelCheckEventArgs) Handles dbiSchedule1.MouseWheelCheck
        ' Find current index for distance
        Dim iCurrentIdx As Integer = -1

        ' Should we cancel the default mouse wheel action (replace it by our own)
        If chkCancel.Checked Then
            ' Cancel the default action
            e.Allow = False

            ' Find the current index in our distance list
            For iIdx As Integer = 0 To m_colDistances.Count - 1
                ' Looks up the control's own TimeDistance, because the wheel event arguments carry
                ' no distance.
                If m_colDistances(iIdx) = dbiSchedule1.TimeDistance Then
                    iCurrentIdx = iIdx
                    iIdx = m_colDistances.Count
                End If
            Next

            ' If the current distance is not in the list, nothing changes and the label is only
            ' refreshed. A downward turn (Delta < 0) moves to the next larger step, and an upward
            ' turn moves to the next smaller one. At either end the index is clamped, so at 120 a
            ' further downward turn stays at 120.
            If iCurrentIdx <> -1 Then
                ' Mouse wheel moved down
                If e.MouseEvents.Delta < 0 Then
                    ' Compute new position in list
                    iCurrentIdx = Math.Min(iCurrentIdx + 1, m_colDistances.Count - 1)
                Else
                    ' Compute new position in list
                    iCurrentIdx = Math.Max(iCurrentIdx - 1, 0)
                End If
            End If

            ' Set the new time distance
            If iCurrentIdx <> -1 AndAlso dbiSchedule1.TimeDistance <> m_colDistances(iCurrentIdx) Then
                dbiSchedule1.TimeDistance = m_colDistances(iCurrentIdx)
            End If

            ' Show it in the label
            lblTime.Text = dbiSchedule1.TimeDistance.ToString
        End If
    End Sub

    ''' <summary>
    ''' This event is called when the mouse enters the control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dbiSchedule1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles dbiSchedule1.MouseEnter
        ' Make sure the user can use the mouse wheel without having to click in the schedule
        dbiSchedule1.Focus()
    End Sub
    ''' <summary>
    ''' This event sets the view to display Today from 9:00 am to 5:00 pm
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub buttonSetTheView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonSetTheView.Click
        ' Date removes the time of day, so the view is built from midnight of the schedule's first
        ' day.
        Dim dSchedStart As DateTime = dbiSchedule1.Schedules(0).Start

        ' Requests a view from 09:00 to 17:00. The control picks its own TimeDistance to fit that
        ' span, and the result may be a value that is not in m_colDistances.
        dbiSchedule1.SetView(dSchedStart.Date.AddHours(9), dSchedStart.Date.AddHours(17), 0)

        'Set the time distance label 
        lblTime.Text = dbiSchedule1.TimeDistance.ToString

        'Add the time distance value to the list if it's not there so that the zoom will set to the right value when the user changes it.
        If Not m_colDistances.Contains(dbiSchedule1.TimeDistance) Then
            ' Without this step the wheel handler would find no match, and ruler drags would start
            ' from index -1.
            m_colDistances.Add(dbiSchedule1.TimeDistance)
            ' Sorting keeps the list in ascending order, so the new value sits between its
            ' neighbours for index-based stepping.
            m_colDistances.Sort()
        End If
    End Sub
#End Region

#Region "ButtonClick"
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Me.Close()
    End Sub
#End Region

End Class
