Imports System
Imports Dbi.WinControl.Schedule
Imports System.Windows.Forms

''' <summary>
''' The form works with a single schedule, index 0, and every guideline operation goes through
''' Schedules(0).GuideLines. A right-click on a guideline stores its index in m_nGuideClick, and the
''' context-menu handlers read that index and check it against the current collection count before
''' acting.
''' </summary>
Public Class Form1

    'Code to setup Time Bars
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Add a schedule which is the size of the parent's client area
        Dim sched As New dbiScheduleObject
        sched.TimeType = enumTimeType.Days
        ' Start is midnight of today, so End is 48 hours later. All sample bars and guidelines
        ' below use today's date, which places them on the first of the two days.
        sched.Start = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 0, 0, 0)
        sched.End = sched.Start.AddDays(2)
        sched.RulerDivisions = 4
        sched.RulerAlign = dbiScheduleObject.enumRulerAlign.Bottom
        DbiSchedule1.Schedules.Add(sched)

        'Add schedule items to the schedule
        Dim si As dbiScheduleItem
        ' This creates ten resources named "Resource - 1" through "Resource - 10". Only resources
        ' 3, 6 and 8 get a bar, and every resource is added even when it has no bars.
        For i As Integer = 1 To 10
            si = New dbiScheduleItem("Resource - " & i.ToString)
            Select Case i
                ' The sample bars are 04:00-06:00, 05:00-07:00 and 06:00-08:00, staggered one hour
                ' apart, so the align buttons have differing starts and ends to work on.
                Case 3
                    Dim timeBar1 As New dbiTimeBarItem
                    timeBar1.Start = sched.Start.AddHours(4)
                    timeBar1.End = timeBar1.Start.AddHours(2)
                    ' The text comes from setText so it uses the same format the move, size and
                    ' insert handlers write later.
                    timeBar1.Text = setText(timeBar1.Start, timeBar1.End)
                    si.TimeBars.Add(timeBar1)
                Case 6
                    Dim timeBar1 As New dbiTimeBarItem
                    timeBar1.Start = sched.Start.AddHours(5)
                    timeBar1.End = timeBar1.Start.AddHours(2)
                    timeBar1.Text = setText(timeBar1.Start, timeBar1.End)
                    si.TimeBars.Add(timeBar1)
                Case 8
                    Dim timeBar1 As New dbiTimeBarItem
                    timeBar1.Start = sched.Start.AddHours(6)
                    timeBar1.End = timeBar1.Start.AddHours(2)
                    timeBar1.Text = setText(timeBar1.Start, timeBar1.End)
                    si.TimeBars.Add(timeBar1)
                Case Else
            End Select
            DbiSchedule1.Items.Add(si)
        Next


        'Add guidelines for first schedule
        DbiSchedule1.SnapToGuideLines = True
        ' Three guidelines are added at 02:06, 04:08 and 10:30 today. ImageIndex selects an image
        ' from ImageList1, which the designer assigns as GuideImages. The third guideline sets no
        ' LineColor.
        Dim g As New dbiGuideLine
        g.LineTime = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 2, 6, 0)
        g.ImageIndex = 0
        g.LineColor = System.Drawing.Color.LightGray
        DbiSchedule1.Schedules(0).GuideLines.Add(g)

        ' g is pointed at a fresh instance so each Add receives its own object.
        g = New dbiGuideLine
        g.LineTime = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 4, 8, 0)
        g.ImageIndex = 3
        g.LineColor = System.Drawing.Color.Blue
        DbiSchedule1.Schedules(0).GuideLines.Add(g)

        g = New dbiGuideLine
        g.LineTime = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 10, 30, 0)
        g.ImageIndex = 1
        DbiSchedule1.Schedules(0).GuideLines.Add(g)

    End Sub

    'reset Edit Mode to edit if "Reset Edit Mode" checkbox is checked
    Private Sub DbiSchedule1_AfterGuideLineInserted(ByVal sender As System.Object, ByVal e As AfterGuideLineInsertedEventArgs) Handles DbiSchedule1.AfterGuideLineInserted
        ' Setting optEdit.Checked also raises optEdit_CheckedChanged, because that button was
        ' unchecked while Guideline mode was on. That handler sets EditMode again and disables
        ' chkReset.
        If chkReset.Checked Then
            DbiSchedule1.EditMode = enumEditMode.Edit
            optEdit.Checked = True
        End If
    End Sub

    'reset Edit Mode to edit if "Reset Edit Mode" checkbox is checked
    Private Sub DbiSchedule1_AfterGuideLineMoved(ByVal sender As System.Object, ByVal e As AfterGuideLineMovedEventArgs) Handles DbiSchedule1.AfterGuideLineMoved
        If chkReset.Checked Then
            DbiSchedule1.EditMode = enumEditMode.Edit
            optEdit.Checked = True
        End If
        ' This clears the time readout that GuideLineMove placed on the schedule, so it does not
        ' stay up after the drag ends.
        toolTip1.RemoveAll()
    End Sub

    'reset Edit Mode to edit if "Reset Edit Mode" checkbox is checked
    Private Sub DbiSchedule1_AfterGuideLineRemoved(ByVal sender As System.Object, ByVal e As AfterGuideLineRemovedEventArgs) Handles DbiSchedule1.AfterGuideLineRemoved
        If chkReset.Checked Then
            DbiSchedule1.EditMode = enumEditMode.Edit
            optEdit.Checked = True
        End If
        ' A removal can come straight after a drag, so the move tooltip is cleared here as well.
        toolTip1.RemoveAll()
    End Sub

    'to show the tooltip containing time value that shows time where the Guideline is on the schedule
    Private Sub DbiSchedule1_GuideLineMove(ByVal sender As System.Object, ByVal e As GuideLineMoveEventArgs) Handles DbiSchedule1.GuideLineMove
        ' The tooltip is rewritten on every move event with the line's time, using the default
        ' DateTime format of the current culture.
        toolTip1.SetToolTip(DbiSchedule1, e.LineTime.ToString)
    End Sub

    'to show the context menu at specified guideline
    Dim m_nGuideClick As Integer
    ''' <summary>
    ''' m_nGuideClick starts at 0, the Integer default. Until the first right-click, the menu
    ''' handlers therefore act on guideline 0 if one exists.
    ''' </summary>
    Private Sub DbiSchedule1_GuideLineClick(ByVal sender As Object, ByVal e As GuideLineClickEventArgs) Handles DbiSchedule1.GuideLineClick
        If e.Button = MouseButtons.Right Then
            Dim tmp As ToolStripMenuItem
            m_nGuideClick = e.LineIndex
            ' Items(2) is ToolStripMenuItem3, "Lock Guide Line", because of the order in the
            ' designer's AddRange. Reordering the menu breaks this cast. The check mark mirrors
            ' the clicked line's current Locked state.
            tmp = CType(ContextMenuStrip1.Items(2), ToolStripMenuItem)
            tmp.Checked = e.GuideLine.Locked
            ' Cursor.Position is in screen coordinates. PointToClient converts it so the menu
            ' opens under the pointer relative to DbiSchedule1.
            ContextMenuStrip1.Show(DbiSchedule1, DbiSchedule1.PointToClient(Cursor.Position)) ' Shows your ToolStrip
        End If
    End Sub

    ' Update the text of the Time Bars
    Private Sub DbiSchedule1_AfterTimeBarMoved(ByVal sender As Object, ByVal e As AfterTimeBarMovedEventArgs) Handles DbiSchedule1.AfterTimeBarMoved
        ' After a drag the bar's Start and End have changed, so the text is rebuilt to show the
        ' new times.
        e.TimeBarItem.Text = setText(e.TimeBarItem.Start, e.TimeBarItem.End)
    End Sub
    ' Update the text of the Time Bars
    Private Sub DbiSchedule1_AfterTimeBarSized(ByVal sender As Object, ByVal e As AfterTimeBarSizedEventArgs) Handles DbiSchedule1.AfterTimeBarSized
        e.TimeBarItem.Text = setText(e.TimeBarItem.Start, e.TimeBarItem.End)
    End Sub
    ' Update the text of the Time Bars
    Private Sub DbiSchedule1_AfterTimeBarInserted(ByVal sender As Object, ByVal e As AfterTimeBarInsertedEventArgs) Handles DbiSchedule1.AfterTimeBarInserted
        e.TimeBarItem.Text = setText(e.TimeBarItem.Start, e.TimeBarItem.End)
    End Sub

    'show panel to edit guideline properties
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The dialog is filled from the clicked guideline and shown modally. Its values are
        ' written back only when it returns OK.
        Dim gl As New GuideLineInfo
        Dim dat As Date
        Dim dtg As Date
        ' The bounds check rejects a stale index, such as the -1 set after a removal or any index
        ' left over after Clear or other deletions.
        If m_nGuideClick >= 0 And m_nGuideClick < DbiSchedule1.Schedules(0).GuideLines.Count Then
            gl.dtLine.Value = DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineTime
            ' The color is mapped to a combo name by Color equality, so only these seven named
            ' colors get a name. Any other color leaves the combo text empty.
            Select Case DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor
                Case System.Drawing.Color.Orange
                    gl.cmbColor.Text = "Orange"
                Case System.Drawing.Color.Green
                    gl.cmbColor.Text = "Green"
                Case System.Drawing.Color.DarkGreen
                    gl.cmbColor.Text = "Dark Green"
                Case System.Drawing.Color.Blue
                    gl.cmbColor.Text = "Blue"
                Case System.Drawing.Color.DarkBlue
                    gl.cmbColor.Text = "Dark Blue"
                Case System.Drawing.Color.DarkGray
                    gl.cmbColor.Text = "Dark Gray"
                Case System.Drawing.Color.LightGray
                    gl.cmbColor.Text = "Light Gray"
                Case Else
                    gl.cmbColor.Text = ""
            End Select
            ' This mapping must stay in step with the reverse mapping on OK. Indexes outside 0-3
            ' show as empty text.
            Select Case DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).ImageIndex
                Case 0
                    gl.cmbImage.Text = "Gray"
                Case 1
                    gl.cmbImage.Text = "Orange"
                Case 2
                    gl.cmbImage.Text = "Green"
                Case 3
                    gl.cmbImage.Text = "Blue"
                Case Else
                    gl.cmbImage.Text = ""
            End Select
            gl.chkLocked.Checked = DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).Locked
            ' NumericUpDown.Value throws if Width falls outside the control's Minimum..Maximum
            ' range.
            gl.NumericUpDownWidth.Value = DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).Width
            If gl.ShowDialog() = DialogResult.OK Then
                ' Only the time of day is taken from the dialog, and the guideline keeps its own
                ' date. For example, a line on day one at 02:06 edited to 15:45:00 becomes day one
                ' at 15:45:00, and any milliseconds are dropped.
                dat = DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineTime
                dtg = gl.dtLine.Value
                DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineTime = New Date(dat.Year, dat.Month, dat.Day, dtg.Hour, dtg.Minute, dtg.Second)
                ' Empty or unrecognised color text falls back to the control-wide GuideLineColor.
                Select Case gl.cmbColor.Text
                    Case "Orange"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = System.Drawing.Color.Orange
                    Case "Green"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = System.Drawing.Color.Green
                    Case "Dark Green"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = System.Drawing.Color.DarkGreen
                    Case "Blue"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = System.Drawing.Color.Blue
                    Case "Dark Blue"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = System.Drawing.Color.DarkBlue
                    Case "Dark Gray"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = System.Drawing.Color.DarkGray
                    Case "Light Gray"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = System.Drawing.Color.LightGray
                    Case Else
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).LineColor = DbiSchedule1.GuideLineColor
                End Select
                ' Unrecognised image text sets ImageIndex to -1.
                Select Case gl.cmbImage.Text
                    Case "Gray"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).ImageIndex = 0
                    Case "Orange"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).ImageIndex = 1
                    Case "Green"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).ImageIndex = 2
                    Case "Blue"
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).ImageIndex = 3
                    Case Else
                        DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).ImageIndex = -1
                End Select
                DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).Locked = gl.chkLocked.Checked
                DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).Width = Convert.ToInt32(gl.NumericUpDownWidth.Value)
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly here.
            gl.Dispose()
        End If
    End Sub

    'to remove the guideline in the schedule
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If m_nGuideClick >= 0 And m_nGuideClick < DbiSchedule1.Schedules(0).GuideLines.Count Then
            ' After RemoveAt the index is set to -1, so the menu items do nothing until another
            ' right-click selects a line.
            DbiSchedule1.Schedules(0).GuideLines.RemoveAt(m_nGuideClick)
            m_nGuideClick = -1
        End If
    End Sub

    'to lock the guideline
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If m_nGuideClick >= 0 And m_nGuideClick < DbiSchedule1.Schedules(0).GuideLines.Count Then
            ' The menu item has no CheckOnClick in the designer, so Checked still holds the state
            ' copied from Locked when the menu opened. Inverting it toggles the lock: a locked
            ' line shows checked, and clicking unlocks it.
            DbiSchedule1.Schedules(0).GuideLines.Item(m_nGuideClick).Locked = Not ToolStripMenuItem3.Checked
        End If
    End Sub

    'change EditMode to Edit 
    Private Sub optEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEdit.CheckedChanged
        ' chkReset applies only in Guideline mode, so it is disabled in the other modes.
        DbiSchedule1.EditMode = enumEditMode.Edit
        chkReset.Enabled = False
    End Sub

    'change EditMode to Select
    Private Sub optSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelect.CheckedChanged
        DbiSchedule1.EditMode = enumEditMode.Select
        chkReset.Enabled = False
    End Sub

    'change EditMode to Guideline
    Private Sub optGuidelines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGuidelines.CheckedChanged
        ' This is the only place chkReset is enabled.
        DbiSchedule1.EditMode = enumEditMode.Guideline
        chkReset.Enabled = True
    End Sub

    'remove all the guidelines in the schedule
    Private Sub ButtonClearGuidelines_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClearGuidelines.Click
        ' m_nGuideClick is left unchanged, but the bounds checks in the menu handlers stop it from
        ' being used on an empty list.
        DbiSchedule1.Schedules(0).GuideLines.Clear()
    End Sub

    'align Timebar left
    Private Sub ButtonAlignTBLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAlignTBLeft.Click
        ' d starts at the schedule End and is lowered to the earliest Start among the selected
        ' bars. For bars at 04:00 and 05:00, d is 04:00.
        Dim d As Date = DbiSchedule1.Schedules(0).End
        Dim dt As Date
        Dim disp As TimeSpan
        Dim ds As TimeSpan
        Dim guideFound As dbiGuideLine = Nothing
        Dim tb As dbiTimeBarItem
        If DbiSchedule1.SelectedTimeBars.Count > 0 Then
            For Each tb In DbiSchedule1.SelectedTimeBars
                If tb.Start < d Then
                    d = tb.Start
                End If
            Next
            ' The initial best distance is d minus the schedule Start, 4 hours in the example.
            ' Only a guideline strictly closer than that can be chosen, so a line exactly at the
            ' schedule start never wins.
            ds = d.Subtract(DbiSchedule1.Schedules(0).Start)
            Dim g As dbiGuideLine
            For Each g In DbiSchedule1.Schedules(0).GuideLines
                disp = d.Subtract(g.LineTime)
                ' Guidelines after d give a negative distance and are skipped. The comparison is
                ' strict, so the first of several equally near lines wins. In the example 04:08
                ' and 10:30 are skipped and 02:06, 1h54 away, is chosen.
                If disp.TotalSeconds >= 0 Then
                    If ds.TotalSeconds > disp.TotalSeconds Then
                        guideFound = g
                        ds = disp
                    End If
                End If
            Next
            If guideFound Is Nothing Then
                MsgBox("There are no guidelines to left align the selected bars to.  Please place a guideline to the left of the selected time bars.", MsgBoxStyle.Information, "Unable to left align Time Bars") : Exit Sub
            End If
            ' Every selected bar keeps its duration and gets the guideline as its Start, so all of
            ' them line up. For example, 05:00-07:00 becomes 02:06-04:06.
            For Each tb In DbiSchedule1.SelectedTimeBars
                dt = tb.End
                disp = dt.Subtract(tb.Start)
                tb.Start = guideFound.LineTime
                tb.End = tb.Start.Add(disp)
                tb.Text = setText(tb.Start, tb.End)
            Next
        Else
            MsgBox("There are no time bars selected.  Please select at least one time bar before selecting to left align.", MsgBoxStyle.Information, "Unable to left align Time Bars")
        End If

    End Sub

    'align Timebar right
    Private Sub ButtonAlignTBRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAlignTBRight.Click
        ' This mirrors the left align: d becomes the latest End among the selected bars. For bars
        ' ending 06:00 and 08:00, d is 08:00.
        Dim d As Date = DbiSchedule1.Schedules(0).Start
        Dim dt As Date
        Dim disp As TimeSpan
        Dim ds As TimeSpan
        Dim guideFound As dbiGuideLine = Nothing
        Dim tb As dbiTimeBarItem
        If DbiSchedule1.SelectedTimeBars.Count > 0 Then
            For Each tb In DbiSchedule1.SelectedTimeBars
                If tb.End > d Then
                    d = tb.End
                End If
            Next
            dt = DbiSchedule1.Schedules(0).End
            ' The initial best distance runs from d to the schedule End. Only guidelines at or
            ' after d qualify, and the nearest one wins. In the example 02:06 and 04:08 are
            ' skipped and 10:30, 2h30 away, is chosen.
            ds = dt.Subtract(d)
            Dim g As dbiGuideLine
            For Each g In DbiSchedule1.Schedules(0).GuideLines
                dt = g.LineTime
                disp = dt.Subtract(d)
                If disp.TotalSeconds >= 0 Then
                    If ds.TotalSeconds > disp.TotalSeconds Then
                        guideFound = g
                        ds = disp
                    End If
                End If
            Next
            If guideFound Is Nothing Then
                MsgBox("There are no guidelines to right align the selected bars to.  Please place a guideline to the right of the selected time bars.", MsgBoxStyle.Information, "Unable to right align Time Bars") : Exit Sub
            End If
            ' The duration is taken before End moves, and Start is then rebuilt from it. For
            ' example, 04:00-06:00 becomes 08:30-10:30, ending on the guideline.
            For Each tb In DbiSchedule1.SelectedTimeBars
                dt = tb.End
                disp = dt.Subtract(tb.Start)
                tb.End = guideFound.LineTime
                dt = tb.End
                tb.Start = dt.Subtract(disp)
                tb.Text = setText(tb.Start, tb.End)
            Next
        Else
            MsgBox("There are no time bars selected.  Please select at least one time bar before selecting to right align.", MsgBoxStyle.Information, "Unable to right align Time Bars")
        End If

    End Sub

    'allow vertical movement
    Private Sub chkVertical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVertical.CheckedChanged
        DbiSchedule1.AllowVertMoves = chkVertical.Checked
    End Sub

    'change the distance in which the magnetic move of time bar to the guideline
    Private Sub cmbDistance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistance.SelectedIndexChanged
        ' The items are "1" to "10" in order, so index 4 ("5") gives a distance of 5. The label
        ' describes the distance as pixels.
        DbiSchedule1.GuideLineDistance = cmbDistance.SelectedIndex + 1
    End Sub

    'change the position of the guideline to behind time bar
    Private Sub radioButtonBehindTimeBars_CheckedChanged(sender As Object, e As EventArgs) Handles radioButtonBehindTimeBars.CheckedChanged
        ' CheckedChanged fires on both radio buttons when the choice flips. The Checked test means
        ' only the newly checked one writes GuideLinePosition.
        If radioButtonBehindTimeBars.Checked Then
            DbiSchedule1.GuideLinePosition = enumGuideLinePosition.Behind
        End If
    End Sub

    'change the position of the guideline to over time bar
    Private Sub radioButtonOverTimeBars_CheckedChanged(sender As Object, e As EventArgs) Handles radioButtonOverTimeBars.CheckedChanged
        If radioButtonOverTimeBars.Checked Then
            DbiSchedule1.GuideLinePosition = enumGuideLinePosition.Over
        End If
    End Sub

    'exit the app
    Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button1.Click
        Close()
    End Sub

    'set the time bar text 
    Private Function setText(ByVal startDateTime As DateTime, ByVal endDateTime As DateTime) As String
        ' ToShortTimeString uses the current thread culture and drops the date. Under en-US a
        ' 04:00-06:00 bar reads "4:00 AM - 6:00 AM", and a bar crossing midnight shows only the
        ' two times.
        Return startDateTime.ToShortTimeString + " - " + endDateTime.ToShortTimeString
    End Function
End Class
