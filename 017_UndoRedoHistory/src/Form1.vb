Imports Dbi.WinControl.Schedule
Imports Dbi.PIM

''' <summary>
''' Fills a dbiSchedule with ten resource rows over a 28-day span, maps the edit-mode radio buttons
''' onto the control's EditMode, and mirrors the control's undo and redo histories in two list
''' boxes. The control owns both histories, and the form only reads them. The HistoryChange handler
''' rebuilds both lists and sets whether the Undo and Redo buttons are enabled, based on the history
''' counts. The Undo and Redo buttons call into the control, while each Clear button empties one
''' history and its list box directly.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Runs once when the form loads and builds the one day-based schedule, plus the ten rows that
    ''' time bars are placed on.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This procedure fills the schedule control with resources

        Dim sched As New dbiScheduleObject
        Dim stm As dbiScheduleItem

        ' Define the date range of the schedule
        sched.TimeType = enumTimeType.Days
        ' Date drops the time of day, so the span starts at today's midnight; End is 28 days
        ' later, so loading on day D shows D through D+28.
        sched.Start = Now.Date
        sched.End = sched.Start.AddDays(28)
        DbiSchedule1.Schedules.Add(sched)

        ' Add resources to schedule control
        For i As Integer = 1 To 10
            ' Row captions run from "Resource - 1" to "Resource - 10"; HistoryChange shows this
            ' text for row-level actions.
            stm = New dbiScheduleItem("Resource - " & i.ToString)
            DbiSchedule1.Items.Add(stm)
        Next

    End Sub

#Region "Change Edit Modes"

    ''' <summary>
    ''' Each mode handler writes its own mode to the control whenever its button's Checked state
    ''' changes.
    ''' </summary>
    Private Sub optEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEdit.CheckedChanged
        DbiSchedule1.EditMode = enumEditMode.Edit
    End Sub

    Private Sub optErase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optErase.CheckedChanged
        DbiSchedule1.EditMode = enumEditMode.Erase
    End Sub

    Private Sub optSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelect.CheckedChanged
        DbiSchedule1.EditMode = enumEditMode.Selection
    End Sub

    Private Sub optLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLink.CheckedChanged
        DbiSchedule1.EditMode = enumEditMode.Link
    End Sub

    Private Sub optUnlink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnlink.CheckedChanged
        DbiSchedule1.EditMode = enumEditMode.Unlink
    End Sub

#End Region

#Region "Undo Redo History"


    ' Event fired when ever a change is made to schedule

    Private Sub DbiSchedule1_HistoryChange(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.HistoryChangeEventArgs) Handles DbiSchedule1.HistoryChange

        ' Reassigned in full for each history item, so no text carries over from one entry to the
        ' next.
        Dim ItemDescription As String = ""
        Dim HistoryItem As dbiHistoryItem

        ' Clear the listboxes
        ListBoxUndoHistory.Items.Clear()
        ' Both lists are rebuilt from scratch on every change, so entries moved between histories
        ' by an undo or redo never appear twice.
        ListBoxRedoHistory.Items.Clear()

        ' This code checks to see if there are any items in the
        ' undo/redo collection. If the items == 0 then the undo
        ' and redo buttons are disabled.
        ' If there are items in the history then enable only those
        ' items.
        '
        ' In other words don't allow a user to click undo if there
        ' is nothing to undo.
        If DbiSchedule1.UndoHistory.Count > 0 Then
            ButtonUndo.Enabled = True
        Else
            ButtonUndo.Enabled = False
        End If

        If DbiSchedule1.RedoHistory.Count > 0 Then
            ButtonRedo.Enabled = True
        Else
            ButtonRedo.Enabled = False
        End If

        ' This code loops through the collection of undo history
        ' taking each item and building a user friendly message
        ' which is then added to the listbox
        For Each HistoryItem In DbiSchedule1.UndoHistory

            ' Every line starts with the item's group; an action type that the Select Case does
            ' not cover keeps only this prefix.
            ItemDescription = "Group " & HistoryItem.Group.ToString & " .. Action: "

            ' Row-level actions name the affected row through ScheduleItem.Text, while link
            ' actions describe the two linked bars instead.
            Select Case HistoryItem.ActionType
                Case dbiHistoryItem.enumActionType.CreateLink

                    ItemDescription &= " Create in " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.EndLink

                    ' CType requires both ends of the link to be dbiAppointmentItem, and any other
                    ' bar type throws InvalidCastException; the text pairs the source bar's End
                    ' with the target bar's Start.
                    ItemDescription &= " Link from " & CType(HistoryItem.Link.TimeBarFrom, dbiAppointmentItem).End.ToString & " to " & CType(HistoryItem.Link.TimeBarTo, dbiAppointmentItem).Start.ToString

                Case dbiHistoryItem.enumActionType.MoveTimeBar

                    ItemDescription &= " Move in " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.RemoveTimeBar

                    ItemDescription &= " Remove from " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.SizeTimeBar

                    ItemDescription &= " Size in " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.UnlinkTimeBar

                    ItemDescription &= " UnLink from " & CType(HistoryItem.Link.TimeBarFrom, dbiAppointmentItem).End.ToString & " to " & CType(HistoryItem.Link.TimeBarTo, dbiAppointmentItem).Start.ToString

            End Select

            ' Add item to the listbox
            ListBoxUndoHistory.Items.Insert(0, ItemDescription)
        Next

        ' As in the undo loop, each description is inserted at index 0, so the last item
        ' enumerated ends up on top: a history enumerated as A, B, C is listed as C, B, A.
        For Each HistoryItem In DbiSchedule1.RedoHistory

            ItemDescription = "Group " & HistoryItem.Group.ToString & " .. Action: "

            Select Case HistoryItem.ActionType

                Case dbiHistoryItem.enumActionType.CreateLink
                    ItemDescription &= " Create in " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.EndLink
                    ItemDescription &= " Link from " & CType(HistoryItem.Link.TimeBarFrom, dbiAppointmentItem).End.ToString & " to " & CType(HistoryItem.Link.TimeBarTo, dbiAppointmentItem).Start.ToString

                Case dbiHistoryItem.enumActionType.MoveTimeBar
                    ItemDescription &= " Move in " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.RemoveTimeBar
                    ItemDescription &= " Remove from " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.SizeTimeBar
                    ItemDescription &= " Size in " & HistoryItem.ScheduleItem.Text

                Case dbiHistoryItem.enumActionType.UnlinkTimeBar
                    ItemDescription &= " UnLink from " & CType(HistoryItem.Link.TimeBarFrom, dbiAppointmentItem).End.ToString & " to " & CType(HistoryItem.Link.TimeBarTo, dbiAppointmentItem).Start.ToString

            End Select

            ' Add item to the listbox
            ListBoxRedoHistory.Items.Insert(0, ItemDescription)
        Next


    End Sub

#Region "Undo Button Functions"


    Private Sub btnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUndo.Click
        ' This handler does not touch the list boxes or the buttons; they change only in
        ' HistoryChange.
        DbiSchedule1.Undo()
    End Sub

    Private Sub ButtonUndoClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUndoClear.Click

        ' Clear out the undo history and the associated listbox
        DbiSchedule1.UndoHistory.Clear()
        ' The control's history and the list are cleared together, so the list keeps matching
        ' UndoHistory.
        ListBoxUndoHistory.Items.Clear()
        ButtonUndo.Enabled = False
    End Sub

#End Region

#Region "Change Edit Mode"


    ' Radio button changes edit mode
    Private Sub optSplit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSplit.CheckedChanged

        ' Sets Split mode, the sixth mode alongside the five set in the region above.
        DbiSchedule1.EditMode = enumEditMode.Split
    End Sub

#End Region

#Region "Redo Button Functions"


    Private Sub buttonRedo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRedo.Click
        ' As with Undo, the list boxes and button states here are updated only by HistoryChange.
        DbiSchedule1.Redo()
    End Sub
    Private Sub buttonRedoClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRedoClear.Click

        ' Clear out the redo history and the associated listbox
        DbiSchedule1.RedoHistory.Clear()
        ' Mirrors the undo Clear handler for the redo side, keeping ListBoxRedoHistory in step
        ' with RedoHistory.
        ListBoxRedoHistory.Items.Clear()
        ButtonRedo.Enabled = False
    End Sub

#End Region

#End Region

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        ' Closing the form triggers the designer's Dispose, which releases the components
        ' container.
        Me.Close()
    End Sub
End Class
