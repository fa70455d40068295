' Stand-in for the schedule control the parts are written against: what a person's mouse does
' in the list pane and on the rows.
Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        ''' <summary>Selects one row (and no other).</summary>
        Friend Sub SelectNode(node As dbiNodeItem)
            For Each r As dbiScheduleItem In AllRows()
                r.Selected = r Is node
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If BlockScroll(e.Location) Then Return
            If e.X >= SchedLeft Then
                SchedMouseDown(e)
                Return
            End If
            Dim row = RowAt(e.Y)
            If row.Key Is Nothing OrElse e.Y < RowsTop Then Return
            If e.X < ListWidth Then ListMouseDown(row.Key, row.Value, e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _drag <> DragKind.None OrElse e.X >= SchedLeft Then SchedMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _drag <> DragKind.None Then SchedMouseUp(e)
        End Sub

        ''' <summary>A press in a Block style scroll bar moves its block to the pointer.</summary>
        Private Function BlockScroll(pt As Point) As Boolean
            Dim bars As New List(Of Tuple(Of Boolean, Rectangle, ScrollBar, Boolean)) From {
                Tuple.Create(_needV AndAlso VertScrollViewType = enumVertScrollViewType.Block, VertBlockArea(), CType(_vScroll, ScrollBar), False),
                Tuple.Create(_needH AndAlso SchedScrollViewType = enumSchedScrollViewType.Block, SchedBlockArea(), CType(_hScroll, ScrollBar), True),
                Tuple.Create(_needL AndAlso ListScrollViewType = enumListScrollViewType.Block, ListBlockArea(), CType(_lScroll, ScrollBar), True)}
            For Each b In bars
                If Not b.Item1 OrElse Not b.Item2.Contains(pt) Then Continue For
                Dim fraction As Double = If(b.Item4, (pt.X - b.Item2.Left) / b.Item2.Width, (pt.Y - b.Item2.Top) / b.Item2.Height)
                b.Item3.Value = CInt(fraction * ScrollMax(b.Item3))
                _top = _vScroll.Value
                Invalidate()
                Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' A press in the list: the plus/minus glyph expands or collapses the row; otherwise the row
        ''' is selected unless BeforeNodeSelect refuses, a check box cell toggles (CheckClick), and
        ''' NodeClick follows in any case.
        ''' </summary>
        Private Sub ListMouseDown(node As dbiNodeItem, bounds As Rectangle, e As MouseEventArgs)
            If GlyphRect(node, bounds).Contains(e.Location) Then
                node.Expanded = Not node.Expanded
                Invalidate()
                Return
            End If
            Dim before As New BeforeNodeSelectEventArgs With {.AllowSelect = True, .NodeItem = node, .X = e.X, .Y = e.Y}
            RaiseEvent BeforeNodeSelect(Me, before)
            If before.AllowSelect Then SelectNode(node)
            Dim column As Integer = ColumnIndexAt(e.X)
            If column >= 0 AndAlso Columns(column).DataType = enumDataType.Bool AndAlso CellRect(node, column, bounds).Contains(e.Location) Then
                node.SetCellText(column, If(node.GetCellChecked(column), "False", "True"))
                RaiseEvent CheckClick(Me, New CheckEventArgs With {.NodeItem = node})
            End If
            RaiseEvent NodeClick(Me, New NodeClickEventArgs With {.NodeItem = node, .ColumnIndex = column, .X = e.X, .Y = e.Y})
            Invalidate()
        End Sub

        ''' <summary>A double-click on a cell: NodeDoubleClick, then the editor with LabelEdit unless the handler opened one.</summary>
        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim row = RowAt(e.Y)
            If row.Key Is Nothing OrElse e.Y < RowsTop OrElse e.X >= ListWidth OrElse GlyphRect(row.Key, row.Value).Contains(e.Location) Then Return
            Dim column As dbiColumnItem = ColumnAt(e.Location)
            RaiseEvent NodeDoubleClick(Me, New NodeDoubleClickEventArgs With {.NodeItem = row.Key, .ColumnItem = column})
            If LabelEdit AndAlso EditNode Is Nothing Then EditCell(row.Key, column)
        End Sub
    End Class
End Namespace
