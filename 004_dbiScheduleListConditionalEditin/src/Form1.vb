Imports System.Drawing.Color
Imports Dbi.WinControl.Schedule
Imports Dbi.WinControl

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Form Code "

	''' <summary>
	''' InitializeComponent creates dbiSchedule1 and the other controls, so it has to run before the
	''' Load handler touches any of them.
	''' </summary>
	Public Sub New()
		'
		' The InitializeComponent() call is required for Windows Forms designer support.
        '
        InitializeComponent()

	End Sub

#End Region

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Turns on in-place cell editing, which the InitializeCellEdit and BeforeCellEdit handlers
        ' below then allow or refuse cell by cell.
        dbiSchedule1.LabelEdit = True
        dbiSchedule1.EditAutoNavigate = True
        dbiSchedule1.FocusBorder = False
        dbiSchedule1.TextBox.BorderStyle = Windows.Forms.BorderStyle.FixedSingle

        dbiSchedule1.ListWidth = 500  'set the Gantt grid width for this demo
        dbiSchedule1.ListType = enumListType.TreeList

        dbiSchedule1.VertGridLines = True
        dbiSchedule1.DisplayHeader = True
        dbiSchedule1.DisplayTitle = False

        ' Column i gets the zero-based index i - 1, so the "CheckBox" column is index 1, the one
        ' GetCellChecked(1) reads, and "Checked" and "No Check" are indexes 2 and 3.
        For i As Integer = 1 To 6
            Dim objColumn As New dbiColumnItem("Column " & i.ToString)
            If i = 2 Then
                objColumn.DataType = enumDataType.Boolean
                objColumn.Format.CheckBox = enumCheckBox.Dual
                objColumn.Text = "CheckBox"
            End If
            If i = 3 Then
                objColumn.Text = "Checked"
            End If
            If i = 4 Then
                objColumn.Text = "No Check"
            End If
            dbiSchedule1.Columns.Add(objColumn)
        Next

        'populate the dbiSchedule control with dbiScheduleItems
        Dim objItem As dbiScheduleItem

        ' Each pass adds a checked row and an unchecked row. Their semicolon-separated texts put
        ' "Skip Me" in index 2 when checked and in index 3 when unchecked, which is the cell
        ' CanWeEditCell locks.
        For i As Integer = 1 To 5
            'first item is the one with the check box clicked, value=True
            'second item will be the opposite value
            objItem = New dbiScheduleItem("Item " & i.ToString & "a;True;Skip Me;4;5;6")
            dbiSchedule1.Items.Add(objItem)

            objItem = New dbiScheduleItem("Item " & i.ToString & "b;False;3;Skip Me;5;6")
            dbiSchedule1.Items.Add(objItem)

        Next

        'create a Bar associated object
        Dim obj As New dbiScheduleObject
        ' Runs from 04:00 today to midnight at the start of tomorrow.
        obj.Start = DateTime.Today.AddHours(4)
        obj.End = DateTime.Today.AddHours(24)
        dbiSchedule1.Schedules.Add(obj)
    End Sub

    ''' <summary>
    ''' Uses the same CanWeEditCell rule as BeforeCellEdit, so the lock is defined in one place.
    ''' Here the edit is only refused, with no message.
    ''' </summary>
    Private Sub dbiSchedule1_InitializeCellEdit(ByVal sender As Object, ByVal e As Dbi.WinControl.InitializeCellEditEventArgs) Handles dbiSchedule1.InitializeCellEdit

        'during initialize call into a method with the node item and column index
        'if the cell cannot be edited then simply set the AllowEdit property to false
        If CanWeEditCell(e.NodeItem, e.ColumnIndex) = False Then e.AllowEdit = False

    End Sub

    Private Sub dbiSchedule1_BeforeCellEdit(ByVal sender As Object, ByVal e As BeforeCellEditEventArgs) Handles dbiSchedule1.BeforeCellEdit

        If CanWeEditCell(e.NodeItem, e.ColumnIndex) Then
            ' Moves the edit box down 13 pixels and makes it 23 pixels tall; this applies only to
            ' cells that may be edited.
            e.Y += 13
            e.Height = 23
        Else
            'since we cannot edit the cell in this demo, as notification set the AllowEdit
            'property to false and then let the user know that they cannot edit this cell
            e.AllowEdit = False
            MessageBox.Show("You are attempting to edit a cell that cannot be edited due to the checked state of its node item's checkbox.", "Invalid Cell")
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the texts so that "Skip Me" follows the new checked state into the locked column.
    ''' Any text typed into the other cell is replaced with its default "4" or "3".
    ''' </summary>
    Private Sub dbiSchedule1_CheckClick(ByVal sender As Object, ByVal e As CheckEventArgs) Handles dbiSchedule1.CheckClick

        'when any node item checkbox is clicked, adjust the value of the cells to display
        If e.NodeItem.GetCellChecked(1) Then
            e.NodeItem.SetCellText(2, "Skip Me")
            e.NodeItem.SetCellText(3, "4")
        Else
            e.NodeItem.SetCellText(3, "Skip Me")
            e.NodeItem.SetCellText(2, "3")
        End If

    End Sub

    ''' <summary>
    ''' Asks the control to start editing the clicked cell, which then raises the edit events above
    ''' that decide whether it is allowed.
    ''' </summary>
    Private Sub dbiSchedule1_NodeDoubleClick(ByVal sender As Object, ByVal e As NodeDoubleClickEventArgs) Handles dbiSchedule1.NodeDoubleClick

        'whenever a node item is double clicked, call dbiSchedule1.EditCell to see if the clicked cell can be edited
        'this call will ultimately trigger the proper events and the event code above will process and adjust
        'whether the cell is editable or not
        dbiSchedule1.EditCell(e.NodeItem, e.ColumnItem)
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns True unless the cell is the one locked by the row's checkbox at index 1. For
    ''' example, a checked row with nColumn = 2 gives False, and the same row with nColumn = 3 gives
    ''' True. Other columns, index 1 included, always return True.
    ''' </summary>
    Private Function CanWeEditCell(ByVal objNode As dbiNodeItem, ByVal nColumn As Integer) As Boolean
        Dim bCanWeEdit As Boolean = True

        'this sample restricts editing of the third and fourth columns: the third column is editable
        'if the checkbox in the second column is unchecked, the fourth column is editable if the checkbox in the second
        'column is checked.
        If objNode.GetCellChecked(1) And nColumn = 2 Then bCanWeEdit = False
        ' Not binds tighter than And, so this is (not checked) And (column 3). An unchecked row
        ' therefore locks index 3 and leaves index 2 editable.
        If Not objNode.GetCellChecked(1) And nColumn = 3 Then bCanWeEdit = False

        'return our response
        Return bCanWeEdit

    End Function

End Class
