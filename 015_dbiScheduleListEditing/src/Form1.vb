Imports Dbi.WinControl.Schedule

Partial Public Class Form1


    Private myRandomizer As New Random()

    ''' <summary>
    ''' Builds six columns and then twenty nodes; each data node's text holds six
    ''' semicolon-separated fields that line up with the columns in order, so changing the column
    ''' count or order means changing the text built below.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sText As String = ""

        ' Starts true to match the Label Edit checkbox, which the designer sets checked, so the
        ' control and the box agree before any click.
        dbiSchedule1.LabelEdit = True
        dbiSchedule1.EditAutoNavigate = True
        dbiSchedule1.FocusBorder = False
        dbiSchedule1.TextBox.BorderStyle = BorderStyle.FixedSingle
        dbiSchedule1.ListWidth = 450

        dbiSchedule1.ListType = Dbi.WinControl.enumListType.Tree
        dbiSchedule1.DisplayHeader = True

        ' Create new schedule to show in the computer channel
        Dim dbiSched As New dbiScheduleObject
        dbiSched.Start = Date.Today.AddHours(8)
        ' The timeline spans eight hours, from 08:00 to 16:00 today.
        dbiSched.End = dbiSched.Start.AddHours(8)
        dbiSchedule1.Schedules.Add(dbiSched)

        ' Create columns
        For i As Integer = 1 To 6

            ' Create new column
            Dim dbiCol As New Dbi.WinControl.dbiColumnItem("Column " & i.ToString)
            ' Every column starts 100 wide; only the fifth column overrides this, to 110.
            dbiCol.Width = 100

            ' Set column properties
            If i = 3 Then
                ' Make column type a combo box
                dbiCol.EditType = Dbi.WinControl.enumEditType.ComboBox

                ' Add items to combo box
                dbiCol.Items.Add("My Item #1")
                dbiCol.Items.Add("My Item #2")
                dbiCol.Items.Add("My Item #3")
                dbiCol.Items.Add("My Item #4")
                dbiCol.Items.Add("My Item #5")

                ' Give it a title
                dbiCol.Text = "Combo Box"

            End If

            If i = 4 Then
                ' Change the column properties to display none editable check boxes
                dbiCol.DataType = Dbi.WinControl.enumDataType.Bool
                ' Every data row puts "true" in this column's field, so all its boxes show
                ' checked.
                dbiCol.Format.CheckBox = Dbi.enumCheckBox.CheckBox

                ' Give it a title
                dbiCol.Text = "Boolean"

            End If

            If i = 5 Then
                dbiCol.ReadOnly = True

                ' Give it a title
                dbiCol.Text = "Read Only"

                ' Width of column will be wider
                dbiCol.Width = 110

            End If

            ' Add column to list
            dbiSchedule1.Columns.Add(dbiCol)
        Next

        ' Add nodes
        For i As Integer = 1 To 20

            ' Create new node item
            Dim dbiNod As New Dbi.WinControl.Schedule.dbiScheduleItem
            ' Headers fall where i Mod 5 = 1, that is at list positions 0, 5, 10 and 15; the other
            ' sixteen rows are data.
            If i = 1 Or i = 6 Or i = 11 Or i = 16 Then
                ' Change node to header
                dbiNod.Header = True
                dbiNod.Text = "This is my header text"
            Else
                ' Item 1; 1234; My Item #1; true; I can not be edited; Last column item
                sText = "Item " & i.ToString & ";"
                ' Random.Next excludes its upper bound, so the second field is a four-digit number
                ' from 1000 to 9998.
                sText &= myRandomizer.Next(1000, 9999).ToString & ";"
                ' The combo field cycles with i; data rows never have i Mod 5 = 1, so they show
                ' only #1, #3, #4 and #5 (i=7 gives "My Item #3"), and "My Item #2" never appears.
                sText &= "My Item #" & (i Mod 5 + 1).ToString & ";true;No Edits Here;Last Column"

                dbiNod.Text = sText
            End If

            ' Add to node list
            dbiSchedule1.Items.Add(dbiNod)
        Next

    End Sub

    ''' <summary>
    ''' Runs before the editor opens: headers are refused outright, and all other cells get their
    ''' editor bounds, colours and combo entries adjusted here.
    ''' </summary>
    Private Sub dbiSchedule1_BeforeCellEdit(ByVal sender As Object, ByVal e As Dbi.WinControl.BeforeCellEditEventArgs) Handles dbiSchedule1.BeforeCellEdit
        If e.NodeItem.Header = True Then
            'Dont allow this node to be edited if has changed to header
            e.AllowEdit = False

            MessageBox.Show("For this example, we do not want to be able to edit node items marked as a header", "Header Item")
        Else
            'Get the default x, y, width, height
            '******** TextBox Properties ********
            e.X -= 1
            ' Moves the default editor box one pixel left and 13 down, and fixes its height at 23.
            e.Y += 13
            e.Height = 23

            '******** Other ********
            'Special application
            If e.ColumnIndex = 1 Then
                'Change background color of 2nd column
                e.TextBox.BackColor = Color.FromArgb(33, 115, 70)
                ' Every other column explicitly restores white on black, so the green editor
                ' appears only while column index 1 is being edited, whatever cell was edited
                ' before.
                e.TextBox.ForeColor = Color.White
            Else
                'Change back to defaults
                e.TextBox.BackColor = Color.White
                e.TextBox.ForeColor = Color.Black
            End If

            'Add items to combo box
            If e.ColumnItem.EditType = Dbi.WinControl.enumEditType.ComboBox Then
                ' These two entries are added each time an edit starts in the combo-box column.
                e.ComboBox.Items.Add("New Item #6")
                e.ComboBox.Items.Add("New Item #7")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts an edit in code only while the Label Edit box is unchecked, so a double-click still
    ''' opens the editor when LabelEdit is off.
    ''' </summary>
    Private Sub dbiSchedule1_NodeDoubleClick(ByVal sender As Object, ByVal e As Dbi.WinControl.NodeDoubleClickEventArgs) Handles dbiSchedule1.NodeDoubleClick
        'Cell not already in edit mode
        If chkLabelEdit.Checked = False Then
            'Edit cell
            dbiSchedule1.EditCell(e.NodeItem, e.ColumnItem)
        End If

    End Sub

    Private Sub dbiSchedule1_EditKeyPress(ByVal sender As Object, ByVal e As Dbi.WinControl.EditKeyPressEventArgs) Handles dbiSchedule1.EditKeyPress
        ' Column index 1 is the random-number column. Any key whose code falls outside 48 to 57,
        ' the characters '0' to '9', is marked handled and does not reach the editor.
        If e.ColumnIndex = 1 Then
            'Only allow numbers to be entered in column 1
            If Convert.ToInt32(e.KeyPressEvents.KeyChar) < 48 Or Convert.ToInt32(e.KeyPressEvents.KeyChar) > 57 Then
                e.KeyPressEvents.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the control's LabelEdit in step with the checkbox.
    ''' </summary>
    Private Sub chkLabelEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLabelEdit.CheckedChanged
        'turns on or off the ability to double click a cell to make in editable
        dbiSchedule1.LabelEdit = chkLabelEdit.Checked
    End Sub

    ''' <summary>
    ''' Items(0) is a header row, so this scrolls to a cell that BeforeCellEdit will not let the
    ''' user edit.
    ''' </summary>
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        'Scroll to UI to first cell of first node.
        dbiSchedule1.ScrollToCell(dbiSchedule1.Items(0), dbiSchedule1.Columns(0))
    End Sub

    ''' <summary>
    ''' Count - 1 picks node 20 and column 6, the bottom-right cell of the list.
    ''' </summary>
    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        'Scroll to UI to the last record and last column
        dbiSchedule1.ScrollToCell(dbiSchedule1.Items(dbiSchedule1.Items.Count - 1), dbiSchedule1.Columns(dbiSchedule1.Columns.Count - 1))
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        'Close the form
        Me.Close()
    End Sub
End Class
