Imports System
Imports Dbi.WinControl.Schedule

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Builds one schedule definition on load, adds ten resource rows, then checks three option
    ''' controls so their handlers apply the starting settings. Every other handler reads or writes
    ''' Schedules(0), so the schedule added here must exist before they run. The time-type handlers
    ''' set TimeType, DateFormat and RulerDivisions, enable only the format groups that fit that
    ''' scale, and call SetTimeDistance so the screen spacing, the print spacing and the label stay
    ''' equal. The ValuePoint and UserDrawnRulerSegment handlers restyle ruler text while the
    ''' control paints, and m_nWeekNum carries state from one segment call to the next.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' sc becomes the only schedule in the collection, so every later Schedules(0) refers to
        ' it.
        Dim sc As New dbiScheduleObject
        Dim dt As DateTime = Date.Now
    
        DbiSchedule1.HeaderHeight = 50
    
        sc.TimeType = enumTimeType.Hour
        ' Now.Date is today at midnight, so the timeline starts on a day boundary, and End lands
        ' two years later: a start of 1 March gives an end of 1 March two years on.
        sc.Start = Now.Date
        sc.End = sc.Start.AddYears(2)
        sc.DayLength = 1
        sc.DateFormat = "dddd, MMMM d/yyyy"
        ' Same divisions and date format that optHours_CheckedChanged sets, so the initial state
        ' matches the Hours option.
        sc.RulerDivisions = 4
        ' Added before the Checked assignments below, because their handlers index Schedules(0)
        ' and would fail on an empty collection.
        DbiSchedule1.Schedules.Add(sc)
        ' Produces rows named "Resource - 1" through "Resource - 10".
        For i = 1 To 10
            Dim it As dbiScheduleItem = New dbiScheduleItem("Resource - " + i.ToString)
        
            DbiSchedule1.Items.Add(it)
        Next
        ' These controls start unchecked, so setting them True raises their CheckedChanged
        ' handlers, which push the values into the schedule.
        chkMajorTimeLine.Checked = True
        chkUserDrawnRulerSegments.Checked = True
        ' Selecting Hours last applies the hour settings, disables the month and year groups, and
        ' sets a time distance of 60.
        optHours.Checked = True
    End Sub
    Private Sub optHours_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optHours.CheckedChanged
        ' Guards against an empty collection, as the centre, month-dates and year-months handlers
        ' do.
        If (DbiSchedule1.Schedules.Count > 0) Then
            DbiSchedule1.Schedules(0).TimeType = enumTimeType.Hour
            DbiSchedule1.Schedules(0).DateFormat = "dddd, MMMM d/yyyy"
            DbiSchedule1.Schedules(0).RulerDivisions = 4
        End If
    
        ' At the Hours scale the year and month format choices do not apply, so the groups and
        ' their radio buttons are all disabled and both notes hidden.
        grpYear.Enabled = False
        optYrWeeks.Enabled = False
        optYrMonths.Enabled = False
        optYrQuarters.Enabled = False
    
        grpMonth.Enabled = False
        optMnWeeks.Enabled = False
        optMnDates.Enabled = False
    
        lblName.Visible = False
        lblSnap2Divisions.Visible = False
    
        ' The Display Days box is enabled only at the Days scale.
        GroupBoxDisplayDays.Enabled = False
    
        ' 60 is above 59, so the ruler segment handler labels weeks "Week n" at this scale.
        SetTimeDistance(60)
        ' Re-syncs the checkbox from the schedule. Months and Years set
        ' DisplayUserDrawnRulerSegments to False, so after either one the segments stay off until
        ' the user checks the box again.
        chkUserDrawnRulerSegments.Checked = DbiSchedule1.Schedules(0).DisplayUserDrawnRulerSegments
        groupBoxUserDrawnRulerSegments.Visible = True
    End Sub
    Private Sub optDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optDays.CheckedChanged
        ' No count guard here. This handler runs only from a user click after the load handler has
        ' added the schedule.
        DbiSchedule1.Schedules(0).TimeType = enumTimeType.Days
        DbiSchedule1.Schedules(0).DateFormat = "MMMM d/yyyy"
        DbiSchedule1.Schedules(0).RulerDivisions = 2
    
        grpYear.Enabled = False
        optYrWeeks.Enabled = False
        optYrMonths.Enabled = False
        optYrQuarters.Enabled = False
    
        grpMonth.Enabled = False
        optMnWeeks.Enabled = False
        optMnDates.Enabled = False
    
        lblName.Visible = False
        lblSnap2Divisions.Visible = False
    
        GroupBoxDisplayDays.Enabled = True
    
        ' 48 falls between 41 and 59, so week segments are labelled "Wk n".
        SetTimeDistance(48)
        chkUserDrawnRulerSegments.Checked = DbiSchedule1.Schedules(0).DisplayUserDrawnRulerSegments
        groupBoxUserDrawnRulerSegments.Visible = True
    End Sub
    Private Sub optWeeks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optWeeks.CheckedChanged
        ' Same settings as Days, except that Display Days stays disabled.
        DbiSchedule1.Schedules(0).TimeType = enumTimeType.Weeks
        DbiSchedule1.Schedules(0).DateFormat = "MMMM d/yyyy"
        DbiSchedule1.Schedules(0).RulerDivisions = 2
    
        grpYear.Enabled = False
        optYrWeeks.Enabled = False
        optYrMonths.Enabled = False
        optYrQuarters.Enabled = False
    
        grpMonth.Enabled = False
        optMnWeeks.Enabled = False
        optMnDates.Enabled = False
    
        lblName.Visible = False
        lblSnap2Divisions.Visible = False
    
        GroupBoxDisplayDays.Enabled = False
    
        ' Same distance as Days, so week segments again read "Wk n".
        SetTimeDistance(48)
        chkUserDrawnRulerSegments.Checked = DbiSchedule1.Schedules(0).DisplayUserDrawnRulerSegments
        groupBoxUserDrawnRulerSegments.Visible = True
    End Sub
    Private Sub optMonths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optMonths.CheckedChanged
        DbiSchedule1.Schedules(0).TimeType = enumTimeType.Month
        DbiSchedule1.Schedules(0).DateFormat = "MMMM/yyyy"
        DbiSchedule1.Schedules(0).RulerDivisions = 7
    
        grpYear.Enabled = False
        optYrWeeks.Enabled = False
        optYrMonths.Enabled = False
        optYrQuarters.Enabled = False
    
        ' Month Format is enabled only at the Months scale.
        grpMonth.Enabled = True
        optMnWeeks.Enabled = True
        optMnDates.Enabled = True
    
        lblName.Visible = False
        lblSnap2Divisions.Visible = False
    
        GroupBoxDisplayDays.Enabled = False
    
        ' At 8 the segment handler would assign no text, since it is 40 or less.
        SetTimeDistance(8)
    
        ' The group is hidden and the feature is turned off together, so the user cannot re-enable
        ' segments at this scale.
        groupBoxUserDrawnRulerSegments.Visible = False
        DbiSchedule1.Schedules(0).DisplayUserDrawnRulerSegments = False

    End Sub
    Private Sub chkDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkDays.CheckedChanged
        ' The value stays on the schedule after switching away from Days, even though the box
        ' becomes disabled.
        DbiSchedule1.Schedules(0).DisplayDays = chkDays.Checked
    End Sub
    Private Sub optYears_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optYears.CheckedChanged
        DbiSchedule1.Schedules(0).TimeType = enumTimeType.Year
        DbiSchedule1.Schedules(0).DateFormat = "MMMM d/yyyy"
        DbiSchedule1.Schedules(0).RulerDivisions = 0
    
        grpYear.Enabled = True
        optYrWeeks.Enabled = True
        optYrMonths.Enabled = True
        optYrQuarters.Enabled = True
    
        grpMonth.Enabled = False
        optMnWeeks.Enabled = False
        optMnDates.Enabled = False
    
        GroupBoxDisplayDays.Enabled = False
        lblSnap2Divisions.Visible = False
    
        ' The name note is shown for Months and Quarters year formats and hidden for Weeks.
        If (optYrWeeks.Checked) Then
            lblName.Visible = False
        Else
            lblName.Visible = True
        End If
    
        ' Distance follows the current YearFormat: Weeks gives 6, Months 2, and anything else
        ' (Quarters) 1. These must stay equal to the values in the year-format handlers.
        If (DbiSchedule1.Schedules(0).YearFormat) = dbiScheduleObject.enumYearFormat.Weeks Then
            SetTimeDistance(6)
        ElseIf DbiSchedule1.Schedules(0).YearFormat = dbiScheduleObject.enumYearFormat.Months Then
            SetTimeDistance(2)
        Else
            SetTimeDistance(1)
        End If
        groupBoxUserDrawnRulerSegments.Visible = False
        DbiSchedule1.Schedules(0).DisplayUserDrawnRulerSegments = False
    End Sub
    Private Sub optLeft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optLeft.CheckedChanged
        ' Left, Right and Center all use a LineMaxSize of 10. Over uses 4.
        DbiSchedule1.Schedules(0).RulerAlign = dbiScheduleObject.enumRulerAlign.Left
        DbiSchedule1.Schedules(0).LineMaxSize = 10
    End Sub
    Private Sub optRight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optRight.CheckedChanged
        DbiSchedule1.Schedules(0).RulerAlign = dbiScheduleObject.enumRulerAlign.Right
        DbiSchedule1.Schedules(0).LineMaxSize = 10
    End Sub
    Private Sub optCenter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optCenter.CheckedChanged
        ' The designer marks optCenter checked inside InitializeComponent, which raises this
        ' handler before any schedule has been added. Without the guard, Schedules(0) would fail.
        If (DbiSchedule1.Schedules.Count > 0) Then
            DbiSchedule1.Schedules(0).RulerAlign = dbiScheduleObject.enumRulerAlign.Center
            DbiSchedule1.Schedules(0).LineMaxSize = 10
        End If
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles RadioButton3.CheckedChanged
        ' RadioButton3 is the button captioned "Over".
        DbiSchedule1.Schedules(0).RulerAlign = dbiScheduleObject.enumRulerAlign.Over
        DbiSchedule1.Schedules(0).LineMaxSize = 4
    End Sub
    Private Sub optMnWeeks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optMnWeeks.CheckedChanged
        DbiSchedule1.Schedules(0).MonthFormat = dbiScheduleObject.enumMonthFormat.Weeks
    End Sub
    Private Sub optMnDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optMnDates.CheckedChanged
        ' Needed for the same reason as in optCenter: the designer checks optMnDates before the
        ' load handler runs.
        If (DbiSchedule1.Schedules.Count > 0) Then
            DbiSchedule1.Schedules(0).MonthFormat = dbiScheduleObject.enumMonthFormat.Dates
        End If
    End Sub
    Private Sub optYrWeeks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optYrWeeks.CheckedChanged
        ' This handler does not test Checked, so it also runs when the button is being unchecked.
        DbiSchedule1.Schedules(0).YearFormat = dbiScheduleObject.enumYearFormat.Weeks
        SetTimeDistance(6)
        lblName.Visible = False
        lblSnap2Divisions.Visible = False
    End Sub
    Private Sub optYrMonths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optYrMonths.CheckedChanged
        ' The designer checks optYrMonths during InitializeComponent, when the collection is still
        ' empty.
        If (DbiSchedule1.Schedules.Count > 0) Then
            DbiSchedule1.Schedules(0).YearFormat = dbiScheduleObject.enumYearFormat.Months
            SetTimeDistance(2)
            lblName.Visible = True
            lblSnap2Divisions.Visible = False
        End If
    End Sub
    Private Sub optYrQuarters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optYrQuarters.CheckedChanged
        DbiSchedule1.Schedules(0).YearFormat = dbiScheduleObject.enumYearFormat.Quarters
        SetTimeDistance(1)
        lblName.Visible = True
        lblSnap2Divisions.Visible = False
    End Sub
    Private Sub optS2DOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optS2DOn.CheckedChanged
        lblName.Visible = False
        lblSnap2Divisions.Visible = True
        ' The handler also fires when the button is unchecked, so the Checked test stops turning
        ' snapping off from running the On branch.
        If (optS2DOn.Checked) Then
            DbiSchedule1.SnapToDivisions = enumSnapToDivisions.Normal
        End If
    End Sub
    Private Sub optS2DOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optS2DOff.CheckedChanged
        lblName.Visible = False
        lblSnap2Divisions.Visible = True
        If (optS2DOff.Checked) Then
            DbiSchedule1.SnapToDivisions = enumSnapToDivisions.Off
        End If
    End Sub
    Private Sub DbiSchedule1_ValuePoint(ByVal sender As System.Object, ByVal e As Dbi.WinControl.Schedule.ValuePointEventArgs) _
    Handles DbiSchedule1.ValuePoint
        ' Year scale with Months format appends a period to each ruler label the control supplies.
        If (DbiSchedule1.Schedules(0).TimeType = enumTimeType.Year And DbiSchedule1.Schedules(0).YearFormat = dbiScheduleObject.enumYearFormat.Months) Then
            e.Text += "."
        ElseIf (DbiSchedule1.Schedules(0).TimeType = enumTimeType.Year And DbiSchedule1.Schedules(0).YearFormat = dbiScheduleObject.enumYearFormat.Quarters) Then
            ' Quarter values are shown as "n Qtr". Select works on Value - 1, so Value 2 hits Case
            ' 1 (DodgerBlue, bold). Values outside 1..4 keep the default colour and font.
            e.Text = e.Value.ToString.TrimStart + " Qtr"
            Select Case e.Value - 1
                Case 0
                    e.ForeColor = Color.Green
                Case 1
                    e.ForeColor = Color.DodgerBlue
                    ' Copies the ruler font's family, size and unit, so only the style changes.
                    e.Font = New Font(DbiSchedule1.RulerFont.FontFamily, _
                        DbiSchedule1.RulerFont.Size, FontStyle.Bold, DbiSchedule1.RulerFont.Unit)
                Case 2
                    e.ForeColor = Color.DarkGoldenrod
                Case 3
                    e.ForeColor = Color.DarkBlue
                    e.Font = New Font(DbiSchedule1.RulerFont.FontFamily, _
                        DbiSchedule1.RulerFont.Size, FontStyle.Italic, DbiSchedule1.RulerFont.Unit)
            End Select
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The same value goes to screen and print spacing. UserDrawnRulerSegment reads TimeDistance to
    ''' decide how long its week label is.
    ''' </summary>
    Private Sub SetTimeDistance(ByVal nDistance As Integer)
        DbiSchedule1.TimeDistance = nDistance
        DbiSchedule1.PrintTimeDistance = nDistance
        lblTimeDis.Text = nDistance.ToString.TrimStart
    End Sub
    'Flag for week #
    Public m_nWeekNum As Integer
    Private Sub chkMajorTimeLine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMajorTimeLine.CheckedChanged
        DbiSchedule1.Schedules(0).MajorTimeLine = chkMajorTimeLine.Checked
    End Sub
    'Mark every other week in DarkGreen
    Private Sub DbiSchedule1_UserDrawnRulerSegment(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.UserDrawnRulerSegmentEventArgs) Handles DbiSchedule1.UserDrawnRulerSegment
        ' Called once per ruler segment. Only the first segment of each week gets a label, and
        ' every segment is shaded by week parity.
        Dim nWeekNumber As Integer = 0
        'Calendar object lives in DateTimeFormatInfo- which is available depending on 
        'current culture- comes from regional settings on the box
        Dim dtfi As System.Globalization.DateTimeFormatInfo = System.Globalization.DateTimeFormatInfo.CurrentInfo
        Dim oCalendar As System.Globalization.Calendar = dtfi.Calendar
        ' At segment 0, -99 is stored because it never equals a calendar week number. This makes
        ' the first segment of every pass get a label, even if the previous pass ended in the same
        ' week.
        If e.Segment = 0 Then m_nWeekNum = -99
        ' The week number uses the culture's own rule and first day. Two dates in the same week
        ' give the same number, so only the first of them passes the test below.
        nWeekNumber = oCalendar.GetWeekOfYear(e.DateTime, dtfi.CalendarWeekRule, dtfi.FirstDayOfWeek)

        'draw ruler
        If nWeekNumber <> m_nWeekNum Then
            m_nWeekNum = nWeekNumber
            ' TimeDistance 60 (Hours) gives "Week n", and 48 (Days, Weeks) gives "Wk n". At 40 or
            ' less no text is assigned, and later segments of the same week keep the text the
            ' control supplied.
            If DbiSchedule1.TimeDistance > 59 Then
                e.Text = "Week " + nWeekNumber.ToString
            ElseIf DbiSchedule1.TimeDistance > 40 Then
                e.Text = "Wk " + nWeekNumber.ToString
            End If
        End If
        'This handles drawing a backcolor for the times
        If (nWeekNumber Mod 2) = 0 Then
            Dim brushMidColor As SolidBrush = New SolidBrush(Color.DarkGreen)
            e.Graphics.FillRectangle(brushMidColor, e.Rect)
            brushMidColor.Dispose()
            e.ForeColor = Color.White
        End If
        Dim brush As SolidBrush
        If nWeekNumber Mod 2 = 0 Then
            brush = New SolidBrush(Color.DarkGreen)
            e.ForeColor = Color.White
        Else
            ' Odd weeks get a light gray fill with black text.
            brush = New SolidBrush(Color.LightGray)
            e.ForeColor = Color.Black
            e.Graphics.FillRectangle(brush, e.Rect)
        End If
        ' A brush is created on every segment call, so it is disposed here rather than kept.
        brush.Dispose()
    End Sub
    Private Sub chkUserDrawnRulerSegments_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserDrawnRulerSegments.CheckedChanged
        ' The Hours, Days and Weeks handlers read this property back into the checkbox, so the two
        ' stay in step.
        DbiSchedule1.Schedules(0).DisplayUserDrawnRulerSegments = chkUserDrawnRulerSegments.Checked
    End Sub
End Class
