Imports Dbi
Imports Dbi.PIM
Imports Dbi.WinControl.Schedule

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private WithEvents radioButtonDashed As System.Windows.Forms.RadioButton
    Private WithEvents radioButtonSolid As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Checked at the end of SetTimeBarStylesSample, after the visibility row's bars and links
    ''' exist.
    ''' </summary>
    Private WithEvents chkVisible As System.Windows.Forms.CheckBox
    Private WithEvents lblImage As System.Windows.Forms.Label
    Private WithEvents labelLinkLineThickness As System.Windows.Forms.Label
    Private WithEvents numericUpDownLinkLineThickness As System.Windows.Forms.NumericUpDown


    ''' <summary>
    ''' Each sample must be built after AddScheduleAndItems has filled that control, because the Set
    ''' methods index straight into Items (for example Items(1) or Items(5)), and an empty
    ''' collection would fail there.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Sample #1 TimeBar Text
        Call AddScheduleAndItems(dbiSchedule1)
        Call SetTimeBarTextSample()

        ' Sample #2 TimeBar links
        Call AddScheduleAndItems(dbiSchedule2)
        Call SetTimeBarLinksSample()


        ' Sample #3 TimeBar Styles
        Call AddScheduleAndItems(dbiSchedule3)
        ' Style indexes 0 and 1 used by the fourth style refer to images in ImageList1, which is
        ' assigned to dbiSchedule3 on the next statement, once the styles and bars are in place.
        Call SetTimeBarStylesSample()

        ' asign an imagelist to a schedule control so milestone and TimeBar images can be used
        dbiSchedule3.ImageList = ImageList1

        ' Sample #4 TimeBar Overlap
        Call AddScheduleAndItems(dbiSchedule4)
        Call SetTimeBarOverlapSample()

        ' Sample #5 Alignment Lines
        Call AddScheduleAndItems(dbiSchedule5)
        Call SetAlignmentLineSample()


    End Sub


    ''' <summary>
    ''' Builds one 30-day, day-scaled schedule starting at today's midnight and ten list rows named
    ''' "Resource - 1" to "Resource - 10", so Items(0) to Items(9) exist for the sample methods.
    ''' </summary>
    Private Sub AddScheduleAndItems(ByVal scheduleControl As dbiSchedule)

        ' adds a single dbiScheduleObject to a schedule control and then adds 10 items

        Dim so As New dbiScheduleObject
        ' Date.Now.Date drops the time of day, so the visible range runs from midnight today to
        ' midnight 30 days later.
        so.Start = Date.Now.Date
        so.End = so.Start.AddDays(30)
        so.TimeType = enumTimeType.Day
        scheduleControl.Schedules.Add(so)

        ' create 10 items
        For i As Integer = 1 To 10
            ' Items are added in loop order, so "Resource - 2" lands at index 1, which the text,
            ' links and alignment samples rely on.
            Call scheduleControl.Items.Add(New dbiScheduleItem("Resource - " & i.ToString))
            ' These display settings are reassigned on every pass with the same values, so the
            ' control ends with them set whether the loop runs once or ten times.
            scheduleControl.ListWidth = 120
            scheduleControl.TitleText = "Resources"
            scheduleControl.DisplayTitle = True
            scheduleControl.DisplayHeader = False
        Next

    End Sub

    ''' <summary>
    ''' Puts one text-bearing bar on the second row of dbiSchedule1; the option-button handlers and
    ''' the date-text handler later act on this bar as Items(1).TimeBars(0).
    ''' </summary>
    Private Sub SetTimeBarTextSample()

        ' add a TimeBar for time bar text with a styling

        Dim oTimeBar As New dbiTimeBarItem
        ' The bar spans three whole days, from midnight two days ahead to midnight five days
        ' ahead.
        oTimeBar.Start = Date.Now.Date.AddDays(2)
        oTimeBar.End = Date.Now.Date.AddDays(5)
        oTimeBar.Text = "This is the main text"
        oTimeBar.Body = "This is the body text of the time bar."
        ' SubTextFont, DateColor and BodyForeColor style the date and body lines drawn under the
        ' main text, which only fit once the row height is raised below.
        oTimeBar.SubTextFont = New Drawing.Font("Calibri", 8.0!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        oTimeBar.DateColor = Color.FromArgb(255, 96, 192, 126)
        oTimeBar.BodyForeColor = Color.Black

        ' add the TimeBar to the second item
        dbiSchedule1.Items(1).TimeBars.Add(oTimeBar)

        ' offset the default height so the schedule control displays the sub text (date, body) correctly
        dbiSchedule1.ItemHeightOffset = 40

    End Sub

    ''' <summary>
    ''' Adds two one-day bars on rows 2 and 4 of dbiSchedule2 and joins them with a link that runs
    ''' from the first bar to the second.
    ''' </summary>
    Private Sub SetTimeBarLinksSample()

        ' add a time bars

        Dim oTimeBar As New dbiTimeBarItem
        oTimeBar.Start = Date.Now.Date.AddDays(1)
        oTimeBar.End = oTimeBar.Start.AddDays(1)
        dbiSchedule2.Items(1).TimeBars.Add(oTimeBar)

        oTimeBar = New dbiTimeBarItem
        oTimeBar.Start = Date.Now.Date.AddDays(5)
        oTimeBar.End = oTimeBar.Start.AddDays(1)
        dbiSchedule2.Items(3).TimeBars.Add(oTimeBar)

        ' link the time bars
        Dim oLink As New dbiLinkItem
        ' The link holds the bar objects themselves, taken back from the rows at index 0, so both
        ' bars must be added before this point.
        oLink.TimeBarFrom = dbiSchedule2.Items(1).TimeBars(0)
        oLink.TimeBarTo = dbiSchedule2.Items(3).TimeBars(0)
        dbiSchedule2.Links.Add(oLink)

    End Sub

    ''' <summary>
    ''' Rebuilds dbiSchedule3 from scratch: it clears the ten default rows, adds seven named rows
    ''' (indexes 0 to 6), registers four styles, and then places bars row by row to show milestones,
    ''' styles, images, fills, percentages and visibility.
    ''' </summary>
    Private Sub SetTimeBarStylesSample()

        ' add 7 items at the same position
        Dim oItem As New dbiScheduleItem
        dbiSchedule3.ListWidth = 170
        ' Clearing removes the rows made by AddScheduleAndItems, so every later Items(n) in this
        ' method refers to the seven rows added below.
        dbiSchedule3.Items.Clear()

        ' With i running from 1 to 7, every pass matches one of the named cases, so row order
        ' matches the Case order.
        For i As Integer = 1 To 7
            Select Case i
                Case 1
                    oItem = New dbiScheduleItem("Milestone Marker")
                Case 2
                    oItem = New dbiScheduleItem("Time Bar Styles")
                Case 3
                    oItem = New dbiScheduleItem("User Defined Images")
                Case 4
                    oItem = New dbiScheduleItem("Pattern Fills")
                Case 5
                    oItem = New dbiScheduleItem("Hatch Brush Fills")
                Case 6
                    oItem = New dbiScheduleItem("Percentages In Bars")
                Case 7
                    oItem = New dbiScheduleItem("Time Bar Visibility")
                Case Else
                    oItem = New dbiScheduleItem
                    oItem.Text = "Item " & i.ToString
            End Select
            dbiSchedule3.Items.Add(oItem)
        Next


        ' create a milestone style
        Dim oStyle As New dbiTimeBarStyle
        ' Styles are numbered in the order they are added to TimeBarStyles, so this milestone
        ' style is index 0, the black style 1, the cyan gradient 2 and the image-list style 3.
        oStyle.StartImage = -12
        oStyle.BarHeight = 4
        oStyle.Milestone = True
        oStyle.ForeColor = Color.Black
        dbiSchedule3.TimeBarStyles.Add(oStyle)

        Dim oTimeBar As New dbiTimeBarItem
        oTimeBar.Start = Date.Now.Date.AddDays(2)
        ' A one-hour bar on a day-scaled schedule is very narrow, so the marker image carries the
        ' visual.
        oTimeBar.End = oTimeBar.Start.AddHours(1)
        ' With RightBar alignment the text is drawn after the bar's end, and the leading spaces
        ' keep it clear of the marker.
        oTimeBar.Text = "   " & "Milestone Marker"
        oTimeBar.TextAlign = dbiTimeBarItem.enumTextAlign.RightBar
        ' Style holds an index into TimeBarStyles, here 0, the milestone style added just above.
        oTimeBar.Style = 0
        dbiSchedule3.Items(0).TimeBars.Add(oTimeBar)

        ' set up a style with black images 
        oStyle = New dbiTimeBarStyle
        oStyle.StartImage = -5
        oStyle.EndImage = -5
        oStyle.BarHeight = 8
        ' A negative VerticalOffset and the positive one in the next style place the two bars on
        ' row 1 at different heights, so the overlapping bars on days 3 to 5 stay visible.
        oStyle.VerticalOffset = -5
        oStyle.BackColor = Color.Black
        dbiSchedule3.TimeBarStyles.Add(oStyle)

        ' set up a style with cyan images and offsets 
        oStyle = New dbiTimeBarStyle
        oStyle.StartImage = -7
        oStyle.EndImage = -7
        oStyle.BarHeight = 8
        oStyle.VerticalOffset = 10
        oStyle.BackColor = Color.Cyan
        oStyle.BackColorTo = Color.SteelBlue
        oStyle.FillType = enumFillType.BackGradient
        oStyle.EndImageOffset = New Point(0, -2)
        oStyle.StartImageOffset = New Point(0, -2)
        dbiSchedule3.TimeBarStyles.Add(oStyle)

        ' set up a style to be used for a pattern fill 
        oStyle = New dbiTimeBarStyle
        ' These indexes resolve against dbiSchedule3.ImageList, which is set in Form1_Load after
        ' this method returns.
        oStyle.StartImage = 0            ' set the start image to the 0 - based index of the image in the imagelist 
        oStyle.EndImage = 1               ' set the end image to the 0 - based index of the image in the imagelist 
        oStyle.BarHeight = 6
        dbiSchedule3.TimeBarStyles.Add(oStyle)

        ' set up a time bar to show the area of milestone defined by style 1 
        Dim oTimeBarObject As New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(2)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(3)
        ' Index 1 selects the black style, the second one added.
        oTimeBarObject.Style = 1
        dbiSchedule3.Items(1).TimeBars.Add(oTimeBarObject)

        ' set up a time bar to show the area of milestone defined by style 2 
        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(3)
        oTimeBarObject.End = Date.Now.Date.AddDays(6)
        ' Index 2 selects the cyan-to-steel-blue gradient style, which overlaps the previous bar
        ' from day 3 to day 5 on the same row.
        oTimeBarObject.Style = 2
        dbiSchedule3.Items(1).TimeBars.Add(oTimeBarObject)

        ' set up a time bar to show the area of milestone defined by style 3 
        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(3)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(2)
        ' Index 3 selects the style whose start and end images come from the image list.
        oTimeBarObject.Style = 3
        dbiSchedule3.Items(2).TimeBars.Add(oTimeBarObject)

        ' defined two time bars per row to demonstrate the brush fills 

        ' set up a time bar to show a forward diagonal fill with orange and yellow 
        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(2)
        oTimeBarObject.End = Date.Now.Date.AddDays(4)
        oTimeBarObject.BackColor = Color.Orange
        oTimeBarObject.BackColorTo = Color.Yellow
        oTimeBarObject.BorderColor = Color.Blue
        ' Colours and fill type are set on the bar itself rather than through a style, and this
        ' bar leaves Style at its default.
        oTimeBarObject.FillType = enumFillType.ForwardDiagonal
        dbiSchedule3.Items(3).TimeBars.Add(oTimeBarObject)

        ' set up a time bar to show a backward diagonal fill with cyan and green 
        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(5)
        oTimeBarObject.End = Date.Now.Date.AddDays(7)
        oTimeBarObject.BackColor = Color.Cyan
        oTimeBarObject.BackColorTo = Color.Green
        ' This bar uses a hatch fill type without setting HatchStyle, while the bars on the next
        ' row set HatchStyle without a fill type.
        oTimeBarObject.FillType = enumFillType.HatchBrush
        dbiSchedule3.Items(3).TimeBars.Add(oTimeBarObject)

        ' set up a time bar to show a hatch brush fill with thistle and cadet blue 
        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(1)
        oTimeBarObject.End = Date.Now.Date.AddDays(3)
        oTimeBarObject.BackColor = Color.Thistle
        oTimeBarObject.BackColorTo = Color.CadetBlue
        ' HatchStyle comes from System.Drawing.Drawing2D, so any of its patterns can be used here.
        oTimeBarObject.HatchStyle = Drawing.Drawing2D.HatchStyle.Sphere
        dbiSchedule3.Items(4).TimeBars.Add(oTimeBarObject)

        ' set up a time bar to show a hatch brush fill with teal and lawn green 
        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(4)
        oTimeBarObject.End = Date.Now.Date.AddDays(6)
        oTimeBarObject.BackColor = Color.Teal
        oTimeBarObject.BackColorTo = Color.LawnGreen
        oTimeBarObject.HatchStyle = Drawing.Drawing2D.HatchStyle.SolidDiamond
        dbiSchedule3.Items(4).TimeBars.Add(oTimeBarObject)

        ' add percent bars 

        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(2)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(2)
        ' PercentValue 80 on this two-day bar (day 2 to day 4) marks 80 of its 100 percent with a
        ' 10-pixel percent strip shaded black to white.
        oTimeBarObject.PercentValue = 80
        oTimeBarObject.PercentColor = Color.Black
        oTimeBarObject.PercentColorTo = Color.White
        oTimeBarObject.PercentFillType = enumFillType.VerticalGradient
        oTimeBarObject.PercentBorderColor = Color.Black
        oTimeBarObject.PercentHeight = 10
        dbiSchedule3.Items(5).TimeBars.Add(oTimeBarObject)


        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(5)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(2)
        oTimeBarObject.BackColor = Color.Aqua
        oTimeBarObject.PercentValue = 60
        ' PercentVOffset shifts the 60 percent strip down 10 pixels, against the first percent
        ' bar, which leaves the offset at its default.
        oTimeBarObject.PercentVOffset = 10
        oTimeBarObject.PercentHeight = 10
        oTimeBarObject.PercentColor = Color.Red
        oTimeBarObject.FillType = enumFillType.SolidFill
        dbiSchedule3.Items(5).TimeBars.Add(oTimeBarObject)

        ' add visible and invisible time bars 

        oTimeBarObject = New dbiTimeBarItem
        ' Row 6 gets four two-day bars starting on days 1, 4, 7 and 10, so they never overlap on
        ' the row.
        oTimeBarObject.Start = Date.Now.Date.AddDays(1)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(2)
        oTimeBarObject.BackColor = GREEN_MEDIUM
        ' Data tags this bar as group 1 and the blue bars as group 2, so code handling the row can
        ' tell the two groups apart.
        oTimeBarObject.Data = 1
        dbiSchedule3.Items(6).TimeBars.Add(oTimeBarObject)

        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(4)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(2)
        oTimeBarObject.BackColor = BLUE_DARK
        oTimeBarObject.Data = 2
        dbiSchedule3.Items(6).TimeBars.Add(oTimeBarObject)

        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(7)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(2)
        oTimeBarObject.BackColor = GREEN_MEDIUM
        oTimeBarObject.Data = 1
        dbiSchedule3.Items(6).TimeBars.Add(oTimeBarObject)

        oTimeBarObject = New dbiTimeBarItem
        oTimeBarObject.Start = Date.Now.Date.AddDays(10)
        oTimeBarObject.End = oTimeBarObject.Start.AddDays(2)
        oTimeBarObject.BackColor = BLUE_DARK
        oTimeBarObject.Data = 2
        dbiSchedule3.Items(6).TimeBars.Add(oTimeBarObject)

        ' Passing both bars to the constructor sets the link's ends directly; the bars are read
        ' back by position, so the order of the four Add calls above decides which bars are
        ' linked.
        Dim oLinkItem As New dbiLinkItem(dbiSchedule3.Items(6).TimeBars(0), dbiSchedule3.Items(6).TimeBars(1))
        oLinkItem.LinkType = dbiLinkItem.enumLinkType.Smooth
        oLinkItem.LineColor = BLUE_DARK
        dbiSchedule3.Links.Add(oLinkItem)

        ' The second link joins the day-7 green bar to the day-10 blue bar, so each link connects
        ' one bar of each group.
        oLinkItem = New dbiLinkItem(dbiSchedule3.Items(6).TimeBars(2), dbiSchedule3.Items(6).TimeBars(3))
        oLinkItem.LinkType = dbiLinkItem.enumLinkType.Smooth
        oLinkItem.LineColor = GREEN_DARK
        dbiSchedule3.Links.Add(oLinkItem)
        chkVisible.Checked = True
    End Sub

    ''' <summary>
    ''' Turns on overlap drawing for the only schedule object of dbiSchedule4 (hence index 0), then
    ''' places two bars on the same row whose dates overlap.
    ''' </summary>
    Private Sub SetTimeBarOverlapSample()

        ' allow overlapping time bars

        dbiSchedule4.Schedules(0).DisplayOverlap = True
        dbiSchedule4.Schedules(0).OverlapWidth = 5
        ' The overlap is drawn five units wide in the same green as the date text of the first
        ' sample.
        dbiSchedule4.Schedules(0).OverlapColor = Color.FromArgb(96, 192, 126)

        ' add a time bar in the second item

        Dim oTimeBar As New dbiTimeBarItem
        ' Date.Now keeps the current time of day, so this bar runs from tomorrow at the current
        ' time to four days later; the second bar starts at midnight on day 3, so the two overlap
        ' from day 3 until the first one ends on day 5.
        oTimeBar.Start = Date.Now.AddDays(1)
        oTimeBar.End = oTimeBar.Start.AddDays(4)
        dbiSchedule4.Items(1).TimeBars.Add(oTimeBar)

        ' add a time bar in the second item that overlaps the previous one

        oTimeBar = New dbiTimeBarItem
        oTimeBar.Start = Date.Now.Date.AddDays(3)
        oTimeBar.End = oTimeBar.Start.AddDays(4)
        dbiSchedule4.Items(1).TimeBars.Add(oTimeBar)

    End Sub

    ''' <summary>
    ''' Enables alignment lines on dbiSchedule5 and places two labelled bars on rows 4 and 6 to drag
    ''' and resize against each other.
    ''' </summary>
    Private Sub SetAlignmentLineSample()

        ' allow alignmentlines for time bar movement and resizing

        dbiSchedule5.AlignmentLines = True

        ' add a time bar to the fourth resource(item)

        Dim oTimeBar As New dbiTimeBarItem
        ' As in the overlap sample, this start keeps the current time, while the "Size Me" bar
        ' starts at midnight, so their edges do not line up at first.
        oTimeBar.Start = Date.Now.AddDays(1)
        oTimeBar.End = oTimeBar.Start.AddDays(4)
        oTimeBar.Text = "Move Me"
        dbiSchedule5.Items(3).TimeBars.Add(oTimeBar)

        ' add a time bar to the sixth resource(item)

        oTimeBar = New dbiTimeBarItem
        oTimeBar.Start = Date.Now.Date.AddDays(3)
        oTimeBar.End = oTimeBar.Start.AddDays(4)
        oTimeBar.Text = "Size Me"
        dbiSchedule5.Items(5).TimeBars.Add(oTimeBar)
    End Sub


    ''' <summary>
    ''' Replaces the date text of dbiSchedule1's bars with a 12-hour clock only while the checkbox
    ''' is checked; otherwise e.Text is left untouched and the control's own text is shown.
    ''' </summary>
    Private Sub dbiSchedule1_TimeBarDateText(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.TimeBarDateTextEventArgs) Handles dbiSchedule1.TimeBarDateText

        'if the custom date text checkbox is checked then define our own date text

        If checkBoxCustomDateText.Checked Then
            ' get the hour of the current datetime
            Dim hour As Integer = e.DateTime.Hour
            ' Hours 1 to 11 keep their number with " am". Worked example: 0 gives "12 am", 12
            ' gives "12 pm", 15 gives 15 minus 12, so "3 pm".
            Dim s As String = hour.ToString
            ' set am or pm
            Dim t As String = " am"
            ' fix for 12 o'clock
            If hour = 0 Then
                s = "12"
            ElseIf hour = 12 Then
                t = " pm"
            ElseIf hour > 12 Then
                Dim h As Integer = hour - 12
                s = h.ToString
                t = " pm"
            End If

            ' add am or pm to the datetime text
            If e.DateTime.Minute >= 10 Then
                ' Minutes of 10 or more are shown as they are, for example 15:30 gives "3:30 pm".
                e.Text = s & ":" & e.DateTime.Minute.ToString & t
                e.ForeColor = Color.Black
            Else
                ' Single-digit minutes get a leading zero, for example 9:05 gives "9:05 am";
                ' ForeColor is set the same on both paths.
                e.Text = s & ":0" & e.DateTime.Minute.ToString & t
                e.ForeColor = Color.Black
            End If
        End If
    End Sub


    Private Sub dbiSchedule1_TimeBarMouseLeave(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.TimeBarMouseLeaveEventArgs) Handles dbiSchedule1.TimeBarMouseLeave
        lblTBEnterLeave.Text = "Left TimeBar"
    End Sub

    Private Sub dbiSchedule1_TimeBarMouseEnter(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.TimeBarMouseEnterEventArgs) Handles dbiSchedule1.TimeBarMouseEnter
        lblTBEnterLeave.Text = "Entered TimeBar"
    End Sub

    ''' <summary>
    ''' Each option handler aligns the first bar of the second row and then sets the control-wide
    ''' bar text colour. The count checks keep Items(1).TimeBars(0) from being read before the bar
    ''' exists, for example if an option changes before Form1_Load runs.
    ''' </summary>
    Private Sub optLeft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLeft.CheckedChanged
        ' set text alignment
        If dbiSchedule1.Items.Count >= 2 Then
            If dbiSchedule1.Items(1).TimeBars.Count >= 1 Then
                dbiSchedule1.Items(1).TimeBars(0).TextAlign = dbiTimeBarItem.enumTextAlign.Left
            End If
        End If
        ' White text is used for the alignments drawn on the bar body.
        dbiSchedule1.TimeBarForeColor = Color.White
    End Sub

    Private Sub optRight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRight.CheckedChanged
        ' set text alignment
        If dbiSchedule1.Items.Count >= 2 Then
            If dbiSchedule1.Items(1).TimeBars.Count >= 1 Then
                dbiSchedule1.Items(1).TimeBars(0).TextAlign = dbiTimeBarItem.enumTextAlign.Right
            End If
        End If
        dbiSchedule1.TimeBarForeColor = Color.White
    End Sub

    Private Sub optCenter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCenter.CheckedChanged
        ' set text alignment
        If dbiSchedule1.Items.Count >= 2 Then
            If dbiSchedule1.Items(1).TimeBars.Count >= 1 Then
                dbiSchedule1.Items(1).TimeBars(0).TextAlign = dbiTimeBarItem.enumTextAlign.Center
            End If
        End If
        dbiSchedule1.TimeBarForeColor = Color.White
    End Sub

    ''' <summary>
    ''' LeftBar is handled with black text, unlike the white used by the other options.
    ''' </summary>
    Private Sub optLeftBar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLeftBar.CheckedChanged
        ' set text alignment
        If dbiSchedule1.Items.Count >= 2 Then
            If dbiSchedule1.Items(1).TimeBars.Count >= 1 Then
                dbiSchedule1.Items(1).TimeBars(0).TextAlign = dbiTimeBarItem.enumTextAlign.LeftBar
            End If
        End If
        dbiSchedule1.TimeBarForeColor = Color.Black
    End Sub
End Class
