Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule
Imports Dbi.PIM


''' <summary>
''' Sets up a schedule control that demonstrates its list guide, and lets the user tune that guide
''' while the form runs. The Load handler adds the columns, the tree rows, a four-week schedule, a
''' red guide line and one time bar. FirstDraw then checks one option button in each group, and each
''' button's CheckedChanged handler writes its value straight to a list guide property on
''' dbiSchedule1. The distance handlers also move the red line, so they depend on the schedule and
''' guide line that Load adds at index 0.
''' </summary>
Public Class Form1


    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set up this schedule to display a list guide.
        dbiSchedule1.DisplayListGuide = True
        dbiSchedule1.ListWidth = 350
        dbiSchedule1.ListType = enumListType.Tree
        dbiSchedule1.DisplayHeader = True
        dbiSchedule1.DisplayTitle = False
        dbiSchedule1.AllowVertMoves = True
        'Fill the schedule with some items.
        Dim i As Integer = 1
        Dim ci As dbiColumnItem
        Do While i <= 3
            ' Each pass adds one 120-pixel column, so the list holds three columns.
            ci = New dbiColumnItem("Column " + i.ToString)
            ci.Width = 120
            dbiSchedule1.Columns.Add(ci)
            i += 1
        Loop
        Dim ni As dbiScheduleItem
        Dim cni As dbiScheduleItem
        i = 1
        Do While i <= 20
            ni = New dbiScheduleItem()
            ' The row text is split on semicolons, one part per column, so each row needs three
            ' parts to fill the three columns.
            ni.Text = "Item " + i.ToString + " Col 1;Item " + i.ToString + " Col 2;Item " + i.ToString + " Col 3"
            ' Only rows 3 and 6 get a child row, so the tree shows both nested and flat rows.
            If i = 3 Or i = 6 Then
                cni = New dbiScheduleItem()
                cni.Text = "Child " + i.ToString + " Col 1;Child " + i.ToString + " Col 2;Child " + i.ToString + " Col 3"
                ni.Items.Add(cni)
                ' The row is expanded so its child row is visible without a click.
                ni.Expand()
            End If
            dbiSchedule1.Items.Add(ni)
            i += 1
        Loop

    

        'Set up a schedule
        Dim schdl As New dbiScheduleObject
        schdl.TimeType = enumTimeType.TimeZone
        schdl.Start = getFirstMonday(Date.Today)
        ' Adding 27 days to a Monday gives a Sunday, so the schedule covers 28 days, which is four
        ' whole weeks.
        schdl.End = schdl.Start.AddDays(27)
        dbiSchedule1.Schedules.Add(schdl)

        'Add a guide line.
        Dim glin As New dbiGuideLine
        ' This first position at Start plus 10 days is replaced as soon as FirstDraw checks
        ' radioButton2.
        glin.LineTime = schdl.Start.AddDays(10)
        glin.LineColor = Color.Red
        schdl.GuideLines.Add(glin)

        'Add a time bar.
        Dim tb As New dbiTimeBarItem
        tb.Start = schdl.Start.AddDays(5)
        tb.End = schdl.Start.AddDays(7)
        ' The time bar covers days 5 to 7 of the schedule, which lies right of the red line once
        ' FirstDraw has moved it to day 2.5.
        dbiSchedule1.Items(3).TimeBars.Add(tb)

    End Sub

    Private Sub dbiSchedule1_FirstDraw(ByVal sender As System.Object, ByVal e As Dbi.WinControl.Schedule.FirstDrawEventArgs) Handles dbiSchedule1.FirstDraw
        'Synchronize initial user interface to code.
        radioButton2.Checked = True
        radioButton5.Checked = True
        radioButton9.Checked = True
        radioButton13.Checked = True
    End Sub

    Private Sub radioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton1.CheckedChanged
        dbiSchedule1.ListGuideDistance = 0
        'Move line to the right location.
        dbiSchedule1.Schedules(0).GuideLines(0).LineTime = dbiSchedule1.Schedules(0).Start
    End Sub

    Private Sub radioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton2.CheckedChanged
        ' Each distance button moves the line by the distance divided by 60 days, for example 150
        ' / 60 = 2.5 days, and 600 / 60 = 10 days.
        dbiSchedule1.ListGuideDistance = 150
        'Move line to the right location.
        dbiSchedule1.Schedules(0).GuideLines(0).LineTime = dbiSchedule1.Schedules(0).Start.AddDays(2.5)
    End Sub

    Private Sub radioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton3.CheckedChanged
        dbiSchedule1.ListGuideDistance = 300
        'Move line to the right location.
        dbiSchedule1.Schedules(0).GuideLines(0).LineTime = dbiSchedule1.Schedules(0).Start.AddDays(5)
    End Sub

    Private Sub radioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton4.CheckedChanged
        dbiSchedule1.ListGuideDistance = 600
        'Move line to the right location.
        dbiSchedule1.Schedules(0).GuideLines(0).LineTime = dbiSchedule1.Schedules(0).Start.AddDays(10)
    End Sub

    Private Sub radioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton5.CheckedChanged
        ' The buttons labelled 1, 2 and 3 set the zero-based column indexes 0, 1 and 2.
        dbiSchedule1.ListGuideColumn = 0
    End Sub

    Private Sub radioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton6.CheckedChanged
        dbiSchedule1.ListGuideColumn = 1
    End Sub

    Private Sub radioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton7.CheckedChanged
        dbiSchedule1.ListGuideColumn = 2
    End Sub

    Private Sub radioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton8.CheckedChanged
        dbiSchedule1.ListGuideOpacity = 25
    End Sub

    Private Sub radioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton9.CheckedChanged
        dbiSchedule1.ListGuideOpacity = 50
    End Sub

    Private Sub radioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton10.CheckedChanged
        dbiSchedule1.ListGuideOpacity = 75
    End Sub

    Private Sub radioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton11.CheckedChanged
        dbiSchedule1.ListGuideOpacity = 100
    End Sub

    Private Sub radioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton12.CheckedChanged
        dbiSchedule1.ListGuideInterval = 0
    End Sub

    Private Sub radioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton13.CheckedChanged
        dbiSchedule1.ListGuideInterval = 10
    End Sub

    Private Sub radioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton14.CheckedChanged
        dbiSchedule1.ListGuideInterval = 20
    End Sub

    Private Sub checkBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox1.CheckedChanged
        If checkBox1.Checked Then
            'Set it to some value.
            dbiSchedule1.ListGuideXPosn = 60
        Else
            ' Unchecking sets the position back to -1, which gives the floating position that
            ' follows the click, as label7 describes.
            dbiSchedule1.ListGuideXPosn = -1
        End If
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns the Monday of the week that holds the given date, taking Monday as the first day of
    ''' the week and keeping the time of day.
    ''' </summary>
    Function getFirstMonday(ByVal dateInWeek As Date) As Date
        Dim day As Date = dateInWeek

        'Get to the beginning of that week (start with Monday).
        '  Start with sunday, as a special case.
        Do While day.DayOfWeek = DayOfWeek.Sunday
            ' A Sunday moves back six days to the Monday that starts its week, which also ends this
            ' loop and skips the loop below.
            day = dateInWeek.AddDays(-6)
        Loop
        ' Any other day steps back to Monday. For example, a Wednesday takes two steps back, and a
        ' Monday is returned unchanged.
        Do Until day.DayOfWeek = DayOfWeek.Monday
            day = day.AddDays(-1)
        Loop
        Return day
    End Function

End Class
