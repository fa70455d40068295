Imports Dbi.WinControl.Schedule
Public Class Form1

    ' Shared by every overridden tool tip so that only one font handle exists.
    Private ReadOnly tipFont As New Font("Times New Roman", 12, FontStyle.Regular)

    ''' <summary>
    ''' Runs once when the form opens and builds the grid's data: one schedule object that sets the
    ''' visible time range, then twenty resources. TipsOnCreateBar is switched on here because
    ''' RadioButton1 starts checked in the designer, and that initial state does not raise
    ''' CheckedChanged, so its handler never runs at startup.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Create dbiScheduleObject and add the current date range to objects collection
        ' This defines the first column of data in the schedule

        Dim sched As New dbiScheduleObject()

        ' Set Tips property to true - so that tips will be displayed.

        DbiSchedule1.TipsOnCreateBar = True

        ' Now.Date drops the time of day. At 14:30 on any day the range runs from 00:00 that day
        ' to 00:00 the next, a 24-hour span, whatever time the form is opened.
        sched.Start = Now.Date
        sched.End = Now.Date.AddDays(1)

        ' Add dbiScheduleObject to Schedule.Schedules collection 

        DbiSchedule1.Schedules.Add(sched)

        ' Add 20 items to Schedule.Items collection 
        ' Each item consists of the items name, a collection of block/bars objects

        For i As Integer = 1 To 20

            ' Create dbiScheduleItem object and add to DbiSchedule1.Items

            Dim objItem As New dbiScheduleItem("Resource - " + i.ToString())

            ' Add dbiScheduleItem to DbiSchedule1.Items

            DbiSchedule1.Items.Add(objItem)
        Next
    End Sub

    ''' <summary>
    ''' Each of the four option handlers turns on exactly one of the four tip flags, turns off the
    ''' other three and shows a matching description in lblDesc. None of them reads the button's
    ''' Checked value.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        DbiSchedule1.TipsOnCreateBar = True
        DbiSchedule1.TipsOnChangeBar = False
        DbiSchedule1.TipsOnOverBar = False
        DbiSchedule1.TipsOnVScroll = False
        lblDesc.Text = "The Create tool tip appears when a new time bar is being created. Click and drag along the schedule to create a new time bar. A tool tip will appear under the mouse pointer."
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        DbiSchedule1.TipsOnCreateBar = False
        DbiSchedule1.TipsOnChangeBar = True
        DbiSchedule1.TipsOnOverBar = False
        DbiSchedule1.TipsOnVScroll = False
        lblDesc.Text = "The Change tool tip appears as a time bar is being moved or sized. Click and drag along the center of a time bar to move it, or along the ends of a time bar to size it."
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        DbiSchedule1.TipsOnCreateBar = False
        DbiSchedule1.TipsOnChangeBar = False
        DbiSchedule1.TipsOnOverBar = True
        DbiSchedule1.TipsOnVScroll = False
        lblDesc.Text = "The Over tool tip appears as the mouse moves over a time bar. Move the mouse pointer over a time bar."
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        DbiSchedule1.TipsOnCreateBar = False
        DbiSchedule1.TipsOnChangeBar = False
        DbiSchedule1.TipsOnOverBar = False
        DbiSchedule1.TipsOnVScroll = True
        If DbiSchedule1.TipsOnVScroll = True Then
            lblDesc.Text = "The Vertical Scroll tool tip appears as the thumb on the vertical scroll bar is moved. NOTE: In the BeforeToolTips event the default text for the tip has been modified to make the tip more meaningful for the user."
        End If
    End Sub

    ' OverRide the BeforeToolTips event

    Private Sub DbiSchedule1_BeforeToolTips(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.BeforeToolTipsEventArgs) Handles DbiSchedule1.BeforeToolTips

        ' Only the scroll branch below uses this variable.
        Dim objItem As dbiScheduleItem

        ' First of all - if the user has not checked the override checkbox then 
        ' we simply return a descriptive text string if the tool tip is a vertical
        ' scroll ToolTip. In this case we don't want to override the tool tip:

        If cbOverride.Checked = False Then

            ' For a scroll tip, e.Text arrives holding an item index. If e.Text is "3", Val gives
            ' 3.0, CInt gives 3, and the tip names the item at index 3. Text that is not numeric
            ' gives Val 0, so the item at index 0 is named.
            If e.TipsType = enumTipsType.scroll Then

                ' Convert the TipsObject (a string reperesenting the item Id to an array index):
                objItem = New dbiScheduleItem(DbiSchedule1.Items(CInt(Val(e.Text))))

                ' Notice we only overwrite the default tip text. Alignment, font etc must not be changed here:

                e.Text = "Scroll list to " & objItem.Text
            End If
        Else
            ' As the user has checked the override checkbox we can change the properties of the tool tip:

            e.Align = ContentAlignment.MiddleCenter
            ' This branch does not test e.TipsType, so every kind of tip, scroll tips included,
            ' gets the same colours, font and alignment, and its default text is replaced by a
            ' fixed string. All colours are fully opaque, and the border and text share one
            ' colour.
            e.BackColor = Color.FromArgb(255, 205, 230, 247)
            e.BorderColor = Color.FromArgb(255, 0, 114, 198)
            e.BorderType = Dbi.enumBorderType.raised
            e.ForeColor = Color.FromArgb(255, 0, 114, 198)
            e.Font = tipFont
            e.Text = "Overriden Tool Tip"
        End If
    End Sub

    ''' <summary>
    ''' Closing this form is how the Exit button ends the demonstration.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class    'End Form1
