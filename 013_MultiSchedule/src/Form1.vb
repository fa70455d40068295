Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule
Imports Dbi.PIM

''' <summary>
''' Shows a five-day meeting-room planner in one dbiSchedule control. Load builds one schedule
''' object per weekday, each running from 09:00 to 17:30, and fills the room rows with bookings.
''' A right-click on a bar starts an OLE drag with a cursor sized from the bar's length, and
''' BeforeTimeBarDrop turns the drop into a move by copying the source bar and then removing it.
''' A right-press on empty space is followed through MouseDown, MouseMove and MouseUp, which
''' draw a rubber band and then add a new bar. The handlers share curItem, CurTimeBar and three
''' mode flags, so each gesture depends on ItemMouseOver leaving those values alone while it
''' runs.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Shared ruler font, assigned to every schedule object at the end of Load.
    ''' </summary>
    Dim fontRuler As Font
    Dim StartDate As Date
    ''' <summary>
    ''' The day objects exist from construction; the Sched* methods configure them, and their
    ''' Start values anchor every bar placed in AddItemsAndTimebarsToSched.
    ''' </summary>
    Dim soMonday As New dbiScheduleObject
    Dim soTuesday As New dbiScheduleObject
    Dim soWednesday As New dbiScheduleObject
    Dim soThursday As New dbiScheduleObject
    Dim soFriday As New dbiScheduleObject
    ''' <summary>
    ''' Starts as an empty item rather than Nothing, so the Not curItem Is Nothing test in
    ''' MouseDown passes even before any row has been hovered.
    ''' </summary>
    Dim curItem As New dbiScheduleItem
    Dim curStartDate, curEndDate As Date
    ''' <summary>
    ''' Rubber-band corner in control client pixels, set in MouseDown and read in MouseMove.
    ''' </summary>
    Dim curStartX, curStartY As Long
    Dim curDragCursor As Cursor
    ''' <summary>
    ''' True from a right-press on empty space until MouseUp adds the bar.
    ''' </summary>
    Dim IsNewTimebar As Boolean = False
    ''' <summary>
    ''' Bar under the mouse, or the bar being dragged; BeforeTimeBarDrop reads it as the drag
    ''' source.
    ''' </summary>
    Dim CurTimeBar As dbiTimeBarItem
    ''' <summary>
    ''' True only while DoDragDrop is running inside TimeBarClick.
    ''' </summary>
    Dim isDragDrop As Boolean = False
    Dim tbBarWidth As Integer
    ''' <summary>
    ''' While true, ItemMouseOver stops updating curItem, so the new bar goes to the row where
    ''' the press happened.
    ''' </summary>
    Dim inNewMultiSchedTimeBarMode As Boolean = False
    ''' <summary>
    ''' Friday's End time, used by MouseUp as the end of a new bar when the release point has no
    ''' date.
    ''' </summary>
    Dim lastDayOfSchedule As Date

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Steps back by the day of the month Mod 7 and sets 09:00; VB's Mod keeps the sign of
        ' the negated day, so the shift is 0 to 6 days. On the 17th, -17 Mod 7 is -3, giving
        ' the 14th at 09:00.
        StartDate = Today.AddDays(CInt(-Today.Day Mod 7)).AddHours(9)
        DbiSchedule1.TimeDistance = 36
        DbiSchedule1.LockLineHeight = False
        DbiSchedule1.TitleAlign = ContentAlignment.MiddleLeft
        DbiSchedule1.AlternateColor = True
        ' The days join the Schedules collection in call order, and SchedFriday sets
        ' lastDayOfSchedule. The bars added afterwards take their times from these Start
        ' values, so these calls must come first.
        SchedMonday()
        SchedTuesday()
        SchedWednesday()
        SchedThursday()
        SchedFriday()
        AddItemsAndTimebarsToSched()

        DbiSchedule1.AllowDrop = True
        fontRuler = New Font("Calibri", CSng(11))
        ' Runs after all Sched* calls so that every day gets the ruler font.
        For Each dsoTemp As dbiScheduleObject In DbiSchedule1.Schedules
            dsoTemp.RulerFont = fontRuler
        Next
        ' If this changes Checked, CheckedChanged fires and writes the same value back to
        ' ClosedSchedules, so the box and the control start out in agreement.
        checkboxClosedSchedules.Checked = DbiSchedule1.ClosedSchedules
    End Sub

    ''' <summary>
    ''' The day runs 8 h 30 min from its Start, so 09:00 to 17:30. RulerBackColor copies
    ''' BackColor so the ruler matches the day band. Only Monday sets TimeType.
    ''' </summary>
    Private Sub SchedMonday()
        soMonday.Start = StartDate
        soMonday.End = soMonday.Start.AddHours(8).AddMinutes(30)
        soMonday.TimeType = enumTimeType.Minutes
        soMonday.RulerDivisions = 2
        soMonday.RulerAlign = dbiScheduleObject.enumRulerAlign.Left
        soMonday.BackColor = Color.White
        soMonday.RulerBackColor = soMonday.BackColor
        soMonday.TimeFormat = "ht"
        DbiSchedule1.Schedules.Add(soMonday)
    End Sub

    ''' <summary>
    ''' Same layout as Monday, one day later, with an AliceBlue band so the days alternate.
    ''' </summary>
    Private Sub SchedTuesday()
        soTuesday.Start = StartDate.AddDays(1)
        soTuesday.End = soTuesday.Start.AddHours(8).AddMinutes(30)
        soTuesday.RulerDivisions = 2
        soTuesday.RulerAlign = dbiScheduleObject.enumRulerAlign.Left
        soTuesday.BackColor = Color.AliceBlue
        soTuesday.RulerBackColor = soTuesday.BackColor
        soTuesday.TimeFormat = "ht"
        DbiSchedule1.Schedules.Add(soTuesday)
    End Sub

    Private Sub SchedWednesday()
        soWednesday.Start = StartDate.AddDays(2)
        soWednesday.End = soWednesday.Start.AddHours(8).AddMinutes(30)
        soWednesday.RulerDivisions = 2
        soWednesday.RulerAlign = dbiScheduleObject.enumRulerAlign.Left
        soWednesday.BackColor = Color.White
        soWednesday.RulerBackColor = soWednesday.BackColor
        soWednesday.TimeFormat = "ht"
        DbiSchedule1.Schedules.Add(soWednesday)
    End Sub

    Private Sub SchedThursday()
        soThursday.Start = StartDate.AddDays(3)
        soThursday.End = soThursday.Start.AddHours(8).AddMinutes(30)
        soThursday.RulerDivisions = 2
        soThursday.RulerAlign = dbiScheduleObject.enumRulerAlign.Left
        soThursday.BackColor = Color.AliceBlue
        soThursday.RulerBackColor = soThursday.BackColor
        soThursday.TimeFormat = "ht"
        DbiSchedule1.Schedules.Add(soThursday)
    End Sub

    ''' <summary>
    ''' Friday's End is the latest time any schedule reaches, so it is kept for MouseUp.
    ''' </summary>
    Private Sub SchedFriday()
        soFriday.Start = StartDate.AddDays(4)
        soFriday.End = soFriday.Start.AddHours(8).AddMinutes(30)
        soFriday.RulerDivisions = 2
        soFriday.RulerAlign = dbiScheduleObject.enumRulerAlign.Left
        soFriday.BackColor = Color.White
        soFriday.RulerBackColor = soFriday.BackColor
        soFriday.TimeFormat = "ht"
        lastDayOfSchedule = soFriday.End
        DbiSchedule1.Schedules.Add(soFriday)
    End Sub

    ''' <summary>
    ''' Creates nine room rows and places bars by hour offsets from each day's Start; for
    ''' example AddHours(0.5) on Tuesday gives 09:30. The last four rooms get no bars, leaving
    ''' empty rows to draw in.
    ''' </summary>
    Private Sub AddItemsAndTimebarsToSched()
        Dim Item1 As New dbiScheduleItem
        Item1.Text = "Goodrich"
        DbiSchedule1.Items.Add(Item1)

        ' Goodrich
        Dim Bar As New dbiTimeBarItem
        Bar.Start = soMonday.Start.AddHours(1)
        Bar.End = soMonday.Start.AddHours(7)
        Bar.Text = "WinComp"
        Item1.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soTuesday.Start.AddHours(0.5)
        Bar.End = soTuesday.Start.AddHours(7)
        Bar.Text = "Bronson's"
        Item1.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soWednesday.Start.AddHours(2)
        Bar.End = soWednesday.Start.AddHours(8)
        Bar.Text = "Converse Bank"
        Item1.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soThursday.Start
        Bar.End = soThursday.Start.AddHours(8)
        Bar.Text = "Chemical Co."
        Item1.TimeBars.Add(Bar)

        ' Pontefract
        Dim Item2 As New dbiScheduleItem
        Item2.Text = "Pontefract"
        DbiSchedule1.Items.Add(Item2)

        Bar = New dbiTimeBarItem
        Bar.Start = soMonday.Start.AddHours(0)
        Bar.End = soMonday.Start.AddHours(7)
        Bar.Text = "Carlson's"
        Item2.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soTuesday.Start.AddHours(0.5)
        Bar.End = soTuesday.Start.AddHours(6.5)
        Bar.Text = "Westerbrook Ent."
        Item2.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soThursday.Start
        Bar.End = soThursday.Start.AddHours(7)
        Bar.Text = "Harrington Bros."
        Item2.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soFriday.Start
        Bar.End = soFriday.Start.AddHours(7)
        Bar.Text = "Tinyman Toys"
        Item2.TimeBars.Add(Bar)

        ' Kingdom
        Dim Item3 As New dbiScheduleItem
        Item3.Text = "Kingdom"
        DbiSchedule1.Items.Add(Item3)

        Bar = New dbiTimeBarItem
        Bar.Start = soTuesday.Start.AddHours(2)
        Bar.End = soTuesday.Start.AddHours(8)
        Bar.Text = "Zediniac Industries"
        Item3.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soWednesday.Start.AddHours(1.5)
        Bar.End = soWednesday.Start.AddHours(8)
        Bar.Text = "Crystal Consolidated"
        Item3.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soThursday.Start
        Bar.End = soThursday.Start.AddHours(7)
        Bar.Text = "DewPoint Inc."
        Item3.TimeBars.Add(Bar)

        ' Kenilworth
        Dim Item4 As New dbiScheduleItem
        Item4.Text = "Kenilworth"
        DbiSchedule1.Items.Add(Item4)

        Bar = New dbiTimeBarItem
        Bar.Start = soMonday.Start.AddHours(2)
        Bar.End = soMonday.Start.AddHours(8)
        Bar.Text = "Quest Controls"
        Item4.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soWednesday.Start.AddHours(0.5)
        Bar.End = soWednesday.Start.AddHours(7.5)
        Bar.Text = "Therrien and Assoc."
        Item4.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soThursday.Start.AddHours(1)
        Bar.End = soThursday.Start.AddHours(8)
        Bar.Text = "Quick as Silver"
        Item4.TimeBars.Add(Bar)

        ' Corfe
        Dim Item5 As New dbiScheduleItem
        Item5.Text = "Corfe"
        DbiSchedule1.Items.Add(Item5)

        Bar = New dbiTimeBarItem
        Bar.Start = soTuesday.Start.AddHours(1)
        Bar.End = soTuesday.Start.AddHours(9)
        Bar.Text = "Sinclair and Sons"
        Item5.TimeBars.Add(Bar)

        Bar = New dbiTimeBarItem
        Bar.Start = soFriday.Start
        Bar.End = soFriday.Start.AddHours(7)
        Bar.Text = "Garrigal/West"
        Item5.TimeBars.Add(Bar)

        ' Ludlow
        Dim Item6 As New dbiScheduleItem
        Item6.Text = "Ludlow"
        DbiSchedule1.Items.Add(Item6)

        ' Maxstoke
        Dim Item7 As New dbiScheduleItem
        Item7.Text = "Maxstoke"
        DbiSchedule1.Items.Add(Item7)

        ' Sandal
        Dim Item8 As New dbiScheduleItem
        Item8.Text = "Sandal"
        DbiSchedule1.Items.Add(Item8)

        ' Sudeley
        Dim Item9 As New dbiScheduleItem
        Item9.Text = "Sudeley"
        DbiSchedule1.Items.Add(Item9)

    End Sub

    ''' <summary>
    ''' A right-click on a bar starts a drag that lasts until the drop; a left-click only
    ''' records curItem and CurTimeBar.
    ''' </summary>
    Private Sub DbiSchedule1_TimeBarClick(ByVal sender As Object, ByVal e As TimeBarClickEventArgs) Handles DbiSchedule1.TimeBarClick
        curItem = e.ScheduleItem
        ' A negative BarIndex means the click was on the row but not on a bar.
        If e.BarIndex >= 0 Then
            CurTimeBar = e.ScheduleItem.TimeBars(e.BarIndex)
        Else
            CurTimeBar = Nothing
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Right AndAlso CurTimeBar IsNot Nothing Then
            ' Colours the source bar red while it is being dragged.
            Dim origBackColor As Color = CurTimeBar.BackColor
            CurTimeBar.BackColor = Color.Red
            isDragDrop = True
            Dim drawpen As New Pen(DbiSchedule1.BarSelectBackColor, 4)
            ' Converts the bar's length into pixels at 22 per hour, minus 2. A 6-hour bar is
            ' 360 / 60 * 22 - 2 = 130.
            tbBarWidth = DateDiff(DateInterval.Minute, CurTimeBar.Start, CurTimeBar.End) / 60 * 22 - 2
            ' The bitmap is twice the bar width plus 10 by 60, and the outline is drawn from x
            ' = tbBarWidth, so it fills the right half. For 130 that is a 270 x 60 bitmap with
            ' the outline spanning x 130 to 260.
            Dim drawbitmap As New Bitmap((tbBarWidth * 2) + 10, 60)
            Dim drawGraphics As Graphics = Graphics.FromImage(drawbitmap)
            drawGraphics.DrawRectangle(drawpen, tbBarWidth, 15, tbBarWidth, 30)
            drawGraphics.Dispose()
            drawpen.Dispose()
            Dim srcIcon As Icon = Icon.FromHandle(drawbitmap.GetHicon)
            Dim cimage As New Icon(srcIcon, 200, 100)
            srcIcon.Dispose()
            drawbitmap.Dispose()
            curDragCursor = New Cursor(cimage.Handle)

            ' DoDragDrop blocks until the drop or the cancel, and BeforeTimeBarDrop runs
            ' inside it. isDragDrop is cleared only once the call returns.
            DbiSchedule1.DoDragDrop(CurTimeBar, DragDropEffects.Move)
            isDragDrop = False
            CurTimeBar.BackColor = origBackColor
            Cursor.Current = Cursors.Default
            curDragCursor.Dispose()
            curDragCursor = Nothing
            cimage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Shows the custom cursor built in TimeBarClick whenever the current effect includes Move.
    ''' </summary>
    Private Sub DbiSchedule1_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles DbiSchedule1.GiveFeedback
        'Below code for custom drag cursor
        e.UseDefaultCursors = False
        If ((e.Effect And DragDropEffects.Move) = DragDropEffects.Move) Then
            Cursor.Current = curDragCursor
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub DbiSchedule1_ItemMouseOver(ByVal sender As Object, ByVal e As ItemMouseOverEventArgs) Handles DbiSchedule1.ItemMouseOver
        ' While a new bar is being drawn, curItem keeps the row where the press began.
        If Not inNewMultiSchedTimeBarMode Then curItem = e.ScheduleItem
        If e.BarIndex >= 0 Then
            If Not isDragDrop Then CurTimeBar = e.TimeBarItem
        Else
            ' Over empty space CurTimeBar is cleared, but not during a drag, because the drop
            ' handler still needs the source bar.
            If Not isDragDrop Then CurTimeBar = Nothing
        End If
    End Sub

    Private Sub DbiSchedule1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbiSchedule1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right-press counts as a new bar only when no bar is under the mouse and a row
            ' is known.
            If CurTimeBar Is Nothing And Not curItem Is Nothing Then
                IsNewTimebar = True
                curStartDate = DbiSchedule1.DateTimeAt(e.X)
                curStartX = e.X - 1
                ' Snaps Y to the top of the row. Rows are ItemHeightOffset + 19 = 29 pixels
                ' tall below the 50-pixel title. For e.Y = 120: (120 - 50 - 4) \ 29 = 2, then
                ' 2 * 29 + 50 = 108, and the next line adds 5 to give 113.
                curStartY = (((e.Y - DbiSchedule1.TitleHeight - 4) \ (DbiSchedule1.ItemHeightOffset + 19)) * _
                            (DbiSchedule1.ItemHeightOffset + 19)) + DbiSchedule1.TitleHeight
                curStartY = curStartY + 5
                inNewMultiSchedTimeBarMode = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs during the drag that TimeBarClick started. It turns the dropped copy into the moved
    ''' booking, then deletes the source from its row so that only one copy remains.
    ''' </summary>
    Private Sub DbiSchedule1_BeforeTimeBarDrop(ByVal sender As Object, ByVal e As BeforeTimeBarDropEventArgs) Handles DbiSchedule1.BeforeTimeBarDrop
        ' Only drops carrying a dbiTimeBarItem are handled; any other data leaves AllowDrop
        ' untouched.
        If e.drgevent.Data.GetDataPresent("Dbi.WinControl.Schedule.dbiTimeBarItem", True) Then
            ' Keeps the original length. A 6-hour bar dropped at 11:00 ends at 17:00.
            Dim secondsdiff As Long = DateDiff(DateInterval.Second, CurTimeBar.Start, CurTimeBar.End)
            e.TimeBarItem.End = e.TimeBarItem.Start.AddSeconds(secondsdiff)
            e.TimeBarItem.Data = CurTimeBar.Data
            e.TimeBarItem.Cargo = CurTimeBar.Cargo
            e.TimeBarItem.Text = CurTimeBar.Text
            e.TimeBarItem.Style = CurTimeBar.Style
            ' The body text shows the new times that result from the drop position.
            e.TimeBarItem.Body = "From: " & e.TimeBarItem.Start.ToShortTimeString _
                                    & " To: " & e.TimeBarItem.End.ToShortTimeString
            e.TimeBarItem.Font = CurTimeBar.Font
            e.TimeBarItem.Font2 = CurTimeBar.Font2
            e.TimeBarItem.SubTextFont = CurTimeBar.SubTextFont
            e.AllowDrop = True
            Dim origDSI As dbiScheduleItem
            origDSI = DbiSchedule1.NodeFromTimeBar(CurTimeBar)
            ' NodeFromTimeBar finds the row that owns the source bar; removing the bar there
            ' is what makes the drop a move rather than a copy.
            origDSI.TimeBars.Remove(CurTimeBar)
        End If

    End Sub

    Private Sub DbiSchedule1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DbiSchedule1.DragOver
        ' Auto-scrolls only for drags started by TimeBarClick.
        If isDragDrop Then ScrollControl()
    End Sub

    ''' <summary>
    ''' Finishes the new bar begun in MouseDown, running from the press time to the release
    ''' time, on curItem's row.
    ''' </summary>
    Private Sub DbiSchedule1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbiSchedule1.MouseUp
        If IsNewTimebar Then
            curEndDate = DbiSchedule1.DateTimeAt(e.X)
            ' DateTimeAt yields the default Date when the release point has no time, so the
            ' bar then runs to Friday's end.
            If curEndDate = Nothing Then curEndDate = lastDayOfSchedule
            Dim NewBar As New dbiTimeBarItem
            NewBar.Start = curStartDate
            NewBar.End = curEndDate
            NewBar.Text = "New Bar"
            curItem.TimeBars.Add(NewBar)
            IsNewTimebar = False
            DbiSchedule1.Invalidate()
            ' Clearing the mode lets ItemMouseOver track rows again.
            inNewMultiSchedTimeBarMode = False
        End If
    End Sub

    Private Sub DbiSchedule1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbiSchedule1.MouseMove
        ' Repainting synchronously on every move wipes out the rubber band drawn on the
        ' previous move.
        DbiSchedule1.Refresh()

        If IsNewTimebar Then
            Dim drawpen As New Pen(DbiSchedule1.BarSelectBackColor)
            ' Draws straight onto the control's window, outside its Paint cycle, so the band
            ' lasts only until the next repaint.
            Dim drawGraphics As Graphics = Graphics.FromHwnd(DbiSchedule1.Handle)
            ' Spans from the press point to the current X, on either side of it, with a height of
            ' ItemHeightOffset + 10 = 20 pixels.
            Dim boundaryRectangle As New Rectangle(Math.Min(curStartX, e.X), curStartY, Math.Max(1, Math.Abs(e.X - curStartX)), DbiSchedule1.ItemHeightOffset + 10)
            Dim InterpBrush As New System.Drawing.Drawing2D.LinearGradientBrush(boundaryRectangle, Color.LightSteelBlue, Color.Blue, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
            drawGraphics.FillRectangle(InterpBrush, boundaryRectangle)
            InterpBrush.Dispose()
            drawGraphics.Dispose()
            drawpen.Dispose()
        End If
        ' Auto-scrolls during a left-button drag only while bars are free to leave their own
        ' day.
        If Not checkboxClosedSchedules.Checked And MouseButtons = Windows.Forms.MouseButtons.Left Then
            ScrollControl()
        End If
    End Sub

    ''' <summary>
    ''' Compares the screen cursor position against edges worked out from the form's position
    ''' plus control offsets. Each loop keeps scrolling by one step and repainting until the
    ''' cursor leaves the edge zone, so the call does not return while the cursor stays there.
    ''' </summary>
    Private Sub ScrollControl()
        'Scroll DbiSchedule1 left or right when cursor is on edge of control
        Select Case MousePosition.X
            ' Right zone: with Me.Left = 100 and a width of 1033, scrolling starts at screen x
            ' >= 1123.
            Case Is >= Me.Left + DbiSchedule1.Width - 10
                Do While MousePosition.X >= Me.Left + DbiSchedule1.Width - 10
                    DbiSchedule1.SchedScrollValue += 1
                    DbiSchedule1.Refresh()
                Loop
            ' Left zone: just past the room list, for example 100 + 8 + 200 + 20 = 328.
            Case Is <= Me.Left + DbiSchedule1.Left + DbiSchedule1.ListWidth + 20
                Do While MousePosition.X <= Me.Left + DbiSchedule1.Left + DbiSchedule1.ListWidth + 20
                    DbiSchedule1.SchedScrollValue -= 1
                    DbiSchedule1.Refresh()
                Loop
        End Select

        'Scroll DbiSchedule1 up or down when cursor is on edge of control if DbiSchedule1 is scrollable in that direction
        If DbiSchedule1.MapVisible Then
            Select Case MousePosition.Y
                ' Bottom zone: at or below the control's bottom edge, Me.Top + 102 + 320.
                Case Is >= Me.Top + DbiSchedule1.Top + DbiSchedule1.Height
                    Do While MousePosition.Y >= Me.Top + DbiSchedule1.Top + DbiSchedule1.Height
                        DbiSchedule1.VertScrollValue += 1
                        DbiSchedule1.Refresh()
                    Loop
                ' When the map is visible, the top zone is pushed down by MapHeight as well as
                ' the title and a 30-pixel margin.
                Case Is <= Me.Top + DbiSchedule1.Top + DbiSchedule1.MapHeight + DbiSchedule1.TitleHeight + 30
                    Do While MousePosition.Y <= Me.Top + DbiSchedule1.Top + DbiSchedule1.MapHeight + DbiSchedule1.TitleHeight + 30
                        DbiSchedule1.VertScrollValue -= 1
                        DbiSchedule1.Refresh()
                    Loop
            End Select
        Else
            Select Case MousePosition.Y
                Case Is >= Me.Top + DbiSchedule1.Top + DbiSchedule1.Height
                    Do While MousePosition.Y >= Me.Top + DbiSchedule1.Top + DbiSchedule1.Height
                        DbiSchedule1.VertScrollValue += 1
                        DbiSchedule1.Refresh()
                    Loop
                ' Without the map, the top zone covers the 50-pixel title plus 30 pixels, so
                ' it ends at Me.Top + 182.
                Case Is <= Me.Top + DbiSchedule1.Top + DbiSchedule1.TitleHeight + 30
                    Do While MousePosition.Y <= Me.Top + DbiSchedule1.Top + DbiSchedule1.TitleHeight + 30
                        DbiSchedule1.VertScrollValue -= 1
                        DbiSchedule1.Refresh()
                    Loop
            End Select
        End If

    End Sub

    ''' <summary>
    ''' When checked, the control keeps bars within their own day, and MouseMove stops
    ''' auto-scrolling during left-button drags.
    ''' </summary>
    Private Sub checkboxClosedSchedules_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkboxClosedSchedules.CheckedChanged
        DbiSchedule1.ClosedSchedules = checkboxClosedSchedules.Checked
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
