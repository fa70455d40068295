Imports Dbi.WinControl.Schedule
Imports Dbi.WinControl.Schedule.dbiSchedule
Imports Dbi.PIM

Partial Public Class Form1
    Dim originalCursor As Image
  
    Dim editModeFromRadioButton As Boolean = False
    ' Set the Schedule Edit Mode

#Region " Mode Setting Functions "
    ''' <summary>
    ''' Builds one horizontal schedule object running 20 days from today's midnight, adds ten
    ''' resources and three time bars, then copies the control's ruler-guide settings into the panel
    ''' controls. Every bar date is an offset from schedObj0.Start, so all bars fall inside the
    ''' Start to End range.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize the schedule with some data
        Dim schedObj0 As New dbiScheduleObject
        Dim CurrentDt As DateTime = DateTime.Now

        ' set the schedule object to be horizontal
        schedObj0.TimeType = enumTimeType.Horizontal

        ' Display the bar dates in the schedule object
        schedObj0.DisplayTimeBarDates = True

        ' The time of day is dropped: if Now is 14:37, sc0_date1 is 00:00 of the same day, and End
        ' becomes 00:00 twenty days later.
        Dim sc0_date1 As DateTime = New DateTime(CurrentDt.Year, CurrentDt.Month, CurrentDt.Day, 0, 0, 0)

        ' Set the data range
        schedObj0.Start = sc0_date1
        schedObj0.End = schedObj0.Start.AddDays(20)
        ' set the ruler to vertical
        schedObj0.RulerAlign = dbiScheduleObject.enumRulerAlign.Right
        ' set the Line Max Size
        schedObj0.LineMaxSize = 5

        ' Add the schedule object to the schedule
        DbiSchedule1.Schedules.Add(schedObj0)

        ' Add resources to the schedule
        Dim intIdx As Integer
        ' Produces "Resource - 1" through "Resource - 10". The Items(1), Items(4) and Items(5)
        ' lookups below need this loop to have added enough entries, so lowering the count can
        ' make them fail.
        For intIdx = 1 To 10
            Dim UnlinkedItem As dbiScheduleItem
            UnlinkedItem = New dbiScheduleItem("Resource - " & intIdx.ToString)
            ' add the schedule item to the schedule
            DbiSchedule1.Items.Add(UnlinkedItem)
        Next

        ' Add some time bars to the scheduleitems
        Dim schedItem1TimeBar1 As dbiTimeBarItem
        ' The bar runs from day 2 to day 5: with Start at 00:00 it covers three whole days.
        schedItem1TimeBar1 = New dbiTimeBarItem(schedObj0.Start.AddDays(2), schedObj0.Start.AddDays(5))

        ' add the time bar to schedule item
        DbiSchedule1.Items(1).TimeBars.Add(schedItem1TimeBar1)

        Dim schedItem4TimeBar As dbiTimeBarItem
        ' Days 3 to 8, overlapping the bar above in time but on a different resource.
        schedItem4TimeBar = New dbiTimeBarItem(schedObj0.Start.AddDays(3), schedObj0.Start.AddDays(8))
        ' add the time bar to schedule item
        DbiSchedule1.Items(4).TimeBars.Add(schedItem4TimeBar)

        ' Make the resource at index 5 read only, so that no time bars can be appended
        DbiSchedule1.Items(5).ReadOnly = True

        With DbiSchedule1.Items(5)
            ' Appends to the existing text, so the name becomes the loop's "Resource - n" followed
            ' by " (Read Only Item)".
            .Text &= " (Read Only Item)"
        End With

        ' Creat a time bar for this read only resource. To create a read only time bar
        ' follow this example
        Dim schedItem5TimeBar As dbiTimeBarItem
        schedItem5TimeBar = New dbiTimeBarItem(schedObj0.Start.AddDays(1), schedObj0.Start.AddDays(4))
        schedItem5TimeBar.Text = "This is a read only time bar"
        ' The bar's ReadOnly flag is set separately from the resource's ReadOnly set above; each
        ' object carries its own flag.
        schedItem5TimeBar.ReadOnly = True
        ' add the time bar to schedule item
        DbiSchedule1.Items(5).TimeBars.Add(schedItem5TimeBar)

        ' The designer checks optEdit, so the starting description must be the Edit text. It is
        ' duplicated in optEdit_CheckedChanged, and the two copies must be kept in step.
        lblDesc.Text = "The Edit mode allows the user to create and/or move time bars with the mouse. To demonstrate this feature, click and drag a blank area within the schedule to create a new time bar. Click on the time bar and drag it to a new location, or click on either end of a time bar to change its size."

        ' Maximum must be set before Value. NumericUpDown throws ArgumentOutOfRangeException when
        ' Value lies outside Minimum to Maximum, so a RulerSelectOffset larger than TitleHeight
        ' would fail here. Setting Value also raises ValueChanged, which writes the same offset
        ' back to the control.
        NumericUpDownRulerGuideOffset.Maximum = DbiSchedule1.TitleHeight
        NumericUpDownRulerGuideOffset.Value = DbiSchedule1.RulerSelectOffset
        ' The dialog's Color is where the chosen highlight colour is kept.
        ' CheckBoxRulerGuide_CheckedChanged reads it back when the guide is switched on again.
        ColorDialogRulerSelectColor.Color = DbiSchedule1.RulerSelectColor
        ' The designer leaves this box unchecked, so this change raises CheckedChanged. That
        ' handler applies the dialog colour and enables the colour button and offset box.
        CheckBoxRulerGuide.Checked = True
        ' optEdit_CheckedChanged runs while the designer code checks optEdit, and it sets this
        ' flag. Clearing it here lets the next mode change made inside the control be mirrored
        ' onto the radio buttons.
        editModeFromRadioButton = False
    End Sub

    ''' <summary>
    ''' Mirrors a mode change that did not come from the radio buttons onto the matching option, for
    ''' example one made from the control's right-click toolbar (ToolbarOnRightClick is True). An
    ''' EditMode value with no case leaves the radio buttons as they are.
    ''' </summary>
    Private Sub DbiSchedule1_EditModeChanged(ByVal sender As System.Object, ByVal e As EditModeChangedEventArgs) Handles DbiSchedule1.EditModeChanged
        If Not editModeFromRadioButton Then
            ' Checking a radio button here raises its CheckedChanged handler. That handler sets
            ' the flag and assigns the same EditMode again.
            Select Case e.EditMode
                Case enumEditMode.Edit
                    optEdit.Checked = True
                Case enumEditMode.Erase1
                    optErase.Checked = True
                Case enumEditMode.Guideline
                    optGuidelines.Checked = True
                Case enumEditMode.Link
                    optConnect.Checked = True
                Case enumEditMode.Select1
                    optSelect.Checked = True
                Case enumEditMode.Split
                    optSplit.Checked = True
                Case enumEditMode.Unlink
                    optUnlink.Checked = True
            End Select
        End If
        ' Always cleared, whichever path ran. This also resets the flag set by a radio handler
        ' that was triggered from the Select Case above.
        editModeFromRadioButton = False
    End Sub

    '-------------------------------------------------------
    ' optEdit - Set edit mode
    Private Sub optEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEdit.CheckedChanged
        ' Set before EditMode is assigned because that assignment can raise EditModeChanged. The
        ' flag stops the event handler from re-checking radio buttons while the user is already
        ' changing them.
        editModeFromRadioButton = True
        lblDesc.Text = "The Edit mode allows the user to create and/or move time bars with the mouse. To demonstrate this feature, click and drag a blank area within the schedule to create a new time bar. Click on the time bar and drag it to a new location, or click on either end of a time bar to change its size."
        DbiSchedule1.EditMode = enumEditMode.Edit
    End Sub

    '-------------------------------------------------------
    ' optErase - Set edit mode
    Private Sub optErase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optErase.CheckedChanged
        editModeFromRadioButton = True
        lblDesc.Text = "The Erase mode allows the user to erase time bars by clicking on them. If you have not created any time bars do so now in the Edit mode. Select the Erase mode and click on a time bar to erase it from the schedule."
        DbiSchedule1.EditMode = enumEditMode.Erase1
    End Sub

    '-------------------------------------------------------
    ' optSelect - Set edit mode
    Private Sub optSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelect.CheckedChanged
        editModeFromRadioButton = True
        lblDesc.Text = "The Select mode allows the user to select a group of time bars. If you have not created any time bars do so now in the Edit mode. Select the Select edit mode and click and drag an area within the schedule encompassing one or many time bars. When multiple time bars are selected, click and drag a selected time bar. All selected time bars move or size with with the time bar being changed."
        DbiSchedule1.EditMode = enumEditMode.Select1
    End Sub

    '-------------------------------------------------------
    ' optConnect - Set edit mode
    Private Sub optConnect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optConnect.CheckedChanged
        editModeFromRadioButton = True
        lblDesc.Text = "The Link mode allows the user to define links between time bars. If you have not created any time bars do so now in the Edit mode. Select the Link mode and click on one time bar and drag the mouse to another to define the time bars being linked. A line defining the link is drawn between the two time bars."
        DbiSchedule1.EditMode = enumEditMode.Link
    End Sub

    '-------------------------------------------------------
    ' optUnlink - Set edit mode
    Private Sub optUnlink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnlink.CheckedChanged
        editModeFromRadioButton = True
        lblDesc.Text = "The Unlink mode allows the user to break a link between two time bars. If you have not already created a link between two time bars do so now with the Link mode. Select the Unlink mode and click on one linked time bar and drag the mouse to the other linked time bar. The link will be removed."
        DbiSchedule1.EditMode = enumEditMode.Unlink
    End Sub

    '-------------------------------------------------------
    ' optSplit - Set edit mode
    Private Sub optSplit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSplit.CheckedChanged
        editModeFromRadioButton = True
        lblDesc.Text = "The Split mode allows the user to split or break an existing time bar into two separate time bars. If you have not already created a time bar please do so now. Select the Split mode and click on the time bar. The time bar will be split at the click point to create two time bars. The time bars will contain identical data except for their start and end times."
        DbiSchedule1.EditMode = enumEditMode.Split
    End Sub


    '-------------------------------------------------------
    ' optGuideline - Set edit mode
    Private Sub optGuideline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGuidelines.CheckedChanged
        editModeFromRadioButton = True
        lblDesc.Text = "The Guideline mode allows the user to create, move, or remove guidelines.  To create a guideline click anywhere inside the schedule control.  To move a guideline left-mouse click and drag the line left or right.  Guidelines can be used to align time bars to a discrete time within the schedule.  Note how the time bar 'Snaps To' the guideline as it approaches it.  To remove a guideline, click and drag it from the schedule control.  For a more comprehensive demonstration of the guidelines functionality, please refer to the Guidelines Demo."
        DbiSchedule1.EditMode = enumEditMode.Guideline
    End Sub
#End Region

#Region " Custom Cursor "
    '-------------------------------------------------------
    ' optUseDefault - Set Cursors to default
    Private Sub optUseDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseDefault.CheckedChanged
        ' CheckedChanged also fires on the button that loses its check, so this guard lets only
        ' the newly chosen option act. The designer checks optUseDefault, so this branch also runs
        ' once during construction and sets the default images.
        If optUseDefault.Checked Then
            ' All five cursor properties are cleared together, matching the five images
            ' setRadioButtonImages swaps. Select and Guideline modes have no cursor property or
            ' image here.
            DbiSchedule1.PencilCursor = Nothing
            DbiSchedule1.ErasorCursor = Nothing
            DbiSchedule1.LinkCursor = Nothing
            DbiSchedule1.UnlinkCursor = Nothing
            DbiSchedule1.SplitCursor = Nothing
            setRadioButtonImages("Default")
        End If
    End Sub

    '-------------------------------------------------------
    ' optUseCustom - Set Cursors to custom
    Private Sub optUseCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseCustom.CheckedChanged
        ' A hotspot is the point within the cursor image that marks the click position. Pencil and
        ' eraser use (0, 16), the left edge 16 pixels down; link, unlink and split use (16, 16).
        Dim pencilHotSpot As System.Drawing.Point
        pencilHotSpot = New Point(0, 16)
        Dim eraserHotSpot As System.Drawing.Point
        eraserHotSpot = New Point(0, 16)
        Dim linkHotSpot As System.Drawing.Point
        linkHotSpot = New Point(16, 16)
        Dim unLinkHotSpot As System.Drawing.Point
        unLinkHotSpot = New Point(16, 16)
        Dim splitHotSpot As System.Drawing.Point
        splitHotSpot = New Point(16, 16)

        ' The same guard as in the default handler: only the option being checked applies its
        ' cursors.
        If optUseCustom.Checked Then
            ' Each cursor is assigned next to its hotspot. setRadioButtonImages("Custom") reuses
            ' these same resources as radio icons, so replacing a resource changes both the cursor
            ' and its icon.
            DbiSchedule1.PencilCursor = My.Resources.EditCursor
            DbiSchedule1.PencilHotSpot = pencilHotSpot
            DbiSchedule1.ErasorCursor = My.Resources.eraser
            DbiSchedule1.ErasorHotSpot = eraserHotSpot
            DbiSchedule1.LinkCursor = My.Resources.chain_plus_icon
            DbiSchedule1.LinkHotSpot = linkHotSpot
            DbiSchedule1.UnlinkCursor = My.Resources.link_break
            DbiSchedule1.UnlinkHotSpot = unLinkHotSpot
            DbiSchedule1.SplitCursor = My.Resources.SplitCursor
            DbiSchedule1.SplitHotSpot = splitHotSpot
            setRadioButtonImages("Custom")
        End If
    End Sub
#End Region

#Region " Radio Button change selection "
    '-------------------------------------------------------
    ' chkVertical - Allow vertical movement of time bars
    Private Sub chkVertical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVertical.CheckedChanged
        ' The designer checks all four restriction boxes. Each handler therefore runs once during
        ' construction and sets its permission to True before the form is shown.
        DbiSchedule1.AllowVertMoves = chkVertical.Checked
    End Sub

    '-------------------------------------------------------
    ' chkHorizontal - Allow horizontal movement of time bars
    Private Sub chkHorizontal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHorizontal.CheckedChanged
        DbiSchedule1.AllowHorzMoves = chkHorizontal.Checked
    End Sub

    '-------------------------------------------------------
    ' chkResize - Allow resizing of time bars
    Private Sub chkResize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResize.CheckedChanged
        ' Only resizing is switched here; chkHorizontal and chkVertical govern moving separately.
        DbiSchedule1.AllowResizeBars = chkResize.Checked
    End Sub

    '-------------------------------------------------------
    ' chkNew - Allow creation of new time bars
    Private Sub chkNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNew.CheckedChanged
        ' According to its tooltip, clearing this box also blocks bars created by Split mode and
        ' AutoDuplication, not only bars drawn with the mouse.
        DbiSchedule1.AllowNewBars = chkNew.Checked
    End Sub
#End Region

    '-------------------------------------------------------
    ' Select Color for Ruler guide
    Private Sub ButtonRulerGuideColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRulerGuideColor.Click
        ' On Cancel, neither the control nor the dialog's Color changes. The button is disabled
        ' while the ruler guide is off, so this runs only when the guide is shown.
        If ColorDialogRulerSelectColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DbiSchedule1.RulerSelectColor = ColorDialogRulerSelectColor.Color
        End If
    End Sub
    '-------------------------------------------------------
    ' Sets the offset for the selection region in the ruler 
    Private Sub NumericUpDownRulerGuideOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRulerGuideOffset.ValueChanged
        ' The offset is held between 0 and TitleHeight by the Maximum set at load. With the
        ' default zero decimal places and step of 1, the value is whole before CInt converts it.
        DbiSchedule1.RulerSelectOffset = CInt(NumericUpDownRulerGuideOffset.Value)
    End Sub
    '-------------------------------------------------------
    ' Set to draw or not the region in the ruler
    Private Sub CheckBoxRulerGuide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxRulerGuide.CheckedChanged

        ' When the guide is switched off, RulerSelectColor is cleared, which for a Color value
        ' means Color.Empty. Switching it back on restores the colour kept in the dialog, so a
        ' colour picked earlier is not lost.
        If CheckBoxRulerGuide.Checked Then
            DbiSchedule1.RulerSelectColor = ColorDialogRulerSelectColor.Color
        Else
            DbiSchedule1.RulerSelectColor = Nothing
        End If
        ' The colour button and offset box are enabled only while the guide is on.
        ButtonRulerGuideColor.Enabled = CheckBoxRulerGuide.Checked
        NumericUpDownRulerGuideOffset.Enabled = CheckBoxRulerGuide.Checked
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        ' Closing the form ends the demo; the designer gives this button the Alt+X access key.
        Me.Close()
    End Sub

#Region "Custom Cursors"
    ' Pass in Default or Custom
    Sub setRadioButtonImages(ByVal setType As String)
        ' The comparison is case-sensitive, and any other string, including "Default", selects the
        ' default images. optSelect and optGuidelines get no image in either branch.
        If setType = "Custom" Then
            optEdit.Image = My.Resources.EditCursor
            optErase.Image = My.Resources.eraser
            optConnect.Image = My.Resources.chain_plus_icon
            optUnlink.Image = My.Resources.link_break
            optSplit.Image = My.Resources.SplitCursor
        Else
            optEdit.Image = My.Resources.EditDefault
            optErase.Image = My.Resources.EraseDefault
            optConnect.Image = My.Resources.LinkDefault
            optUnlink.Image = My.Resources.UnLinkDefault
            optSplit.Image = My.Resources.SplitDefault
        End If
    End Sub

#End Region

End Class
