Imports Dbi
Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule
Imports Dbi.PIM
Imports System.Resources

''' <summary>
''' Builds a one-month schedule of ten resource rows and thirteen one-day bars joined into three
''' link chains, then reacts to clicks, drags and buttons. Clicking a bar paints its chain with that
''' bar's BackColorTo, walking LinksTo, LinksFrom or both, as chosen by strNavigateMode. The click
''' also stores the bar's start in datetimeHold and sets boolAutoAdjust. After a drag,
''' MoveOtherTimeBars shifts the following bars by the distance moved, provided boolAutoAdjust is
''' set and CheckBoxMoveLinked is checked. Reset copies every bar's BackColorTo back into BackColor,
''' and inserts are always refused.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Holds "Forward", "Back" or "Both", which must match the Case strings in
    ''' DbiSchedule1_TimeBarClick exactly; any other value makes a click recolor nothing.
    ''' </summary>
    Private strNavigateMode As String
    ''' <summary>
    ''' Start of the last clicked bar, taken before any drag; MoveOtherTimeBars subtracts it from
    ''' the moved bar's new start to get the shift.
    ''' </summary>
    Public datetimeHold As Date
    ''' <summary>
    ''' False until the first bar click, so drags made before any click move no other bars;
    ''' MoveOtherTimeBars clears it while shifting, so a move event raised during the shift cannot
    ''' start the shift again.
    ''' </summary>
    Public boolAutoAdjust As Boolean

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objSchedObj As Schedule.dbiScheduleObject
        Dim intCount As Integer
        Dim objSchedItem As Schedule.dbiScheduleItem
        Dim datetimeNow As Date
        Dim objTimeBarBlue As Schedule.dbiTimeBarItem
        Dim objTimeBarRed As Schedule.dbiTimeBarItem
        Dim objTimeBarGreen As Schedule.dbiTimeBarItem
        Dim objTimeBarYellow As Schedule.dbiTimeBarItem
        Dim objTimeBarCoral As Schedule.dbiTimeBarItem
        Dim objTimeBarSky As Schedule.dbiTimeBarItem
        Dim objTimeBarTeal As Schedule.dbiTimeBarItem
        Dim objTimeBarOlive As Schedule.dbiTimeBarItem
        Dim objTimeBarOrchid As Schedule.dbiTimeBarItem
        Dim objTimeBarLawnGreen As Schedule.dbiTimeBarItem
        Dim objTimeBarLavender As Schedule.dbiTimeBarItem
        Dim objTimeBarLightCoral As Schedule.dbiTimeBarItem
        Dim objTimeBarSteelBlue As Schedule.dbiTimeBarItem
        Dim objLink As Schedule.dbiLinkItem

        objSchedObj = New Schedule.dbiScheduleObject
        datetimeNow = Date.Now

        ' Overrides the designer value of 30.
        DbiSchedule1.ItemHeightOffset = 10 ' Size of timebar inside of resource
        DbiSchedule1.TimeBarFillType = enumFillType.enumFillGradient ' Gradient for timebars

        ' Setting the period of the schedule is the same for all schedules
        objSchedObj.TimeType = Schedule.enumTimeType.enumTimeMonth
        ' Truncates today to midnight, so the month runs from 00:00 today to 00:00 thirty days
        ' later; a load at 15:20 still starts the schedule at 00:00.
        objSchedObj.Start = New Date(datetimeNow.Year, datetimeNow.Month, datetimeNow.Day, 0, 0, 0)
        objSchedObj.End = objSchedObj.Start.AddDays(30)
        DbiSchedule1.Schedules.Add(objSchedObj)

        ' Add items to the schedule (resources)
        For intCount = 1 To 10
            ' Items are indexed from 0, so Items(4) below is "Resource - 5", and "Resource - 10"
            ' (index 9) gets no bars.
            objSchedItem = New Schedule.dbiScheduleItem("Resource - " & intCount.ToString)
            DbiSchedule1.Items.Add(objSchedItem)
        Next

        ' Add timebars to the schedule for the resources
        ' Links and bars need to be added to the schedule before setting them up

        ' Add TimeBars
        objTimeBarBlue = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(1), objSchedObj.Start.AddDays(2))
        ' BackColor and BackColorTo start equal, so the gradient looks solid; later code only
        ' changes BackColor, which leaves BackColorTo holding the original color for clicks and
        ' reset.
        objTimeBarBlue.BackColor = Color.Blue
        objTimeBarBlue.BackColorTo = Color.Blue
        ' Items(4) also receives the Green and Orchid bars, so one row holds bars from two chains.
        DbiSchedule1.Items(4).TimeBars.Add(objTimeBarBlue)

        objTimeBarRed = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(3), objSchedObj.Start.AddDays(4))
        objTimeBarRed.BackColor = Color.Red
        objTimeBarRed.BackColorTo = Color.Red
        DbiSchedule1.Items(1).TimeBars.Add(objTimeBarRed)

        objTimeBarGreen = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(3), objSchedObj.Start.AddDays(4))
        objTimeBarGreen.BackColor = Color.Green
        objTimeBarGreen.BackColorTo = Color.Green
        DbiSchedule1.Items(4).TimeBars.Add(objTimeBarGreen)

        objTimeBarYellow = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(3), objSchedObj.Start.AddDays(4))
        objTimeBarYellow.BackColor = Color.Yellow
        objTimeBarYellow.BackColorTo = Color.Yellow
        DbiSchedule1.Items(7).TimeBars.Add(objTimeBarYellow)

        objTimeBarCoral = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarCoral.BackColor = Color.Coral
        objTimeBarCoral.BackColorTo = Color.Coral
        DbiSchedule1.Items(0).TimeBars.Add(objTimeBarCoral)

        objTimeBarSky = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarSky.BackColor = Color.Turquoise
        objTimeBarSky.BackColorTo = Color.Turquoise
        DbiSchedule1.Items(1).TimeBars.Add(objTimeBarSky)

        objTimeBarTeal = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarTeal.BackColor = Color.Teal
        objTimeBarTeal.BackColorTo = Color.Teal
        DbiSchedule1.Items(2).TimeBars.Add(objTimeBarTeal)

        objTimeBarOlive = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarOlive.BackColor = Color.Olive
        objTimeBarOlive.BackColorTo = Color.Olive
        DbiSchedule1.Items(3).TimeBars.Add(objTimeBarOlive)

        objTimeBarOrchid = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarOrchid.BackColor = Color.Orchid
        objTimeBarOrchid.BackColorTo = Color.Orchid
        DbiSchedule1.Items(4).TimeBars.Add(objTimeBarOrchid)

        objTimeBarLawnGreen = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarLawnGreen.BackColor = Color.LawnGreen
        objTimeBarLawnGreen.BackColorTo = Color.LawnGreen
        DbiSchedule1.Items(5).TimeBars.Add(objTimeBarLawnGreen)

        objTimeBarLavender = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarLavender.BackColor = Color.Lavender
        objTimeBarLavender.BackColorTo = Color.Lavender
        DbiSchedule1.Items(6).TimeBars.Add(objTimeBarLavender)

        objTimeBarLightCoral = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarLightCoral.BackColor = Color.LightCoral
        objTimeBarLightCoral.BackColorTo = Color.LightCoral
        DbiSchedule1.Items(7).TimeBars.Add(objTimeBarLightCoral)

        objTimeBarSteelBlue = New Schedule.dbiTimeBarItem(objSchedObj.Start.AddDays(5), objSchedObj.Start.AddDays(6))
        objTimeBarSteelBlue.BackColor = Color.SteelBlue
        objTimeBarSteelBlue.BackColorTo = Color.SteelBlue
        DbiSchedule1.Items(8).TimeBars.Add(objTimeBarSteelBlue)


        ' Add Links
        objLink = New Schedule.dbiLinkItem(objTimeBarBlue, objTimeBarRed)
        ' First chain: Blue, Red, Coral, Sky, Teal. Here LinkType is set after Add, whereas the
        ' Green and Yellow links set it before Add; links with no LinkType keep the control's
        ' default.
        DbiSchedule1.Links.Add(objLink)
        objLink.LinkType = dbiLinkItem.enumLinkType.LinkFinishToStart

        objLink = New Schedule.dbiLinkItem(objTimeBarRed, objTimeBarCoral)
        DbiSchedule1.Links.Add(objLink)
        objLink.LinkType = dbiLinkItem.enumLinkType.LinkFinishToStart

        objLink = New Schedule.dbiLinkItem(objTimeBarCoral, objTimeBarSky)
        DbiSchedule1.Links.Add(objLink)
        objLink = New Schedule.dbiLinkItem(objTimeBarSky, objTimeBarTeal)
        DbiSchedule1.Links.Add(objLink)

        ' Second chain: Green, Olive, Orchid, LawnGreen.
        objLink = New Schedule.dbiLinkItem(objTimeBarGreen, objTimeBarOlive)
        objLink.LinkType = dbiLinkItem.enumLinkType.LinkFinishToStart
        DbiSchedule1.Links.Add(objLink)

        objLink = New Schedule.dbiLinkItem(objTimeBarOlive, objTimeBarOrchid)
        DbiSchedule1.Links.Add(objLink)
        objLink = New Schedule.dbiLinkItem(objTimeBarOrchid, objTimeBarLawnGreen)
        DbiSchedule1.Links.Add(objLink)

        ' Third chain: Yellow, Lavender, LightCoral, SteelBlue. The chains share no bars, contain
        ' no cycles, and each bar has at most one link out, which the recursive painters and
        ' MoveOtherTimeBars rely on.
        objLink = New Schedule.dbiLinkItem(objTimeBarYellow, objTimeBarLavender)
        objLink.LinkType = dbiLinkItem.enumLinkType.LinkFinishToStart
        DbiSchedule1.Links.Add(objLink)

        objLink = New Schedule.dbiLinkItem(objTimeBarLavender, objTimeBarLightCoral)
        DbiSchedule1.Links.Add(objLink)
        objLink = New Schedule.dbiLinkItem(objTimeBarLightCoral, objTimeBarSteelBlue)
        DbiSchedule1.Links.Add(objLink)

        ' Matches RadioButtonForward, which the designer sets as checked.
        strNavigateMode = "Forward"
        DbiSchedule1.TimeBarFillType = enumFillType.enumFillGradient
        DbiSchedule1.BarSelectFillType = enumFillType.enumFillGradient
        DbiSchedule1.BarSelectBackColor = Color.Empty

    End Sub

    Private Sub DbiSchedule1_FirstDraw(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.FirstDrawEventArgs) Handles DbiSchedule1.FirstDraw

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the clicked bar's BackColorTo, its original color. For example, clicking Red in Forward
    ''' mode turns Red, Coral, Sky and Teal red while Blue keeps its color. "Both" paints the
    ''' clicked bar twice with the same color.
    ''' </summary>
    Private Sub DbiSchedule1_TimeBarClick(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.TimeBarClickEventArgs) Handles DbiSchedule1.TimeBarClick

        Select Case strNavigateMode
            Case "Forward"
                ColorFrontBars(e.TimeBarItem, CType(e.TimeBarItem, Schedule.dbiTimeBarItem).BackColorTo)
            Case "Back"
                ColorBackBars(e.TimeBarItem, CType(e.TimeBarItem, Schedule.dbiTimeBarItem).BackColorTo)
            Case "Both"
                ColorFrontBars(e.TimeBarItem, CType(e.TimeBarItem, Schedule.dbiTimeBarItem).BackColorTo)
                ColorBackBars(e.TimeBarItem, CType(e.TimeBarItem, Schedule.dbiTimeBarItem).BackColorTo)
        End Select

        ' Records the start at click time, so a drag that follows can be measured against it.
        datetimeHold = CType(e.TimeBarItem, Schedule.dbiTimeBarItem).Start
        boolAutoAdjust = True

    End Sub

    ''' <summary>
    ''' Paints objBar, then recurses depth-first into every bar returned by LinksFrom. There is no
    ''' visited set, so recursion ends only because the links built in Load form no cycle.
    ''' </summary>
    Private Sub ColorBackBars(ByVal objBar As Schedule.dbiTimeBarItem, ByVal clrColor As Color)
        Dim intCount As Integer

        objBar.BackColor = clrColor

        For intCount = 0 To DbiSchedule1.Links.LinksFromCount(objBar) - 1
            ColorBackBars(CType(DbiSchedule1.Links.LinksFrom(objBar, intCount), Schedule.dbiTimeBarItem), clrColor)
        Next
    End Sub

    ''' <summary>
    ''' Mirrors ColorBackBars but follows LinksTo. For example, clicking Blue paints Blue, Red,
    ''' Coral, Sky and Teal blue, because each bar links to the next.
    ''' </summary>
    Private Sub ColorFrontBars(ByRef objBar As Schedule.dbiTimeBarItem, ByVal clrColor As Color)
        Dim intCount As Integer

        objBar.BackColor = clrColor

        For intCount = 0 To DbiSchedule1.Links.LinksToCount(objBar) - 1
            ColorFrontBars(CType(DbiSchedule1.Links.LinksTo(objBar, intCount), Schedule.dbiTimeBarItem), clrColor)
        Next
    End Sub

    ''' <summary>
    ''' Follows only the first LinksTo bar at each step, until a bar has none, and leaves
    ''' objBarMoved itself untouched. The shift equals the drag only when datetimeHold holds this
    ''' bar's start from before the drag. For example, if Red is clicked at day 3 and dragged to day
    ''' 5, the difference is 2 days: Coral moves from days 5–6 to 7–8, and Sky and Teal move the
    ''' same way.
    ''' </summary>
    Private Sub MoveOtherTimeBars(ByVal objBarMoved As Schedule.dbiTimeBarItem)
        Dim timespanDifference As TimeSpan

        boolAutoAdjust = False
        timespanDifference = objBarMoved.Start.Subtract(datetimeHold)

        While DbiSchedule1.Links.LinksToCount(objBarMoved) > 0
            Dim objBar As Schedule.dbiTimeBarItem

            objBar = CType(DbiSchedule1.Links.LinksTo(objBarMoved, 0), Schedule.dbiTimeBarItem)
            objBar.Start = objBar.Start.Add(timespanDifference)
            objBar.End = objBar.End.Add(timespanDifference)
            ' Steps along the chain so the next pass shifts the following bar.
            objBarMoved = objBar
        End While

        ' Sets the flag again only after the whole chain has moved.
        datetimeHold = datetimeHold.Add(timespanDifference)
        boolAutoAdjust = True

    End Sub

    ''' <summary>
    ''' Each radio handler writes one of the three strings that DbiSchedule1_TimeBarClick matches.
    ''' </summary>
    Private Sub RadioButtonForward_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonForward.CheckedChanged
        strNavigateMode = "Forward"
    End Sub

    Private Sub RadioButtonBackward_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonBackward.CheckedChanged
        strNavigateMode = "Back"
    End Sub

    Private Sub RadioButtonBoth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonBoth.CheckedChanged
        strNavigateMode = "Both"
    End Sub

    ''' <summary>
    ''' Walks every resource and every bar and copies BackColorTo into BackColor, undoing all click
    ''' painting; positions and links are left alone. Resources with no bars give a count of -1, so
    ''' the inner loop is skipped.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim intResourceCount As Integer
        Dim intTimeBarCount As Integer
        Dim intCount As Integer

        For intResourceCount = 0 To DbiSchedule1.Items.Count - 1
            intTimeBarCount = DbiSchedule1.Items(intResourceCount).TimeBars.Count - 1
            For intCount = 0 To intTimeBarCount
                CType(DbiSchedule1.Items(intResourceCount).TimeBars(intCount), Schedule.dbiTimeBarItem).BackColor = CType(DbiSchedule1.Items(intResourceCount).TimeBars(intCount), Schedule.dbiTimeBarItem).BackColorTo
            Next
        Next

    End Sub

    ''' <summary>
    ''' Both conditions must hold: a bar has been clicked since the last shift, and the user has
    ''' left CheckBoxMoveLinked checked (the designer checks it by default).
    ''' </summary>
    Private Sub DbiSchedule1_AfterTimeBarMoved(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.AfterTimeBarMovedEventArgs) Handles DbiSchedule1.AfterTimeBarMoved

        If boolAutoAdjust And CheckBoxMoveLinked.Checked Then
            MoveOtherTimeBars(e.TimeBarItem)
        End If

    End Sub

    ''' <summary>
    ''' Refuses every insert, so only the bars created in Form1_Load ever exist.
    ''' </summary>
    Private Sub DbiSchedule1_BeforeTimeBarInsert(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.BeforeTimeBarInsertEventArgs) Handles DbiSchedule1.BeforeTimeBarInsert
        e.AllowInsert = False
    End Sub

End Class
