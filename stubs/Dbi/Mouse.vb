' Stand-in for the schedule control the parts are written against: what a person's mouse does
' in the list pane and on the rows.
Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        ''' <summary>Selects one row (and no other: its Selected clears the rest).</summary>
        Friend Sub SelectNode(node As dbiNodeItem)
            node.Selected = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If EditNode IsNot Nothing Then EndEdit(True, Keys.None)
            Focus()
            If BlockScroll(e.Location) Then Return
            If e.X >= SchedLeft Then
                SchedMouseDown(e)
                Return
            End If
            If e.X >= ListWidth Then Return
            _press = e.Location
            If InHeader(e.Y) Then
                Dim divider As Integer = DividerAt(e.X)
                If divider >= 0 Then
                    _listDrag = ListDragKind.Column
                    _listStart = Columns(divider).Width
                    _listColumn = divider
                    Return
                End If
                _headerDown = ColumnIndexAt(e.X)
                If _headerDown >= 0 Then SortBy(_headerDown)
                Invalidate()
                Return
            End If
            Dim row = RowAt(e.Y)
            If row.Key Is Nothing OrElse e.Y < RowsTop Then Return
            If Not LockLineHeight AndAlso e.Y >= row.Value.Bottom - 3 Then
                _listDrag = ListDragKind.Height
                _listNode = row.Key
                _listStart = row.Key.HeightOffset
                Return
            End If
            ListMouseDown(row.Key, row.Value, e)
            If AllowItemDrag AndAlso e.Button = MouseButtons.Left Then
                _listDrag = ListDragKind.RowPending
                _listNode = row.Key
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _listDrag <> ListDragKind.None Then
                ListMouseMove(e)
            ElseIf _drag <> DragKind.None OrElse e.X >= SchedLeft Then
                SchedMouseMove(e)
            ElseIf e.X < ListWidth Then
                Dim row = RowAt(e.Y)
                Cursor = If(Not LockLineHeight AndAlso row.Key IsNot Nothing AndAlso e.Y >= row.Value.Bottom - 3, Cursors.HSplit, If(InHeader(e.Y) AndAlso DividerAt(e.X) >= 0, Cursors.VSplit, Cursors.Default))
            End If
            Dim over As Integer = If(InHeader(e.Y), ColumnIndexAt(e.X), -1)
            If over <> _headerOver Then
                _headerOver = over
                Invalidate()
            End If
        End Sub

        ''' <summary>The column under the pointer and the one pressed in the column header (-1 for none), drawn in HeaderOverColor and HeaderDownColor.</summary>
        Friend _headerOver As Integer = -1, _headerDown As Integer = -1

        Private Function InHeader(y As Integer) As Boolean
            Return DisplayHeader AndAlso y >= TopBand + TitleBand AndAlso y < TopBand + TitleBand + HeaderLineHeight
        End Function

        ''' <summary>The column whose right divider in the header is within 3 pixels of x and may be dragged (not LockWidth), or -1.</summary>
        Friend Function DividerAt(x As Integer) As Integer
            For i As Integer = 0 To Columns.Count - 1
                If Not Columns(i).LockWidth AndAlso Math.Abs(ColumnLeft(i) + ColumnWidth(i) - x) <= 3 Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _headerDown >= 0 Then
                _headerDown = -1
                Invalidate()
            End If
            If _listDrag <> ListDragKind.None Then
                ListMouseUp(e)
            ElseIf _drag <> DragKind.None Then
                SchedMouseUp(e)
            End If
        End Sub

        ' ---- row height, row moves and sorting in the list ----

        Friend Enum ListDragKind
            None
            Height
            RowPending
            Row
            Column
        End Enum

        Friend _listDrag As ListDragKind
        Private _listNode As dbiNodeItem
        Private _listStart As Integer
        Private _listColumn As Integer
        ''' <summary>Where a dragged row would go among its siblings, and the y of its drop line.</summary>
        Friend _dropIndex As Integer = -1, _dropY As Integer = -1

        ''' <summary>The rows a row is among: the control's, or its parent's.</summary>
        Friend Function Siblings(node As dbiNodeItem) As dbiCollection(Of dbiScheduleItem)
            Return If(node.Parent Is Nothing, Items, CType(node.Parent, dbiScheduleItem).Items)
        End Function

        Private Sub ListMouseMove(e As MouseEventArgs)
            Select Case _listDrag
                Case ListDragKind.Height
                    _listNode.HeightOffset = Math.Max(_listStart + e.Y - _press.Y, 4 - ListFont.Height - ItemHeightOffset)
                Case ListDragKind.Column
                    Columns(_listColumn).Width = Math.Max(8, _listStart + e.X - _press.X)
                Case ListDragKind.RowPending
                    If Math.Abs(e.Y - _press.Y) > 4 Then _listDrag = ListDragKind.Row
                Case ListDragKind.Row
                    Dim list = Siblings(_listNode)
                    _dropIndex = -1
                    For Each r In RowBounds()
                        Dim i As Integer = list.IndexOf(TryCast(r.Key, dbiScheduleItem))
                        If i < 0 OrElse e.Y < r.Value.Top OrElse e.Y >= r.Value.Bottom Then Continue For
                        Dim below As Boolean = e.Y >= r.Value.Top + r.Value.Height \ 2
                        _dropIndex = i + If(below, 1, 0)
                        _dropY = If(below, r.Value.Bottom, r.Value.Top)
                    Next
            End Select
            Invalidate()
        End Sub

        Private Sub ListMouseUp(e As MouseEventArgs)
            If _listDrag = ListDragKind.Row AndAlso _dropIndex >= 0 Then
                Dim list = Siblings(_listNode)
                Dim item As dbiScheduleItem = CType(_listNode, dbiScheduleItem)
                Dim from As Integer = list.IndexOf(item)
                Dim target As Integer = If(_dropIndex > from, _dropIndex - 1, _dropIndex)
                If target <> from Then
                    list.RemoveAt(from)
                    list.Insert(target, item)
                End If
            End If
            _listDrag = ListDragKind.None
            _dropIndex = -1
            _dropY = -1
            Invalidate()
        End Sub

        Private _sortColumn As Integer = -1, _sortDescending As Boolean

        ''' <summary>A click on a Sortable column's header sorts every row's siblings by that column, the other way on the next click.</summary>
        Private Sub SortBy(column As Integer)
            If Not Columns(column).Sortable Then Return
            _sortDescending = column = _sortColumn AndAlso Not _sortDescending
            _sortColumn = column
            Dim key As Func(Of dbiScheduleItem, IComparable) =
                Function(r)
                    Dim text As String = r.GetCellText(column)
                    Dim d As Date
                    If Columns(column).DataType = enumDataType.Date AndAlso Date.TryParse(text, d) Then Return d
                    If Columns(column).DataType = enumDataType.Bool Then Return r.GetCellChecked(column)
                    Return text
                End Function
            Dim sortList As Action(Of dbiCollection(Of dbiScheduleItem)) = Nothing
            sortList = Sub(list)
                           Dim sorted As List(Of dbiScheduleItem) = If(_sortDescending, list.OrderByDescending(key), list.OrderBy(key)).ToList()
                           list.Clear()
                           For Each r As dbiScheduleItem In sorted
                               list.Add(r)
                               sortList(r.Items)
                           Next
                       End Sub
            sortList(Items)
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
            Dim requests As Integer = _editRequests
            RaiseEvent NodeDoubleClick(Me, New NodeDoubleClickEventArgs With {.NodeItem = row.Key, .ColumnItem = column})
            If LabelEdit AndAlso _editRequests = requests Then EditCell(row.Key, column)
        End Sub
    End Class
End Namespace
