Imports System.Drawing
Imports Dbi
Imports Dbi.PIM
Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule

''' <summary>
''' This Windows Form demonstrates the functionality of the dbiSchedule WinControl, 
''' that relates to colors.
''' </summary>
''' <remarks></remarks>
Public Class Form1

    ''' <summary>
    ''' Builds everything the buttons later change: one schedule object, 13 rows (3 of them
    ''' headers), the weekend days and the watermark styling. The handlers use Schedules.Item(0),
    ''' Items(1) and Items(2) without checking they exist, so they depend on this having run first.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Create a schedule to house all schedule items
        Dim schedule As New dbiScheduleObject

        'Setup the new schedule
        Dim dt As DateTime = Date.Now
        schedule.TimeType = enumTimeType.Day
        ' Start is today at midnight, so End falls 30 days later at midnight. For a start of 00:00
        ' on day D, the range ends at 00:00 on day D+30.
        schedule.Start = Now.Date
        schedule.End = schedule.Start.AddDays(30)
        schedule.DayLength = 3
        schedule.DisplayDays = True
        schedule.RulerAlign = dbiScheduleObject.enumRulerAlign.Middle
        schedule.BackColor = Color.White
        schedule.ImageAlignment = ContentAlignment.MiddleCenter
        ' An empty HeaderColor is the "off" value that btnHeader_Click tests for. Because of this,
        ' the first click on that button takes the branch that turns header coloring on.
        schedule.HeaderColor = Color.Empty

        'Setup the TimeDistance
        Me.DbiSchedule1.TimeDistance = 60

        'Add the schedule
        Me.DbiSchedule1.Schedules.Add(schedule)

        'Setup the new schedule item
        Dim scheduleitem As New dbiScheduleItem

        'Setup the newly created schedule items
        scheduleitem.Text = "Resource - 1"
        ' The handlers address rows by their position in Items. Inserting or reordering these
        ' blocks changes which rows btnCustom_Click gives their own custom areas.
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 2"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Group - 1 (Header)"
        ' Rows with Header set are the ones the header color toggled in btnHeader_Click is aimed
        ' at. Every header row is also made ReadOnly.
        scheduleitem.Header = True
        scheduleitem.ReadOnly = True
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 3"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 4"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Group - 2 (Header)"
        scheduleitem.Header = True
        scheduleitem.ReadOnly = True
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 5"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 6"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 7"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Group - 3 (Header)"
        scheduleitem.ReadOnly = True
        scheduleitem.Header = True
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 8"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 9"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        scheduleitem = New dbiScheduleItem
        scheduleitem.Text = "Resource - 10"
        Me.DbiSchedule1.Items.Add(scheduleitem)

        'Setup the weekend days
        Me.DbiSchedule1.WeekendDays.Add(DayOfWeek.Sunday)
        ' btnWeekend_Click only toggles the weekend color. Which days count as weekend is fixed
        ' here and never changed afterwards.
        Me.DbiSchedule1.WeekendDays.Add(DayOfWeek.Saturday)

        'Add a watermark
        Me.DbiSchedule1.WatermarkOffset = New Point(-10, 6)
        ' An alpha of 64 out of 255 makes the watermark text partly transparent. Later code only
        ' toggles WatermarkText, so this color, the offset and the font stay in place across every
        ' add and clear.
        Me.DbiSchedule1.WatermarkForeColor = Color.FromArgb(64, 0, 0, 255)

        'I use various sizes of fonts here to demonstrate that the Watermark can be sized according
        'to individual usage preference. The best way for users to determine how large to make
        'the fount they use in the WatermarkFont() property
        Me.DbiSchedule1.WatermarkFont = New Font("Calibri", 48)

        'Setup the RulerSelectOffset - Important for relating the Watermark to the Ruler area
        Me.DbiSchedule1.RulerSelectOffset = 48

    End Sub

#Region " color functionality "

#Region " Alternate Color functionality "

    ''' <summary>
    ''' Each click flips alternating row colors on or off. The header color is emptied first, on
    ''' both the schedule object and the control, so the header color does not sit over the
    ''' alternating colors. The even and odd colors are reassigned on every click, so editing them
    ''' here changes both states.
    ''' </summary>
    Private Sub btnAlternate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlternate.Click

        'Ensure the Schedule Item Header is not pre-occupying
        Me.DbiSchedule1.Schedules.Item(0).HeaderColor = Color.Empty

        'Setup the Alternating Line colors
        Me.DbiSchedule1.ItemHeaderBackColor = Color.Empty
        Me.DbiSchedule1.Schedules.Item(0).AltColorEven = Color.White
        Me.DbiSchedule1.Schedules.Item(0).AltColorOdd = Color.Orange

        'Notice that Line Section is an optional Section
        Me.DbiSchedule1.Schedules.Item(0).AlternateColor = Not Me.DbiSchedule1.Schedules.Item(0).AlternateColor

    End Sub

    ''' <summary>
    ''' Nothing resets lblAbout when the mouse leaves, so this text stays in the panel until another
    ''' button is hovered.
    ''' </summary>
    Private Sub btnAlternate_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlternate.MouseEnter

        Me.lblAbout.Text = "Schedule items can be set up with alternating colors in the List area of the control and in the Schedule area of the control. The dbiSchedule control can be set up to alternate colors based on a frequency setting that allows the developer to specify how often (after so many items) the color alternates."

    End Sub

#End Region

#Region " Header Color functionality "

    Private Sub btnHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHeader.Click

        Dim sHeaderColor As Color

        ' Color.Empty acts as the off flag. Any other HeaderColor value, including one set by
        ' other code, sends the click to the clearing branch.
        sHeaderColor = Me.DbiSchedule1.Schedules.Item(0).HeaderColor

        If sHeaderColor.Equals(Color.Empty) = True Then

            'Setup the HeaderColor
            Me.DbiSchedule1.Schedules.Item(0).AlternateColor = False
            ' Turning the header color on also switches alternating colors off. Turning it off
            ' does not switch them back on; that takes another click on btnAlternate.
            Me.DbiSchedule1.Schedules.Item(0).HeaderColor = Color.Orange
            Me.DbiSchedule1.ItemHeaderBackColor = Color.Orange

        Else

            'Setup the HeaderColor
            Me.DbiSchedule1.Schedules.Item(0).HeaderColor = Color.Empty
            Me.DbiSchedule1.ItemHeaderBackColor = Color.Empty

        End If

    End Sub

    Private Sub btnHeader_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHeader.MouseEnter

        Me.lblAbout.Text = "A header color can be applied to those schedule items defined as a header. This helps to distinguish header items from regular items."

    End Sub

#End Region

#Region " Custom Areas functionality "

    Private Sub btnCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustom.Click

        ' The number of control-level custom areas serves as the toggle state. If any exist, this
        ' click clears everything; if none exist, it builds the demonstration set.
        If Me.DbiSchedule1.CustomAreas.Count > 0 Then

            'Setup the clear of all of the custom areas in the dbiSchedule control
            Me.DbiSchedule1.CustomAreas.Clear()

            'Setup the clear of all of the custom areas in the available dbiSchedule items
            Me.DbiSchedule1.Items(1).CustomAreas.Clear()
            ' These two indexes must match the rows that receive their own areas at the end of the
            ' Else branch. A row added there but not cleared here would keep its areas after
            ' clearing.
            Me.DbiSchedule1.Items(2).CustomAreas.Clear()

            ' The offset controls are hidden because no areas remain for them to move.
            Me.numericUpDownCustomAreaOffset.Visible = False
            Me.lblCAOffset.Visible = False

        Else

            'Set up dates for custom areas
            Dim s As DateTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, 0, 0, 0)

            'Set up a custom area that displays across the entire schedule

            Dim ca As New dbiCustomArea(s.AddDays(2), s.AddDays(3), Color.FromArgb(255, 0, 87, 149))
            ' This schedule-wide area runs from midnight two days after today to midnight three
            ' days after today, drawn with a gradient fill.
            ca.FillType = enumFillType.Gradient
            Me.DbiSchedule1.CustomAreas.Add(ca)

            'Set up custom areas that display across individual items
            ca = New dbiCustomArea(s.AddDays(5), s.AddDays(5), Color.Blue)
            ' Start and End both begin at midnight five days after today and both move forward by
            ' four hours. As a result, this area both begins and ends at 04:00 on that day.
            ca.Start = ca.Start.AddHours(4)
            ca.End = ca.End.AddHours(4)
            Me.DbiSchedule1.CustomAreas.Add(ca)

            'Setup another custom area - repeating daily across a specific item
            ca = New dbiCustomArea(s, s, Color.FromArgb(255, 22, 156, 251))
            ' Start and End both begin at today's midnight. Adding 8 and 17 hours gives a window
            ' from 08:00 to 17:00, and Daily repeats that window every day on this one row.
            ca.Start = ca.Start.AddHours(8)
            ca.End = ca.End.AddHours(17)
            ca.FillType = enumFillType.Gradient
            ca.Daily = True
            Me.DbiSchedule1.Items(1).CustomAreas.Add(ca)

            'Setup a custom area that is vertically offset on a specific item
            ca = New dbiCustomArea(s.AddHours(34), s.AddHours(44), Color.FromArgb(255, 0, 68, 116))
            ' 34 and 44 hours after today's midnight is 10:00 to 20:00 tomorrow. This is a
            ' row-level area, so it is one of the areas the offset spinner moves.
            Me.DbiSchedule1.Items(2).CustomAreas.Add(ca)

            'Enable the offset so that users can experiment with the property
            Me.numericUpDownCustomAreaOffset.Value = 0
            Me.numericUpDownCustomAreaOffset.Visible = True
            Me.lblCAOffset.Visible = True

        End If

    End Sub

    Private Sub btnCustom_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustom.MouseEnter

        Me.lblAbout.Text = "Custom areas can be applied to all schedule items and/or to individual schedule items. If a custom area is applied to the schedule as a whole, all schedule items will be colored. If custom area is applied to a schedule item discretely, then only that schedule item will be colored. Custom Areas can be set up as blocks of color, or lines of color. Custom Areas can be set up to repeat themselves daily. Custom Areas can also be vertically offset from the top or bottom of an item."

    End Sub

#End Region

#Region " Weekend Colors functionality "

    Private Sub btnWeekend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeekend.Click

        Dim sWeekendColor As Color

        ' Uses the same Color.Empty-as-off pattern as the header toggle, with LightGray as the on
        ' state.
        sWeekendColor = Me.DbiSchedule1.Schedules.Item(0).WeekendColor

        If sWeekendColor.Equals(Color.Empty) = True Then
            Me.DbiSchedule1.Schedules.Item(0).WeekendColor = Color.LightGray
        Else
            Me.DbiSchedule1.Schedules.Item(0).WeekendColor = Color.Empty
        End If

    End Sub

    Private Sub btnWeekend_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWeekend.MouseEnter

        Me.lblAbout.Text = "Any day of the week can be defined as a weekend day. Weekend days can have a unique background color assigned to them to differentiate them from non-weekend days in the schedule."

    End Sub

#End Region

#End Region

#Region " Time Line functionality "

    Private Sub btnTimeLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeLines.Click

        ' Time lines and the current-time line are switched together. TimeLineWidth is set to
        ' Minor every time lines are turned on, and left as it is when they are turned off.
        If Me.DbiSchedule1.Schedules.Item(0).DisplayTimeLines = True Then
            Me.DbiSchedule1.Schedules.Item(0).DisplayTimeLines = False
            Me.DbiSchedule1.CurrentTimeLine = False

        Else
            Me.DbiSchedule1.Schedules.Item(0).DisplayTimeLines = True
            Me.DbiSchedule1.Schedules.Item(0).TimeLineWidth = dbiScheduleObject.enumTimeLineWidth.Minor
            Me.DbiSchedule1.CurrentTimeLine = True
        End If

    End Sub

    Private Sub btnTimeLines_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTimeLines.MouseEnter

        Me.lblAbout.Text = "Time lines can be drawn along the major time segments of the schedule. Times lines can be solid or dotted. A time line representing the current date and time can also be optionally displayed."

    End Sub

#End Region

#Region " Back and Water Mark Image Support "

#Region " Background Image functionality "

    Private Sub ButtonBackImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBackImage.Click

        ' The button caption is the toggle state. This literal must exactly match the caption set
        ' in the Else branch and in the designer; otherwise every click would take the add branch.
        If (Me.ButtonBackImage.Text = "Clear Back Image") Then
            Me.DbiSchedule1.Schedules.Item(0).BackgroundImage = Nothing
            Me.ButtonBackImage.Text = "Add Back Image"

        Else
            ' PictureBox1 is hidden and exists only to hold the image, which comes from the form's
            ' resources.
            Me.DbiSchedule1.Schedules.Item(0).BackgroundImage = Me.PictureBox1.Image
            Me.ButtonBackImage.Text = "Clear Back Image"
        End If

    End Sub

#End Region

#Region " Watermark Image functionality "

    Private Sub ButtonWatermark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWatermark.Click

        ' As with the background image, the caption holds the state. Only WatermarkText changes,
        ' and an empty string is the cleared value.
        If (Me.ButtonWatermark.Text = "Add Watermark") Then
            Me.DbiSchedule1.WatermarkText = "Northwind Labs"
            Me.ButtonWatermark.Text = "Clear Watermark"

        Else
            Me.DbiSchedule1.WatermarkText = ""
            Me.ButtonWatermark.Text = "Add Watermark"
        End If

    End Sub

#End Region

#End Region

#Region " utility functionality "

#Region " general utility functionality "

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

#End Region

#Region " display custom area offset property functionality "

    ''' <summary>
    ''' Applies the spinner value, limited to -30 to 30 by the designer's Minimum and Maximum, as
    ''' VertOffset on the custom areas. Row-level areas are reached only inside the loop over
    ''' control-level areas. So they change only while at least one control-level area exists, and
    ''' they are rewritten once per control-level area, which is twice with the set btnCustom_Click
    ''' builds.
    ''' </summary>
    Private Sub numericUpDownCustomAreaOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numericUpDownCustomAreaOffset.ValueChanged

        For Each item As dbiCustomArea In Me.DbiSchedule1.CustomAreas
            ' The spinner has no decimal places, so the conversion only changes the Decimal to an
            ' Integer.
            item.VertOffset = Convert.ToInt32(Me.numericUpDownCustomAreaOffset.Value)

            For Each node As dbiScheduleItem In Me.DbiSchedule1.Items
                'Set up custom areas that display across individual items
                For Each nodeArea As dbiCustomArea In node.CustomAreas
                    nodeArea.VertOffset = Convert.ToInt32(Me.numericUpDownCustomAreaOffset.Value)
                Next
            Next
        Next

    End Sub

#End Region

#End Region

End Class
