' Stand-in for the schedule control the parts are written against: the undo and redo history.
Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Private _lastGroup As Integer
        Private _recording As Boolean

        ''' <summary>A part that clears a history is told, as after any change of it.</summary>
        Private Sub HistoryCleared()
            If Not _recording Then RaiseEvent HistoryChange(Me, New HistoryChangeEventArgs)
        End Sub

        ''' <summary>Records one edit made by a person: its entries form one group in UndoHistory.</summary>
        Friend Sub AddHistory(ParamArray entries() As dbiHistoryItem)
            _lastGroup += 1
            For Each entry As dbiHistoryItem In entries
                entry.Group = _lastGroup
                UndoHistory.Add(entry)
            Next
            _recording = True
            RedoHistory.Clear()
            _recording = False
            RaiseEvent HistoryChange(Me, New HistoryChangeEventArgs)
        End Sub

        ''' <summary>Reverts the newest group and moves it to RedoHistory.</summary>
        Public Sub Undo()
            MoveGroup(UndoHistory, RedoHistory, True)
        End Sub

        ''' <summary>Makes the newest undone group again and moves it back to UndoHistory.</summary>
        Public Sub Redo()
            MoveGroup(RedoHistory, UndoHistory, False)
        End Sub

        Private Sub MoveGroup(source As dbiCollection(Of dbiHistoryItem), target As dbiCollection(Of dbiHistoryItem), undoing As Boolean)
            If source.Count = 0 Then Return
            Dim group As Integer = source(source.Count - 1).Group
            Dim entries As List(Of dbiHistoryItem) = source.Where(Function(h) h.Group = group).ToList()
            If undoing Then entries.Reverse()
            For Each entry As dbiHistoryItem In entries
                If undoing Then entry.UndoAction() Else entry.RedoAction()
                source.Remove(entry)
            Next
            If undoing Then entries.Reverse()
            For Each entry As dbiHistoryItem In entries
                target.Add(entry)
            Next
            RaiseEvent HistoryChange(Me, New HistoryChangeEventArgs)
            Invalidate()
        End Sub
    End Class
End Namespace
