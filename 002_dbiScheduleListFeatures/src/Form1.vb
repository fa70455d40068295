Public Class Form1

    ''' <summary>
    ''' Order matters here: the schedule must be in Schedules before SetUpSchedule runs, because
    ''' checking checkBox4 there runs a handler that reads Schedules(0). The columns must exist
    ''' before the categories are added, since each task's text is split across them.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The only schedule the form creates; all later code reaches it as Schedules(0).
        Dim objSchedule As New Dbi.WinControl.Schedule.dbiScheduleObject

        'Setup a schedule object to view a day before this week
        'set the type to a week
        objSchedule.TimeType = Dbi.WinControl.Schedule.enumTimeType.Week

        'Set the start date to be 9 am next week
        Dim intDayOfWeek As Integer = Convert.ToInt32(Date.Now.DayOfWeek)
        ' DayOfWeek runs from 0 for Sunday to 6 for Saturday, so the Mod 7 leaves it unchanged.
        ' The day offset is then 8 - day. A Wednesday (3) gives 5 days and a Saturday (6) gives 2,
        ' both landing on the next Monday. A Sunday (0) gives 8, which skips the Monday one day
        ' away.
        objSchedule.Start = Date.Today.AddDays(7 - (intDayOfWeek Mod 7) + 1).AddHours(9)

        'Set the end of the vertical scroll 13 days from the start
        'and add 8 hours to the end of the schedule
        objSchedule.End = objSchedule.Start.AddDays(13).AddHours(8)

        'Set the color and have it split between ruler and schedule
        objSchedule.BackColor = Color.White
        objSchedule.RulerDivisions = 6
        objSchedule.SplitRuler = True

        'Set the day length to 3 so it lines up with ruler on monday
        objSchedule.DayLength = 3
        objSchedule.RulerAlign = Dbi.WinControl.Schedule.dbiScheduleObject.enumRulerAlign.Week

        'Add to the schedule list
        dbiSchedule1.Schedules.Add(objSchedule)

        'Setup the list
        SetUpSchedule()
        ' Columns are indexed in the order added: 0 Task Name, 1 Duration, 2 Due By, 3 Complete, 4
        ' Notes. The click handlers and checkBox3 depend on indices 3 and 4.
        AddListColumns()

        'Add project category levels to the list
        AddProjectCategory(1)
        ' Each level shifts its tasks' due dates by two more days and one more hour than the level
        ' before.
        AddProjectCategory(2)
        AddProjectCategory(3)
        AddProjectCategory(4)

    End Sub

    ''' <summary>
    ''' Runs after the schedule is added and before the columns exist. The ListWidth of 430 set here
    ''' is later replaced by AddListColumns.
    ''' </summary>
    Private Sub SetUpSchedule()
        With dbiSchedule1
            'Allow dragging of time bar
            .AllowItemDrag = True
            .ItemDragColor = Color.Navy
            ' Settings here apply at load; checkBox2 later turns AllowItemDrag on or off.
            .ItemDragHeight = 2

            'Set up the columns
            .BodyColumnStart = 0
            .BodyIndent = 34

            'Set a break char for the task list control item text
            .BreakChar = ";"c

            'Set the date format to show Day Mon date
            .DateFormat = "dddd MMM dd, yyyy"
            .FocusBorder = False
            .HorzGridLines = False

            'Set the list control images for the button up and
            'button down images
            .ImageList = Me.ImageList1

            'Set the item height offset to 0 from 30 so its smaller
            'Calculation is ( 2 x ItemBorder + HeightOffset )
            .ItemHeightOffset = 0
            ' Matches radioButton1, which the designer starts checked.
            .PlusMinusStyle = Dbi.WinControl.enumPlusMinusStyle.ButtonFlat

            'Set a scroll interval for the time in the ruler
            'Hours = Time Distance divided by 60
            .TimeDistance = 120

        End With

        With dbiSchedule1
            .ListType = Dbi.WinControl.enumListType.FixedWidth
            .ListWidth = 430
            .ItemBorder = Dbi.enumBorderType.Raised
            .HeaderHeight = 28
            .TitleHeight = 29
            .ListBackColor = Color.White
            .SelectedBackColor = Color.Gray
            ' Agrees with checkBox1 starting checked, since its handler stores the inverse of
            ' Checked.
            .LockLineHeight = False
            .DisplayHeader = True
            .HeaderStyle = Dbi.WinControl.enumStyle.Raised
            .HeaderOverColor = Color.White
            .HeaderDownColor = SystemColors.ControlLight
        End With

        'Add a transparent time bar of the selected time
        'and try turning this one off
        checkBox4.Checked = True

    End Sub

    ''' <summary>
    ''' Toggles a task's notes. Showing adds 40 to the row height for the body text, and hiding sets
    ''' the offset back to 0.
    ''' </summary>
    Private Sub ShowHideNotes(ByVal objNode As Dbi.WinControl.dbiNodeItem)
        If objNode.BodyVisible = True Then
            objNode.BodyVisible = False
            objNode.HeightOffset = 0
        Else
            'Change the height offset
            objNode.HeightOffset = 40

            'Show notes
            objNode.BodyVisible = True
        End If
    End Sub

    ''' <summary>
    ''' The widths add up to 100 + 80 + 160 + 80 + 70 = 490, the ListWidth set at the end.
    ''' </summary>
    Private Sub AddListColumns()
        'Add columns
        With dbiSchedule1
            Dim objColumn As New Dbi.WinControl.dbiColumnItem("Task Name")
            objColumn.Width = 100
            objColumn.LockWidth = False
            objColumn.DataType = Dbi.WinControl.enumDataType.Text
            .Columns.Add(objColumn)

            objColumn = New Dbi.WinControl.dbiColumnItem("Duration")
            objColumn.Width = 80
            objColumn.LockWidth = True
            objColumn.DataType = Dbi.WinControl.enumDataType.Text
            .Columns.Add(objColumn)

            ' The second constructor argument sets the width to 160.
            objColumn = New Dbi.WinControl.dbiColumnItem("Due By", 160)
            objColumn.DataType = Dbi.WinControl.enumDataType.Date
            objColumn.Sortable = True
            .Columns.Add(objColumn)

            objColumn = New Dbi.WinControl.dbiColumnItem("Complete")
            objColumn.Width = 80
            objColumn.LockWidth = True
            objColumn.DataType = Dbi.WinControl.enumDataType.Bool
            ' checkBox3 later replaces this column's whole Format object, not just this setting.
            objColumn.Format.CheckBox = Dbi.enumCheckBox.Show
            .Columns.Add(objColumn)

            objColumn = New Dbi.WinControl.dbiColumnItem("Notes")
            objColumn.Width = 70
            ' Image 6 is the same image AddTask2Category places in this column for tasks that have
            ' notes.
            objColumn.ImageIndex = 6
            objColumn.LockWidth = True
            ' The task text has four ';'-separated parts, which fill only columns 0 to 3. This
            ' column shows just its image.
            objColumn.DataType = Dbi.WinControl.enumDataType.Empty
            objColumn.TextAlign = Dbi.WinControl.enumAlignment.MiddleRight
            objColumn.ImageAlign = Dbi.WinControl.enumAlignment.MiddleCenter
            .Columns.Add(objColumn)

            'Set the list width to accomodate the columns
            .ListWidth = 490
        End With

    End Sub

    ''' <summary>
    ''' Adds one read-only header row and five child tasks. Their due dates are relative to
    ''' Schedules(0).Start, so the schedule must already exist.
    ''' </summary>
    Private Sub AddProjectCategory(ByVal categoryLevel As Integer)
        Dim objCategory As New Dbi.WinControl.Schedule.dbiScheduleItem
        objCategory.Text = "Category " & categoryLevel.ToString

        'Set the category to be a gray heading, read only so data
        'cannot be edited and a lighter grid color
        objCategory.Header = True
        objCategory.ReadOnly = True
        ' A wider, coloured line separates each category from the next.
        objCategory.HorzGridColor = Color.FromArgb(101, 147, 207)
        objCategory.HorzGridWidth = 2

        'Turn off indent and don't set the indent offset so its 0
        objCategory.HeightOffset = 10

        'Add in the category level as the tag for a visual
        'reference of the category level in the list
        objCategory.Tag = categoryLevel

        ' The category goes into the top-level list; its tasks are nested under it below.
        dbiSchedule1.Items.Add(objCategory)

        'Create tasks for the category level
        Dim intOffset As Integer = (categoryLevel - 1) * 2
        ' Example for level 3: intOffset is 4 and intHourOffset is 2. Task 3.1 is then due at
        ' Start + 6 days + 2 hours, and Task 3.2 at Start + 5 days + 1 hour. The latest due date,
        ' Task 4.4 at Start + 11 days + 1 hour, stays inside the 13-day span.
        Dim intHourOffset As Integer = categoryLevel - 1
        AddTask2Category("Task " & categoryLevel.ToString & ".1", 2,
                         dbiSchedule1.Schedules(0).Start.AddDays(2 + intOffset).AddHours(intHourOffset), True, True, objCategory)
        AddTask2Category("Task " & categoryLevel.ToString & ".2", 1,
                         dbiSchedule1.Schedules(0).Start.AddDays(1 + intOffset).AddHours(intHourOffset - 1), False, False, objCategory)
        AddTask2Category("Task " & categoryLevel.ToString & ".3", 2,
                         dbiSchedule1.Schedules(0).Start.AddDays(4 + intOffset).AddHours(intHourOffset + 1), False, False, objCategory)
        AddTask2Category("Task " & categoryLevel.ToString & ".4", 3,
                         dbiSchedule1.Schedules(0).Start.AddDays(5 + intOffset).AddHours(intHourOffset - 2), False, True, objCategory)
        AddTask2Category("Task " & categoryLevel.ToString & ".5", 1,
                         dbiSchedule1.Schedules(0).Start.AddDays(1 + intOffset).AddHours(intHourOffset), False, False, objCategory)

        'Expand all levels
        objCategory.ExpandAll()

    End Sub

    ''' <summary>
    ''' Builds one task row from its text, optional notes and a time bar, then nests it under
    ''' categoryParent.
    ''' </summary>
    Private Sub AddTask2Category(ByVal taskName As String, ByVal durationOfTask As Integer, ByVal dueByDate As Date, ByVal criticalTask As Boolean, ByVal hasNotes As Boolean, ByVal categoryParent As Dbi.WinControl.Schedule.dbiScheduleItem)

        Dim objProject As New Dbi.WinControl.Schedule.dbiScheduleItem
        ' For example, "Task 2.3;2 days;<due date>;False". The BreakChar set in SetUpSchedule
        ' splits this into the Task Name, Duration, Due By and Complete cells. criticalTask
        ' becomes the Complete check box.
        objProject.Text = taskName & ";" & durationOfTask.ToString & " days;" & _
                            dueByDate.ToString("MM/dd/yyyy") & ";" & criticalTask.ToString
        ' Only the .1 and .4 tasks of each category get notes.
        If hasNotes = True Then
            'Add some notes
            objProject.Body = taskName & " Notes: Place the notes for the task in " & _
                                "the body of the schedules ItemNode object and " & _
                                "turn the BodyVisible property on or off."

            ' The per-cell image is added only for tasks with notes, so only those rows show an
            ' image in column 4.
            Dim objCellFormat As New Dbi.WinControl.dbiCellFormat
            objCellFormat.ImageAlign = Dbi.WinControl.enumAlignment.MiddleRight
            objCellFormat.ImageIndex = 6
            objCellFormat.Column = 4
            objProject.CellFormat.Add(objCellFormat)
        End If

        Dim objBar As New Dbi.WinControl.Schedule.dbiTimeBarItem()
        ' The bar ends on the due date and starts durationOfTask days earlier. A 3-day task due on
        ' day D spans D-3 to D.
        objBar.Start = dueByDate.AddDays(durationOfTask * -1)
        objBar.End = dueByDate
        objProject.TimeBars.Add(objBar)

        categoryParent.Items.Add(objProject)
    End Sub


    ''' <summary>
    ''' Column 4 is Notes. Only rows whose Body has text toggle; BeforeNodeSelect keeps the same
    ''' click from selecting the row.
    ''' </summary>
    Private Sub dbiSchedule1_NodeClick(ByVal sender As Object, ByVal e As Dbi.WinControl.NodeClickEventArgs) Handles dbiSchedule1.NodeClick
        'Display paper clip, if notes are present, at column 4
        If e.ColumnIndex = 4 Then
            'See if there are notes and then if so, show or collapse
            If e.NodeItem.Body.Length > 0 Then
                Call ShowHideNotes(e.NodeItem)
            End If
        End If
    End Sub

    Private Sub dbiSchedule1_BeforeNodeSelect(ByVal sender As Object, ByVal e As Dbi.WinControl.BeforeNodeSelectEventArgs) Handles dbiSchedule1.BeforeNodeSelect
        'Stop node selection if click is on the paper clip if there are notes
        Dim objColumn As Dbi.WinControl.dbiColumnItem
        ' Hit-tests the click position to find which column it fell in.
        objColumn = dbiSchedule1.ColumnAt(New System.Drawing.Point(e.X, e.Y))
        ' Guards the Item(4) lookup, which needs all five columns to be present.
        If dbiSchedule1.Columns.Count > 4 Then
            ' A reference comparison with the Notes column object itself.
            If objColumn Is dbiSchedule1.Columns.Item(4) Then
                'See if there are notes
                If e.NodeItem.Body.Length > 0 Then
                    ' Cancels selection so a click on the notes image only toggles the notes.
                    e.AllowSelect = False
                End If
            End If
        End If
    End Sub

    Private Sub checkBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkBox1.CheckedChanged
        ' Checked enables mouse resizing, so the lock is the opposite.
        dbiSchedule1.LockLineHeight = Not (checkBox1.Checked)
    End Sub

    Private Sub checkBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkBox2.CheckedChanged
        dbiSchedule1.AllowItemDrag = checkBox2.Checked
    End Sub

    Private Sub checkBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkBox3.CheckedChanged
        ' A fresh format object is built and assigned whole to column 3 (Complete).
        Dim objFormat As New Dbi.WinControl.dbiColumnFormat()
        If dbiSchedule1.Columns.Count > 4 Then
            If checkBox3.Checked Then
                ' Checked gives the same Show style that AddListColumns set at load; unchecked
                ' gives Flat.
                objFormat.CheckBox = Dbi.enumCheckBox.Show
            Else
                objFormat.CheckBox = Dbi.enumCheckBox.Flat
            End If
            dbiSchedule1.Columns.Item(3).Format = objFormat
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the button is being unchecked, and each handler sets its own
    ''' style either way.
    ''' </summary>
    Private Sub radioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radioButton1.CheckedChanged
        dbiSchedule1.PlusMinusStyle = Dbi.WinControl.enumPlusMinusStyle.ButtonFlat
    End Sub

    Private Sub radioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radioButton2.CheckedChanged
        dbiSchedule1.PlusMinusStyle = Dbi.WinControl.enumPlusMinusStyle.ButtonVista
    End Sub

    Private Sub radioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radioButton3.CheckedChanged
        dbiSchedule1.PlusMinusStyle = Dbi.WinControl.enumPlusMinusStyle.Triangle
    End Sub

    Private Sub button1_Click(sender As System.Object, e As System.EventArgs) Handles button1.Click
        'Close the form
        Me.Close()
    End Sub

    Private Sub checkBox4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkBox4.CheckedChanged
        ' The Else branch also indexes Schedules(0), so this handler relies on a schedule being
        ' present. Form1_Load adds one before SetUpSchedule checks this box.
        If checkBox4.Checked And dbiSchedule1.Schedules.Count > 0 Then
            dbiSchedule1.Schedules(0).SelectedBackColor = Color.FromArgb(102, 172, 222)
        Else
            ' Color.Empty removes the schedule-side highlight of the selected row.
            dbiSchedule1.Schedules(0).SelectedBackColor = Color.Empty
        End If
    End Sub

End Class
