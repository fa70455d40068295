Imports Dbi.WinControl.Schedule



''' <summary>
''' Main demo form in which every handler works on the single DbiSchedule1 control. Print and
''' preview options are properties on that one control, so the Print tab and the Print Preview tab
''' share PrintListAlways and PrintReportType, and the last control the user changed decides both.
''' </summary>
Public Class formMain

    ''' <summary>
    ''' Builds the whole sample plan: one schedule object for the time range, then three read-only
    ''' phases, each holding linked tasks. Each phase's tasks must all be added before
    ''' linkTimeBarsInPhase runs, because the links are made from the phase's current item list.
    ''' </summary>
    Private Sub DbiSchedule1_FirstDraw(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.FirstDrawEventArgs) Handles DbiSchedule1.FirstDraw

        Dim objSchedule As New Dbi.WinControl.Schedule.dbiScheduleObject

        objSchedule.TimeType = enumTimeType.Day_TimeBar
        ' Mod binds tighter than minus, so the offset is 8 - DayOfWeek days, which always lands on
        ' a later Monday at 09:00; e.g. Wednesday (3) adds 5 days, Monday adds 7 and Sunday adds
        ' 8.
        objSchedule.Start = Now.Date.AddDays(7 - Now.DayOfWeek Mod 7 + 1).AddHours(9)
        ' Adding 17 days and 8 hours to a Monday 09:00 gives a Thursday at 17:00 two and a half
        ' weeks on, after the last task of phase 3 ends (Thursday 13:00).
        objSchedule.End = objSchedule.Start.AddDays(7 * 2 + 3).AddHours(8)
        objSchedule.BackColor = System.Drawing.Color.White
        objSchedule.RulerDivisions = 6
        objSchedule.SplitRuler = True
        objSchedule.RulerAlign = dbiScheduleObject.enumRulerAlign.Center

        Me.DbiSchedule1.Schedules.Add(objSchedule)
        ' TimeDistance is 120, so GridFrequency below is 120 / 24 = 5.
        Me.DbiSchedule1.TimeDistance = 5 * 24
        Me.DbiSchedule1.GridFrequency = Me.DbiSchedule1.TimeDistance / 24
        Me.DbiSchedule1.SnapToGrid = True
        ' Both up-downs only accept 5 to 500, so a TimeDistance outside that range would make
        ' these assignments throw.
        Me.NumericUpDownPrintTimeDistancePreview.Value = Me.DbiSchedule1.TimeDistance
        Me.NumericUpDownPrintTimeDistancePrint.Value = Me.DbiSchedule1.TimeDistance

        Me.DbiSchedule1.PrintTitle = "dbiSchedule Reporting Demo"
        Me.DbiSchedule1.PrintSubTitle = "Printed: " & Now.Date.ToLongDateString

        Dim sdlHead1 As New dbiScheduleItem
        sdlHead1.Text = "Phase 1"
        sdlHead1.ReadOnly = True

        For i = 1 To 4
            ' Task i starts 26*(i-1) hours in and lasts 26-i hours, so it ends at 25*i hours; the
            ' gap before the next task grows by an hour each time: task 1 runs 0 to 25, task 2
            ' runs 26 to 50, task 3 runs 52 to 75.
            addTask2Phase(sdlHead1, i, objSchedule.Start.AddHours(26 * (i - 1)), 26 - i)
        Next
        linkTimeBarsInPhase(sdlHead1)
        sdlHead1.ExpandAll()

        Me.DbiSchedule1.Items.Add(sdlHead1)

        Dim sdlHead2 As New dbiScheduleItem
        sdlHead2.Text = "Phase 2"
        sdlHead2.ReadOnly = True

        For i = 1 To 5
            ' Phase 2 starts 6 days after the schedule start (the Sunday at 09:00), and its fifth
            ' task ends 125 hours later, before phase 3 begins.
            addTask2Phase(sdlHead2, i, objSchedule.Start.AddDays(7 - 1).AddHours(26 * (i - 1)), 26 - i)
        Next
        linkTimeBarsInPhase(sdlHead2)
        sdlHead2.ExpandAll()

        Me.DbiSchedule1.Items.Add(sdlHead2)

        Dim sdlHead3 As New dbiScheduleItem
        sdlHead3.Text = "Phase 3"
        sdlHead3.ReadOnly = True

        For i = 1 To 4
            addTask2Phase(sdlHead3, i, objSchedule.Start.AddDays(14 - 1).AddHours(26 * (i - 1)), 26 - i)
        Next
        linkTimeBarsInPhase(sdlHead3)
        sdlHead3.ExpandAll()

        Me.DbiSchedule1.Items.Add(sdlHead3)

    End Sub

    Private Sub DbiSchedule1_AfterTimeBarMoved(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.AfterTimeBarMovedEventArgs) Handles DbiSchedule1.AfterTimeBarMoved
        Dim objTimeBar As dbiTimeBarItem = e.TimeBarItem
        ' Rebuilds the label after a drag so it shows the new start and end in the same format
        ' that addTask2Phase uses; both must be changed together. Day names come from the enum and
        ' so are always English three-letter prefixes, while the time follows the current culture.
        objTimeBar.Text = e.TimeBarItem.Start.DayOfWeek.ToString.Substring(0, 3) & " " & e.TimeBarItem.Start.ToShortTimeString & vbNewLine & e.TimeBarItem.End.DayOfWeek.ToString.Substring(0, 3) & " " & e.TimeBarItem.End.ToShortTimeString
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' PrintTimeDistance is shared with preview, so it is reloaded from the Print tab's up-down
        ' on every click.
        Me.DbiSchedule1.PrintTimeDistance = Me.NumericUpDownPrintTimeDistancePrint.Value

        If CheckBoxPrintDefaultLandscape.Checked = True Then
            'Set Default to Landscape
            Dim psPrinterSettings As New System.Drawing.Printing.PrinterSettings
            psPrinterSettings.DefaultPageSettings.Landscape = True

            ' Passes the default printer's settings with landscape turned on; the checkbox's
            ' tooltip describes this path as using the default printer without prompting.
            Me.DbiSchedule1.Print(psPrinterSettings)
        Else
            Me.DbiSchedule1.Print()
        End If

    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Same reload as for printing, but taken from the Preview tab's up-down.
        Me.DbiSchedule1.PrintTimeDistance = Me.NumericUpDownPrintTimeDistancePreview.Value

        If CheckBoxPreviewDefaultLandscape.Checked = True Then
            'Set Default to Landscape
            Dim psPrinterSettings As New System.Drawing.Printing.PrinterSettings
            psPrinterSettings.DefaultPageSettings.Landscape = True

            Dim pdPrintDialog As New PrintDialog
            pdPrintDialog.PrinterSettings = psPrinterSettings

            Me.DbiSchedule1.PrintPreview(psPrinterSettings)
        Else
            Me.DbiSchedule1.PrintPreview()
        End If
    End Sub

    Private Sub btnImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImage.Click

        Dim Path As String
        Dim ext As String = ""

        ' Select Case True runs the first branch whose radio button is checked; if none is
        ' checked, ext stays empty and ImageType keeps its previous value.
        Select Case True
            Case RadioButtonJPG.Checked
                ext = ".jpg"
                DbiSchedule1.ImageType = enumImageType.JPG

            Case RadioButtonGIF.Checked
                ext = ".gif"
                DbiSchedule1.ImageType = enumImageType.GIF

            Case RadioButtonBMP.Checked
                ext = ".bmp"
                DbiSchedule1.ImageType = enumImageType.BMP

            Case RadioButtonPNG.Checked
                ext = ".png"
                DbiSchedule1.ImageType = enumImageType.PNG

        End Select

        ' The relative name puts the file in the process's current directory, so each export
        ' reuses the same name per format.
        Path = "dbiScheduleImage" & ext

        Dim listdirection As Integer
        Dim timedirection As Integer

        ' The checkbox tooltips describe the choices: checked (-1) covers all phases and tasks,
        ' unchecked gives 0. CreateImage takes the time argument before the list argument.
        If CheckBoxAllItems.Checked = True Then
            listdirection = -1
        Else
            listdirection = 0
        End If

        If CheckBoxAllDays.Checked = True Then
            timedirection = -1
        Else
            timedirection = 0
        End If

        Me.DbiSchedule1.CreateImage(Path, timedirection, listdirection)

        ' Opens the file with the shell's associated program; this throws if no program is
        ' registered for the extension.
        System.Diagnostics.Process.Start(Path, "")

    End Sub

    Private Sub CheckBoxPreviewPrintList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPreviewPrintList.CheckedChanged
        ' Writes the same shared properties as CheckBoxPrintList, so the box toggled most recently
        ' applies to both print and preview.
        Me.DbiSchedule1.PrintTimeDistance = Me.NumericUpDownPrintTimeDistancePreview.Value
        DbiSchedule1.PrintListAlways = CheckBoxPreviewPrintList.Checked
    End Sub

    Private Sub CheckBoxPrintList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxPrintList.CheckedChanged
        Me.DbiSchedule1.PrintTimeDistance = Me.NumericUpDownPrintTimeDistancePrint.Value
        DbiSchedule1.PrintListAlways = CheckBoxPrintList.Checked
    End Sub

    Private Sub RadioButtonPrintFull_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPrintFull.CheckedChanged
        ' CheckedChanged also fires for the button being cleared, so only the newly checked one
        ' sets the report type; the preview buttons below set the same shared property.
        If RadioButtonPrintFull.Checked Then
            Me.DbiSchedule1.PrintReportType = enumPrintReportType.Full
        End If
    End Sub

    Private Sub RadioButtonPreviewFull_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPreviewFull.CheckedChanged
        If RadioButtonPreviewFull.Checked Then
            Me.DbiSchedule1.PrintReportType = enumPrintReportType.Full
        End If
    End Sub

    Private Sub RadioButtonPrintCurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPrintCurrent.CheckedChanged
        If RadioButtonPrintCurrent.Checked Then
            Me.DbiSchedule1.PrintReportType = enumPrintReportType.Current
        End If
    End Sub

    Private Sub RadioButtonPreviewCurrent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPreviewCurrent.CheckedChanged
        If RadioButtonPreviewCurrent.Checked Then
            Me.DbiSchedule1.PrintReportType = enumPrintReportType.Current
        End If
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates one task row with a single time bar. linkTimeBarsInPhase depends on that bar being
    ''' at index 0.
    ''' </summary>
    Private Sub addTask2Phase(ByRef phase2Populate As Dbi.WinControl.Schedule.dbiScheduleItem, ByVal taskNumber As Integer, ByVal startTime As Date, ByVal taskHours As Integer)

        Dim sdlTask As New dbiScheduleItem
        sdlTask.Text = "Task " & taskNumber.ToString

        Dim timebar As New dbiTimeBarItem
        timebar.Start = startTime
        timebar.End = timebar.Start.AddHours(taskHours)
        timebar.Text = timebar.Start.DayOfWeek.ToString.Substring(0, 3) & " " & timebar.Start.ToShortTimeString & vbNewLine & timebar.End.DayOfWeek.ToString.Substring(0, 3) & " " & timebar.End.ToShortTimeString

        sdlTask.TimeBars.Add(timebar)
        phase2Populate.Items.Add(sdlTask)

    End Sub

    Private Sub linkTimeBarsInPhase(ByRef phase2Link As dbiScheduleItem)
        ' Links each task to the next one (0 to 1, 1 to 2, …), giving Count-1 links; a phase with
        ' zero or one task gets none.
        For i As Integer = 1 To phase2Link.Items.Count - 1
            Dim lksLink As New dbiLinkItem
            Dim FromPhase As dbiScheduleItem = phase2Link.Items(i - 1)
            Dim ToPhase As dbiScheduleItem = phase2Link.Items(i)
            Dim ScheduleTimeBarFrom As dbiTimeBarItem = FromPhase.TimeBars(0)
            Dim ScheduleTimeBarTo As dbiTimeBarItem = ToPhase.TimeBars(0)
            lksLink.TimeBarFrom = ScheduleTimeBarFrom
            lksLink.TimeBarTo = ScheduleTimeBarTo
            lksLink.LinkDirection = dbiLinkItem.enumLinkDirection.To
            ' FinishStart from the earlier bar to the later one matches the generated times, where
            ' each task starts after the previous one ends.
            lksLink.LinkType = dbiLinkItem.enumLinkType.FinishStart
            Me.DbiSchedule1.Links.Add(lksLink)
        Next
    End Sub

    ''' <summary>
    ''' Does the same as ButtonExit; both buttons close the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
