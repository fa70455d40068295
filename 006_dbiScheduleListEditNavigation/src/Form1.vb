Imports System
Imports System.Windows.Forms

Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule

Public Partial Class Form1
    Inherits Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' LabelEdit turns on cell editing, which the key and edit handlers below rely on.
        dbiSchedule1.LabelEdit = True
        dbiSchedule1.EditAutoNavigate = True
        dbiSchedule1.FocusBorder = False
        dbiSchedule1.TextBox.BorderStyle = BorderStyle.FixedSingle
        dbiSchedule1.ListWidth = 500
        dbiSchedule1.ListType = enumListType.Standard
        dbiSchedule1.DisplayHeader = True
        dbiSchedule1.DisplayTitle = False

        For ii As Integer = 1 To 6
            Dim objColumn As New dbiColumnItem("Column " + ii.ToString())
            dbiSchedule1.Columns.Add(objColumn)
        Next

        'load items
        For ii As Integer = 1 To 20
            ' The text holds six semicolon-separated values, one for each column added above.
            Dim objItem As New dbiScheduleItem("Item " + ii.ToString() + ";Data 2;Data 3;Data 4;Data 5;Data 6")
            dbiSchedule1.Items.Add(objItem)
        Next

        'add schedule information
        Dim objSchedule As New dbiScheduleObject()
        ' Start and End both come from DateTime.Today, so the span is twelve hours on the day
        ' the window loads.
        objSchedule.Start = DateTime.Today.AddHours(8)
        objSchedule.End = DateTime.Today.AddHours(20)
        dbiSchedule1.Schedules.Add(objSchedule)
    End Sub

    ''' <summary>
    ''' Only decides which keys are marked handled; the move itself happens in AfterCellEdit,
    ''' which tests e.Key against the same four keys and the same checkbox, so the two Select
    ''' blocks must be changed together.
    ''' </summary>
    Private Sub dbiSchedule1_EditInputKey(sender As Object, e As EditInputKeyEventArgs) Handles dbiSchedule1.EditInputKey
        Select Case (e.KeyData)
            Case Keys.Up
                e.Handled = True
            Case Keys.Down
                e.Handled = True
            ' KeyData includes modifiers, so Shift+Tab matches only this case and plain Tab
            ' only the next one; with the checkbox cleared, neither key is marked handled.
            Case Keys.Shift + Keys.Tab  ' up (override)
                If (chkOverride.Checked) Then
                    e.Handled = True
                End If
            Case Keys.Tab              ' down (override)
                If (chkOverride.Checked) Then
                    e.Handled = True
                End If
        End Select
    End Sub

    Private Sub dbiSchedule1_BeforeCellEdit(sender As Object, e As BeforeCellEditEventArgs) Handles dbiSchedule1.BeforeCellEdit
        ' Runs each time a cell edit begins and places the edit box with fixed values rather
        ' than ones taken from the row.
        e.Y = e.Y + 13
        e.Height = 23
    End Sub

    Private Sub dbiSchedule1_AfterCellEdit(sender As Object, e As AfterCellEditEventArgs) Handles dbiSchedule1.AfterCellEdit
        ' e.Key is the key that ended the edit. For example, Down while editing Item 5 in
        ' Column 3 opens Column 3 of Item 6, and Shift+Tab with the checkbox ticked opens
        ' Column 3 of Item 4; any other key leaves editing ended.
        Select Case (e.Key)
            Case Keys.Up
                MoveEditUpDown(e.NodeItem, e.ColumnItem, True)
            Case Keys.Shift + Keys.Tab  ' up (override)
                If (chkOverride.Checked) Then
                    MoveEditUpDown(e.NodeItem, e.ColumnItem, True)
                End If
            Case Keys.Down
                MoveEditUpDown(e.NodeItem, e.ColumnItem, False)
            Case Keys.Tab              ' down (override)
                If (chkOverride.Checked) Then
                    MoveEditUpDown(e.NodeItem, e.ColumnItem, False)
                End If
        End Select
    End Sub

    Private Sub dbiSchedule1_NodeDoubleClick(sender As Object, e As NodeDoubleClickEventArgs) Handles dbiSchedule1.NodeDoubleClick
        ' when a user double clicks, need to intiate the control for editing via the keyboard
        dbiSchedule1.EditCell(e.NodeItem, e.ColumnItem)
    End Sub

    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves editing to the same column of the neighbouring visible row. When the neighbour
    ''' lookup returns Nothing, or the node or column is Nothing, no new edit starts.
    ''' </summary>
    Private Sub MoveEditUpDown(objNode As dbiNodeItem, objColumn As dbiColumnItem, bUp As Boolean)
        Dim objNodeNext As dbiNodeItem = Nothing
        If objNode IsNot Nothing Then
            If bUp Then
                objNodeNext = objNode.PrevVisibleNode()
            Else
                objNodeNext = objNode.NextVisibleNode()
            End If

            If objNodeNext IsNot Nothing And objColumn IsNot Nothing Then
                ' Selecting first keeps the highlighted row on the row being edited.
                objNodeNext.Selected = True
                dbiSchedule1.EditCell(objNodeNext, objColumn)
            End If
        End If
    End Sub
End Class
