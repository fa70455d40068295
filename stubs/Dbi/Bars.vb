' Stand-in for the schedule control the parts are written against: what a person's mouse does
' to the bars, links and guidelines in the schedule area, in each edit mode, with its tips and
' its undo history.
Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Friend Enum DragKind
            None
            Create
            Move
            SizeStart
            SizeEnd
            Link
            Unlink
            Band
            Guide
            Ruler
        End Enum

        ''' <summary>A bar being moved or sized: where it was and where the drag puts it.</summary>
        Friend Class Ghost
            Public Bar As dbiTimeBarItem
            Public Row, NewRow As dbiScheduleItem
            Public Start, [End], NewStart, NewEnd As Date
        End Class

        Friend _drag As DragKind
        Private _press As Point
        Private _pressRow As dbiScheduleItem
        Private _pressBar As dbiTimeBarItem
        Private _dragGuide As dbiGuideLine
        Friend _ghosts As New List(Of Ghost)
        ''' <summary>The rubber band or the bar being drawn, in client coordinates.</summary>
        Friend _band As Rectangle
        ''' <summary>Where the dragged edges line up with other bars (AlignmentLines).</summary>
        Friend _alignX As New List(Of Integer)
        Private _pointer As Point
        ''' <summary>The time under the press: a dragged bar follows the pointer's time from there, scrolled or not.</summary>
        Private _pressTime As Date
        ''' <summary>TimeDistance when a ruler drag began (RulerDrag reports the drag from there).</summary>
        Private _pressDistance As Integer
        Private _hoverBar As dbiTimeBarItem
        Private _hoverRow As dbiScheduleItem
        ''' <summary>Modifier keys pressed while the control has the focus.</summary>
        Private _heldKeys As Keys
        ''' <summary>The tip on show: its look as BeforeToolTips left it, and where it stands.</summary>
        Friend _tip As BeforeToolTipsEventArgs
        Private _tipAt As Point

        Private ReadOnly Property Modifiers As Keys
            Get
                Return Control.ModifierKeys Or _heldKeys
            End Get
        End Property

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            _heldKeys = e.Modifiers
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            _heldKeys = e.Modifiers
        End Sub

        ' ---- hit tests ----

        ''' <summary>The row and the topmost visible bar under a point in the schedule area (bar index -1 when none).</summary>
        Friend Function HitBar(pt As Point) As Tuple(Of dbiScheduleItem, dbiTimeBarItem, Integer)
            If pt.X < SchedLeft OrElse pt.X >= SchedRight OrElse pt.Y < RowsTop OrElse pt.Y >= RowsBottom Then Return Tuple.Create(Of dbiScheduleItem, dbiTimeBarItem, Integer)(Nothing, Nothing, -1)
            Dim row = RowAt(pt.Y)
            Dim item As dbiScheduleItem = TryCast(row.Key, dbiScheduleItem)
            If item Is Nothing Then Return Tuple.Create(Of dbiScheduleItem, dbiTimeBarItem, Integer)(Nothing, Nothing, -1)
            For i As Integer = item.TimeBars.Count - 1 To 0 Step -1
                Dim bar As dbiTimeBarItem = item.TimeBars(i)
                If bar.Visible AndAlso BarRect(bar, row.Value).Contains(pt) Then Return Tuple.Create(item, bar, i)
            Next
            Return Tuple.Create(Of dbiScheduleItem, dbiTimeBarItem, Integer)(item, Nothing, -1)
        End Function

        ''' <summary>The guideline within 3 pixels of x, with its schedule.</summary>
        Friend Function HitGuide(x As Integer) As Tuple(Of dbiScheduleObject, dbiGuideLine)
            For Each seg In Segments()
                For Each line As dbiGuideLine In seg.Item1.GuideLines
                    If line.LineTime >= seg.Item1.Start AndAlso line.LineTime <= EndOf(seg.Item1) AndAlso Math.Abs(SegX(seg, line.LineTime) - x) <= 3 Then Return Tuple.Create(seg.Item1, line)
                Next
            Next
            Return Nothing
        End Function

        Private Function Editable(row As dbiScheduleItem) As Boolean
            Return row IsNot Nothing AndAlso Not row.ReadOnly AndAlso Not row.Header
        End Function

        ' ---- snapping ----

        ''' <summary>
        ''' A time as the snapping rules leave it: to a guideline within GuideLineDistance pixels, to
        ''' the ruler's divisions, or to the grid of GridFrequency pixels.
        ''' </summary>
        Friend Function Snap(t As Date) As Date
            Dim x As Integer? = XOf(t)
            Dim seg = Segments().FirstOrDefault(Function(sg) t >= sg.Item1.Start AndAlso t <= EndOf(sg.Item1))
            If Not x.HasValue OrElse seg Is Nothing Then Return t
            Dim s As dbiScheduleObject = seg.Item1
            If SnapToGuideLines Then
                For Each line As dbiGuideLine In s.GuideLines
                    Dim gx As Integer? = XOf(line.LineTime)
                    If gx.HasValue AndAlso Math.Abs(gx.Value - x.Value) <= GuideLineDistance Then Return line.LineTime
                Next
            End If
            Dim stepTicks As Long = 0
            If SnapToDivisions = enumSnapToDivisions.Normal Then
                stepTicks = CellOf(s).Ticks \ Math.Max(1, s.RulerDivisions)
            ElseIf SnapToGrid AndAlso GridFrequency > 0 Then
                stepTicks = CLng(CellOf(s).Ticks * GridFrequency / DistanceOf(s))
            End If
            If stepTicks <= 0 Then Return t
            Dim offset As Long = (t - s.Start).Ticks
            Return s.Start.AddTicks(CLng(Math.Round(offset / stepTicks)) * stepTicks)
        End Function

        ''' <summary>The schedule holding a time (for ClosedSchedules).</summary>
        Private Function ScheduleAt(t As Date) As dbiScheduleObject
            Return Segments().Select(Function(sg) sg.Item1).FirstOrDefault(Function(s) t >= s.Start AndAlso t <= EndOf(s))
        End Function

        ' ---- press ----

        ''' <summary>A press in the schedule area, by the edit mode.</summary>
        Private Sub SchedMouseDown(e As MouseEventArgs)
            _press = e.Location
            _pointer = e.Location
            _pressTime = TimeAt(e.X)
            _pressDistance = TimeDistance
            _drag = DragKind.None
            Dim guide = HitGuide(e.X)
            If guide IsNot Nothing AndAlso e.Y >= RowsTop Then
                RaiseEvent GuideLineClick(Me, New GuideLineClickEventArgs With {.Button = e.Button, .GuideLine = guide.Item2, .LineIndex = guide.Item1.GuideLines.IndexOf(guide.Item2)})
                If e.Button = MouseButtons.Left AndAlso EditMode = enumEditMode.Guideline AndAlso Not guide.Item2.Locked Then
                    _dragGuide = guide.Item2
                    _drag = DragKind.Guide
                End If
                Return
            End If
            If e.Y < RowsTop Then
                If e.Button = MouseButtons.Left AndAlso e.Y >= TopBand Then _drag = DragKind.Ruler
                Return
            End If
            Dim hit = HitBar(e.Location)
            _pressRow = hit.Item1
            _pressBar = hit.Item2
            If hit.Item2 IsNot Nothing Then
                Dim click As New TimeBarClickEventArgs With {.Button = e.Button, .ScheduleItem = hit.Item1, .TimeBarItem = hit.Item2, .BarIndex = hit.Item3}
                RaiseEvent TimeBarClick(Me, click)
            End If
            If e.Button = MouseButtons.Right Then
                If ToolbarOnRightClick AndAlso _pressBar Is Nothing Then ShowToolbar(e.Location)
                Return
            End If
            If e.Button <> MouseButtons.Left OrElse _pressRow Is Nothing Then Return
            SelectNode(_pressRow)
            _guideRow = _pressRow
            _guideSince = Date.Now
            Select Case EditMode
                Case enumEditMode.Guideline
                    Dim s As dbiScheduleObject = ScheduleAt(TimeAt(e.X))
                    If s IsNot Nothing Then
                        s.GuideLines.Add(New dbiGuideLine With {.LineTime = Snap(TimeAt(e.X)), .LineColor = GuideLineColor})
                        RaiseEvent AfterGuideLineInserted(Me, New AfterGuideLineInsertedEventArgs)
                    End If
                Case enumEditMode.Erase
                    If _pressBar IsNot Nothing Then EraseBar(_pressRow, _pressBar)
                Case enumEditMode.Split
                    If _pressBar IsNot Nothing Then SplitBar(_pressRow, _pressBar, Snap(TimeAt(e.X)))
                Case enumEditMode.Link
                    If _pressBar IsNot Nothing Then _drag = DragKind.Link
                Case enumEditMode.Unlink
                    If _pressBar IsNot Nothing Then _drag = DragKind.Unlink
                Case Else
                    PressInEdit(e)
            End Select
            Invalidate()
        End Sub

        ''' <summary>Edit and Select modes: select the bar and start its move or size, or start a new bar or a rubber band.</summary>
        Private Sub PressInEdit(e As MouseEventArgs)
            Dim selecting As Boolean = EditMode = enumEditMode.Select
            If _pressBar Is Nothing Then
                If (Modifiers And Keys.Control) = 0 Then ClearBarSelection()
                If selecting Then
                    _drag = DragKind.Band
                ElseIf AllowNewBars AndAlso Editable(_pressRow) Then
                    _drag = DragKind.Create
                End If
                _band = New Rectangle(e.Location, Size.Empty)
                Return
            End If
            If (Modifiers And Keys.Control) <> 0 Then
                _pressBar.IsSelected = Not _pressBar.IsSelected
                Return
            End If
            If Not _pressBar.IsSelected Then
                ClearBarSelection()
                _pressBar.IsSelected = True
            End If
            If _pressBar.ReadOnly OrElse _pressRow.ReadOnly Then Return
            Dim r As Rectangle = FindBar(_pressBar, RowBounds())
            Dim bars As IEnumerable(Of dbiTimeBarItem) = If(selecting, SelectedTimeBars, {_pressBar})
            If AllowResizeBars AndAlso e.X <= r.Left + 3 Then
                _drag = DragKind.SizeStart
            ElseIf AllowResizeBars AndAlso e.X >= r.Right - 3 Then
                _drag = DragKind.SizeEnd
            ElseIf AllowHorzMoves OrElse AllowVertMoves Then
                _drag = DragKind.Move
            End If
            _ghosts = bars.Where(Function(b) Not b.ReadOnly).Select(Function(b) New Ghost With {.Bar = b, .Row = NodeFromTimeBar(b), .NewRow = NodeFromTimeBar(b), .Start = b.Start, .[End] = b.End, .NewStart = b.Start, .NewEnd = b.End}).ToList()
        End Sub

        Friend Sub ClearBarSelection()
            For Each bar As dbiTimeBarItem In SelectedTimeBars
                bar.IsSelected = False
            Next
        End Sub

        ' ---- moves ----

        Private Sub SchedMouseMove(e As MouseEventArgs)
            _pointer = e.Location
            Select Case _drag
                Case DragKind.None
                    Hover(e.Location)
                Case DragKind.Ruler
                    RaiseEvent RulerDrag(Me, New RulerDragEventArgs With {.Source = _press, .Target = e.Location, .TimeDistance = _pressDistance})
                Case DragKind.Guide
                    _dragGuide.LineTime = TimeAt(Math.Max(SchedLeft, Math.Min(e.X, SchedRight - 1)))
                    RaiseEvent GuideLineMove(Me, New GuideLineMoveEventArgs With {.LineTime = _dragGuide.LineTime})
                Case DragKind.Create, DragKind.Band, DragKind.Link, DragKind.Unlink
                    _band = Rectangle.FromLTRB(Math.Min(_press.X, e.X), Math.Min(_press.Y, e.Y), Math.Max(_press.X, e.X), Math.Max(_press.Y, e.Y))
                    If _drag = DragKind.Create Then
                        Dim a As Date = Snap(TimeAt(_band.Left)), b As Date = Snap(TimeAt(_band.Right))
                        If TipsOnCreateBar Then ShowTip(enumTipsType.create, a.ToString("g", Culture) & " - " & b.ToString("g", Culture), e.Location)
                    End If
                Case Else
                    DragBars(e.Location)
                    ScrollAtEdge(e.Location)
                    If TipsOnChangeBar AndAlso _ghosts.Count > 0 Then ShowTip(enumTipsType.change, _ghosts(0).NewStart.ToString("g", Culture) & " - " & _ghosts(0).NewEnd.ToString("g", Culture), e.Location)
            End Select
            If _drag <> DragKind.None Then Invalidate()
        End Sub

        ''' <summary>Where the drag puts each bar: moved or sized, snapped, aligned and kept in its schedule.</summary>
        Private Sub DragBars(pt As Point)
            Dim delta As TimeSpan = TimeAt(pt.X) - _pressTime
            If _drag = DragKind.Move AndAlso Not AllowHorzMoves Then delta = TimeSpan.Zero
            Dim target As dbiScheduleItem = TryCast(RowAt(pt.Y).Key, dbiScheduleItem)
            _alignX.Clear()
            For Each g In _ghosts
                Select Case _drag
                    Case DragKind.Move
                        g.NewStart = Snap(g.Start + delta)
                        g.NewEnd = g.NewStart + (g.End - g.Start)
                        If AllowVertMoves AndAlso g.Bar Is _pressBar AndAlso Editable(target) Then g.NewRow = target Else If g.Bar Is _pressBar Then g.NewRow = g.Row
                    Case DragKind.SizeStart
                        g.NewStart = Snap(g.Start + delta)
                        If g.NewStart > g.End Then g.NewStart = g.End
                    Case DragKind.SizeEnd
                        g.NewEnd = Snap(g.End + delta)
                        If g.NewEnd < g.Start Then g.NewEnd = g.Start
                End Select
                If ClosedSchedules Then
                    Dim s As dbiScheduleObject = ScheduleAt(g.Start)
                    If s IsNot Nothing Then
                        Dim length As TimeSpan = g.NewEnd - g.NewStart
                        If g.NewStart < s.Start Then g.NewStart = s.Start : If _drag = DragKind.Move Then g.NewEnd = g.NewStart + length
                        If g.NewEnd > EndOf(s) Then g.NewEnd = EndOf(s) : If _drag = DragKind.Move Then g.NewStart = g.NewEnd - length
                    End If
                End If
                If AlignmentLines Then Align(g)
            Next
        End Sub

        ''' <summary>Moves a dragged edge onto the edge of another bar within 4 pixels, and marks it.</summary>
        Private Sub Align(g As Ghost)
            Dim edges = AllRows().SelectMany(Function(r) r.TimeBars).Where(Function(b) b IsNot g.Bar AndAlso b.Visible).SelectMany(Function(b) {b.Start, b.End}).ToList()
            For Each own In {True, False}
                If (own AndAlso _drag = DragKind.SizeEnd) OrElse (Not own AndAlso _drag = DragKind.SizeStart) Then Continue For
                Dim t As Date = If(own, g.NewStart, g.NewEnd)
                Dim x As Integer? = XOf(t)
                If Not x.HasValue Then Continue For
                For Each edge As Date In edges
                    Dim ex As Integer? = XOf(edge)
                    If ex.HasValue AndAlso Math.Abs(ex.Value - x.Value) <= 4 Then
                        Dim shift As TimeSpan = edge - t
                        If _drag = DragKind.Move Then
                            g.NewStart += shift : g.NewEnd += shift
                        ElseIf own Then
                            g.NewStart = edge
                        Else
                            g.NewEnd = edge
                        End If
                        _alignX.Add(ex.Value)
                        Return
                    End If
                Next
            Next
        End Sub

        ''' <summary>During a drag, the view scrolls when the pointer reaches an edge of the schedule area.</summary>
        Private Sub ScrollAtEdge(pt As Point)
            If pt.X >= SchedRight - 10 Then SchedScrollValue += Math.Max(1, TimeDistance \ 4)
            If pt.X <= SchedLeft + 10 Then SchedScrollValue -= Math.Max(1, TimeDistance \ 4)
            If pt.Y >= RowsBottom - 5 Then VertScrollValue += 1
            If pt.Y <= RowsTop + 5 AndAlso pt.Y >= RowsTop Then VertScrollValue -= 1
        End Sub

        ''' <summary>The pointer over the rows: ItemMouseOver, enter and leave of bars, and the tip over a bar.</summary>
        Private Sub Hover(pt As Point)
            Dim hit = HitBar(pt)
            If hit.Item2 IsNot _hoverBar OrElse hit.Item1 IsNot _hoverRow Then
                If _hoverBar IsNot Nothing AndAlso hit.Item2 IsNot _hoverBar Then RaiseEvent TimeBarMouseLeave(Me, New TimeBarMouseLeaveEventArgs)
                If hit.Item2 IsNot Nothing AndAlso hit.Item2 IsNot _hoverBar Then RaiseEvent TimeBarMouseEnter(Me, New TimeBarMouseEnterEventArgs)
                _hoverBar = hit.Item2
                _hoverRow = hit.Item1
                If hit.Item1 IsNot Nothing Then RaiseEvent ItemMouseOver(Me, New ItemMouseOverEventArgs With {.ScheduleItem = hit.Item1, .TimeBarItem = hit.Item2, .BarIndex = hit.Item3})
            End If
            Dim cursor As Cursor = ModeCursor()
            If Me.Cursor IsNot cursor Then Me.Cursor = cursor
            Dim arrow As dbiLinkItem = Nothing
            If LineArrowDisplay = enumLineArrowDisplay.enumLineArrowToolTip Then
                Dim rows = RowBounds()
                arrow = Links.FirstOrDefault(Function(l) LinkPoints(l, rows) IsNot Nothing AndAlso Math.Abs(LinkPoints(l, rows).Item2.X - pt.X) <= 6 AndAlso Math.Abs(LinkPoints(l, rows).Item2.Y - pt.Y) <= 6)
            End If
            If arrow IsNot Nothing Then
                ShowTip(enumTipsType.over, arrow.TimeBarFrom.Text & " -> " & arrow.TimeBarTo.Text & " " & arrow.TimeBarTo.Start.ToString("g", Culture), pt)
            ElseIf TipsOnOverBar AndAlso _hoverBar IsNot Nothing Then
                ShowTip(enumTipsType.over, _hoverBar.Text & " " & _hoverBar.Start.ToString("g", Culture) & " - " & _hoverBar.End.ToString("g", Culture), pt)
            ElseIf _tip IsNot Nothing Then
                _tip = Nothing
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            If _hoverBar IsNot Nothing Then RaiseEvent TimeBarMouseLeave(Me, New TimeBarMouseLeaveEventArgs)
            _hoverBar = Nothing
            _hoverRow = Nothing
            _tip = Nothing
            _headerOver = -1
            Invalidate()
        End Sub

        ' ---- release ----

        Private Sub SchedMouseUp(e As MouseEventArgs)
            _guideRow = Nothing
            Dim kind As DragKind = _drag
            _drag = DragKind.None
            _tip = Nothing
            _alignX.Clear()
            Select Case kind
                Case DragKind.Guide
                    Dim line As dbiGuideLine = _dragGuide
                    _dragGuide = Nothing
                    If e.X < SchedLeft OrElse e.X >= SchedRight OrElse e.Y < RowsTop OrElse e.Y >= RowsBottom Then
                        For Each s As dbiScheduleObject In Schedules
                            s.GuideLines.Remove(line)
                        Next
                        RaiseEvent AfterGuideLineRemoved(Me, New AfterGuideLineRemovedEventArgs)
                    Else
                        line.LineTime = TimeAt(e.X)
                        RaiseEvent AfterGuideLineMoved(Me, New AfterGuideLineMovedEventArgs)
                    End If
                Case DragKind.Create
                    If Math.Abs(e.X - _press.X) > 2 Then CreateBar(_pressRow, TimeAt(Math.Min(_press.X, e.X)), TimeAt(Math.Max(_press.X, e.X)))
                Case DragKind.Band
                    For Each r In RowBounds()
                        Dim item As dbiScheduleItem = TryCast(r.Key, dbiScheduleItem)
                        If item Is Nothing Then Continue For
                        For Each bar As dbiTimeBarItem In item.TimeBars
                            If bar.Visible AndAlso BarRect(bar, r.Value).IntersectsWith(_band) Then bar.IsSelected = True
                        Next
                    Next
                Case DragKind.Link, DragKind.Unlink
                    Dim hit = HitBar(e.Location)
                    If hit.Item2 IsNot Nothing AndAlso hit.Item2 IsNot _pressBar Then
                        If kind = DragKind.Link Then LinkBars(_pressBar, hit.Item2) Else UnlinkBars(_pressBar, hit.Item2)
                    End If
                Case DragKind.Move, DragKind.SizeStart, DragKind.SizeEnd
                    If e.Location <> _press Then DropBars(kind)
            End Select
            _band = Rectangle.Empty
            _ghosts.Clear()
            Invalidate()
        End Sub

        ''' <summary>A new bar from the press to the release, unless BeforeTimeBarInsert refuses it.</summary>
        Private Sub CreateBar(row As dbiScheduleItem, start As Date, [end] As Date)
            Dim bar As New dbiTimeBarItem(Snap(start), Snap([end]))
            InsertBar(row, bar)
        End Sub

        Private Function InsertBar(row As dbiScheduleItem, bar As dbiTimeBarItem) As Boolean
            Dim before As New BeforeTimeBarInsertEventArgs With {.AllowInsert = True, .ScheduleItem = row, .TimeBarItem = bar}
            RaiseEvent BeforeTimeBarInsert(Me, before)
            If Not before.AllowInsert Then Return False
            row.TimeBars.Add(bar)
            AddHistory(New dbiHistoryItem With {.ActionType = dbiHistoryItem.enumActionType.CreateLink, .ScheduleItem = row,
                       .UndoAction = Sub() row.TimeBars.Remove(bar), .RedoAction = Sub() row.TimeBars.Add(bar)})
            RaiseEvent AfterTimeBarInserted(Me, New AfterTimeBarInsertedEventArgs With {.TimeBarItem = bar})
            Return True
        End Function

        ''' <summary>Commits a move or size of the dragged bars (Shift+move copies), with its history and events.</summary>
        Private Sub DropBars(kind As DragKind)
            Dim ghosts As List(Of Ghost) = _ghosts.Where(Function(g) g.NewStart <> g.Start OrElse g.NewEnd <> g.End OrElse g.NewRow IsNot g.Row).ToList()
            If ghosts.Count = 0 Then Return
            If kind = DragKind.Move AndAlso (Modifiers And Keys.Shift) <> 0 Then
                If Not AllowNewBars Then Return
                For Each g In ghosts
                    Dim copy As dbiTimeBarItem = g.Bar.Copy()
                    copy.Start = g.NewStart
                    copy.End = g.NewEnd
                    InsertBar(g.NewRow, copy)
                Next
                Return
            End If
            If kind <> DragKind.Move Then
                For Each g In ghosts
                    Dim before As New BeforeTimeBarSizeEventArgs With {.AllowSize = True, .Start = g.NewStart, .[End] = g.NewEnd}
                    RaiseEvent BeforeTimeBarSize(Me, before)
                    If Not before.AllowSize Then Return
                Next
            End If
            Dim entries As New List(Of dbiHistoryItem)
            For Each g In ghosts
                Dim ghost As Ghost = g
                Dim apply As Action(Of Date, Date, dbiScheduleItem, dbiScheduleItem) =
                    Sub(a, b, from, [to])
                        ghost.Bar.Start = a
                        ghost.Bar.End = b
                        If from IsNot [to] Then
                            from.TimeBars.Remove(ghost.Bar)
                            [to].TimeBars.Add(ghost.Bar)
                        End If
                    End Sub
                apply(g.NewStart, g.NewEnd, g.Row, g.NewRow)
                entries.Add(New dbiHistoryItem With {.ActionType = If(kind = DragKind.Move, dbiHistoryItem.enumActionType.MoveTimeBar, dbiHistoryItem.enumActionType.SizeTimeBar), .ScheduleItem = g.NewRow,
                            .UndoAction = Sub() apply(ghost.Start, ghost.End, ghost.NewRow, ghost.Row), .RedoAction = Sub() apply(ghost.NewStart, ghost.NewEnd, ghost.Row, ghost.NewRow)})
            Next
            AddHistory(entries.ToArray())
            For Each g In ghosts
                If kind = DragKind.Move Then
                    RaiseEvent AfterTimeBarMoved(Me, New AfterTimeBarMovedEventArgs With {.TimeBarItem = g.Bar, .ScheduleItemFrom = g.Row, .ScheduleItemTo = g.NewRow, .Vertical = g.Row IsNot g.NewRow})
                Else
                    RaiseEvent AfterTimeBarSized(Me, New AfterTimeBarSizedEventArgs With {.TimeBarItem = g.Bar, .ScheduleItem = g.NewRow})
                End If
            Next
        End Sub

        ''' <summary>Erase mode: the bar goes, with the links that end on it.</summary>
        Private Sub EraseBar(row As dbiScheduleItem, bar As dbiTimeBarItem)
            If bar.ReadOnly OrElse row.ReadOnly Then Return
            Dim index As Integer = row.TimeBars.IndexOf(bar)
            Dim links As List(Of dbiLinkItem) = Me.Links.Where(Function(l) l.TimeBarFrom Is bar OrElse l.TimeBarTo Is bar).ToList()
            row.TimeBars.Remove(bar)
            Dim entries As New List(Of dbiHistoryItem) From {New dbiHistoryItem With {.ActionType = dbiHistoryItem.enumActionType.RemoveTimeBar, .ScheduleItem = row,
                .UndoAction = Sub() row.TimeBars.Insert(Math.Min(index, row.TimeBars.Count), bar), .RedoAction = Sub() row.TimeBars.Remove(bar)}}
            For Each link As dbiLinkItem In links
                entries.Add(RemoveLink(link))
            Next
            AddHistory(entries.ToArray())
        End Sub

        ''' <summary>Split mode: the bar ends at the time clicked and a copy carries on from there.</summary>
        Private Sub SplitBar(row As dbiScheduleItem, bar As dbiTimeBarItem, at As Date)
            If Not AllowNewBars OrElse bar.ReadOnly OrElse row.ReadOnly OrElse at <= bar.Start OrElse at >= bar.End Then Return
            Dim oldEnd As Date = bar.End
            Dim second As dbiTimeBarItem = bar.Copy()
            second.Start = at
            bar.End = at
            row.TimeBars.Insert(row.TimeBars.IndexOf(bar) + 1, second)
            AddHistory(New dbiHistoryItem With {.ActionType = dbiHistoryItem.enumActionType.SizeTimeBar, .ScheduleItem = row, .UndoAction = Sub() bar.End = oldEnd, .RedoAction = Sub() bar.End = at},
                       New dbiHistoryItem With {.ActionType = dbiHistoryItem.enumActionType.CreateLink, .ScheduleItem = row, .UndoAction = Sub() row.TimeBars.Remove(second), .RedoAction = Sub() row.TimeBars.Add(second)})
        End Sub

        ''' <summary>Link mode: a link from the first bar to the second.</summary>
        Private Sub LinkBars(a As dbiTimeBarItem, b As dbiTimeBarItem)
            Dim link As New dbiLinkItem(a, b)
            Links.Add(link)
            AddHistory(New dbiHistoryItem With {.ActionType = dbiHistoryItem.enumActionType.EndLink, .Link = link, .UndoAction = Sub() Links.Remove(link), .RedoAction = Sub() Links.Add(link)})
        End Sub

        ''' <summary>Unlink mode: the links between the two bars go.</summary>
        Private Sub UnlinkBars(a As dbiTimeBarItem, b As dbiTimeBarItem)
            Dim links As List(Of dbiLinkItem) = Me.Links.Where(Function(l) (l.TimeBarFrom Is a AndAlso l.TimeBarTo Is b) OrElse (l.TimeBarFrom Is b AndAlso l.TimeBarTo Is a)).ToList()
            If links.Count > 0 Then AddHistory(links.Select(Function(l) RemoveLink(l)).ToArray())
        End Sub

        Private Function RemoveLink(link As dbiLinkItem) As dbiHistoryItem
            Links.Remove(link)
            Return New dbiHistoryItem With {.ActionType = dbiHistoryItem.enumActionType.UnlinkTimeBar, .Link = link, .UndoAction = Sub() Links.Add(link), .RedoAction = Sub() Links.Remove(link)}
        End Function

        ' ---- the list guide ----

        Private _guideRow As dbiScheduleItem
        Private _guideSince As Date

        ''' <summary>
        ''' The list guide while the mouse is down on a bar or draws a new one at least
        ''' ListGuideDistance pixels from the list: the text in column ListGuideColumn of the row under
        ''' the pointer (else of the row pressed), at that row, in a box
        ''' beside the pointer (or at ListGuideXPosn), fading in over ListGuideInterval tenths of a
        ''' second up to ListGuideOpacity per cent. Nothing when it is not shown.
        ''' </summary>
        Friend Function ListGuide() As Tuple(Of Rectangle, String, Integer)
            If Not DisplayListGuide OrElse _guideRow Is Nothing OrElse (_pressBar Is Nothing AndAlso _drag <> DragKind.Create) Then Return Nothing
            Dim at As Point = _pointer
            If at.X - SchedLeft < ListGuideDistance Then Return Nothing
            Dim row = RowAt(at.Y)
            If row.Key Is Nothing Then row = RowBounds().FirstOrDefault(Function(r) r.Key Is _guideRow)
            If row.Key Is Nothing Then Return Nothing
            Dim text As String = If(Columns.Count > 0, row.Key.GetCellText(ListGuideColumn), row.Key.Text)
            Dim w As Integer = Math.Max(40, TextRenderer.MeasureText(text, ListFont).Width + 8)
            Dim x As Integer = If(ListGuideXPosn >= 0, SchedLeft + ListGuideXPosn, at.X + 16)
            Dim shown As Double = If(ListGuideInterval <= 0, 1, Math.Min(1, (Date.Now - _guideSince).TotalMilliseconds / (ListGuideInterval * 100)))
            Return Tuple.Create(New Rectangle(x, row.Value.Top, w, LineHeight(row.Key)), text, CInt(255 * Math.Max(0, Math.Min(100, ListGuideOpacity)) / 100 * shown))
        End Function

        ' ---- tips ----

        ''' <summary>Shows a tip under the pointer, as BeforeToolTips leaves it.</summary>
        Friend Sub ShowTip(kind As enumTipsType, text As String, at As Point)
            Dim e As New BeforeToolTipsEventArgs With {.TipsType = kind, .Text = text, .BackColor = TipsBackColor, .ForeColor = TipsForeColor, .Font = TipsFont,
                .BorderColor = Color.Black, .BorderType = Dbi.enumBorderType.Flat, .Align = ContentAlignment.MiddleLeft}
            RaiseEvent BeforeToolTips(Me, e)
            _tip = e
            _tipAt = at
            Invalidate()
        End Sub

        ''' <summary>Where the tip stands: below right of the pointer, sized from its text and font, inside the control and clear of its scroll bars.</summary>
        Friend Function TipRect(g As Graphics) As Rectangle
            Dim size As SizeF = g.MeasureString(_tip.Text, If(_tip.Font, Font))
            Dim w As Integer = CInt(size.Width) + 8, h As Integer = CInt(size.Height) + 6
            Dim bottom As Integer = ClientSize.Height - If(HBarShown, _hScroll.Height, 0)
            Return New Rectangle(Math.Max(0, Math.Min(_tipAt.X + 12, SchedRight - w)), Math.Max(0, Math.Min(_tipAt.Y + 16, bottom - h)), w, h)
        End Function

        ''' <summary>The drag feedback and the tip, over everything else.</summary>
        Private Sub PaintOverlay(g As Graphics)
            Using pen As New Pen(If(DragLineColor.IsEmpty OrElse DragLineColor.ToArgb() = Color.White.ToArgb(), Color.DimGray, DragLineColor)) With {.DashStyle = Drawing2D.DashStyle.Dash}
                Select Case _drag
                    Case DragKind.Create
                        Dim row = RowAt(_press.Y).Value
                        g.DrawRectangle(pen, New Rectangle(_band.Left, row.Top + 2, _band.Width, row.Height - 4))
                    Case DragKind.Band
                        g.DrawRectangle(pen, _band)
                    Case DragKind.Link, DragKind.Unlink
                        g.DrawLine(pen, _press, _pointer)
                    Case DragKind.Move, DragKind.SizeStart, DragKind.SizeEnd
                        For Each ghost In _ghosts
                            Dim rows = RowBounds()
                            Dim row = rows.FirstOrDefault(Function(rb) rb.Key Is ghost.NewRow)
                            Dim x1 As Integer? = XOf(ghost.NewStart), x2 As Integer? = XOf(ghost.NewEnd)
                            If row.Key IsNot Nothing AndAlso x1.HasValue AndAlso x2.HasValue Then g.DrawRectangle(pen, x1.Value, row.Value.Top + 2, Math.Max(1, x2.Value - x1.Value), row.Value.Height - 4)
                        Next
                End Select
                If _dropY >= 0 Then Fill(g, If(ItemDragColor.IsEmpty, Color.Navy, ItemDragColor), New Rectangle(0, _dropY - Math.Max(1, ItemDragHeight) \ 2, ListWidth, Math.Max(1, ItemDragHeight)))
                Using guide As New Pen(If(GuideSelectColor.IsEmpty, Color.Red, GuideSelectColor))
                    For Each x As Integer In _alignX
                        g.DrawLine(guide, x, RowsTop, x, RowsBottom)
                    Next
                End Using
            End Using
            Dim box = ListGuide()
            If box IsNot Nothing Then
                Fill(g, Color.FromArgb(box.Item3, If(ListBackColor.IsEmpty, Color.LightYellow, ListBackColor)), box.Item1)
                Using p As New Pen(Color.FromArgb(box.Item3, Color.Gray))
                    g.DrawRectangle(p, box.Item1)
                End Using
                DrawText(g, box.Item2, ListFont, Color.FromArgb(box.Item3, If(ListForeColor.IsEmpty, Color.Black, ListForeColor)), box.Item1)
            End If
            If _tip Is Nothing Then Return
            Dim r As Rectangle = TipRect(g)
            Fill(g, _tip.BackColor, r)
            Using p As New Pen(_tip.BorderColor)
                g.DrawRectangle(p, r.Left, r.Top, r.Width - 1, r.Height - 1)
            End Using
            Dim a As String = _tip.Align.ToString()
            DrawText(g, _tip.Text, If(_tip.Font, Font), _tip.ForeColor, r, If(a.EndsWith("Center"), StringAlignment.Center, If(a.EndsWith("Right"), StringAlignment.Far, StringAlignment.Near)))
        End Sub

        ' ---- mouse wheel, right-click toolbar, drag and drop ----

        ''' <summary>The wheel scrolls the rows, unless MouseWheelCheck cancels it.</summary>
        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim check As New MouseWheelCheckEventArgs With {.Allow = True, .MouseEvents = e}
            RaiseEvent MouseWheelCheck(Me, check)
            If Not check.Allow Then Return
            EndEdit(True, Keys.None)
            VertScrollValue -= Math.Sign(e.Delta) * 3
        End Sub

        Friend _toolbar As ContextMenuStrip

        ''' <summary>The right-click toolbar: one button an edit mode.</summary>
        Private Sub ShowToolbar(at As Point)
            If _toolbar Is Nothing Then
                _toolbar = New ContextMenuStrip With {.BackColor = If(ToolbarBackColor.IsEmpty, SystemColors.Control, ToolbarBackColor)}
                ' by name: the enum's aliases (Erase1, Select1) share the values
                For Each name As String In {"Edit", "Erase", "Select", "Link", "Unlink", "Split", "Guideline"}
                    Dim m As enumEditMode = CType([Enum].Parse(GetType(enumEditMode), name), enumEditMode)
                    _toolbar.Items.Add(name, Nothing, Sub() EditMode = m)
                Next
            End If
            _toolbar.Show(Me, at)
        End Sub

        Private Shared ReadOnly BarFormat As String = GetType(dbiTimeBarItem).FullName

        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            e.Effect = If(e.Data.GetDataPresent(BarFormat, True), DragDropEffects.Move, DragDropEffects.None)
            MyBase.OnDragEnter(e)
        End Sub

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            Dim pt As Point = PointToClient(New Point(e.X, e.Y))
            e.Effect = If(e.Data.GetDataPresent(BarFormat, True) AndAlso HitBar(pt).Item1 IsNot Nothing, DragDropEffects.Move, DragDropEffects.None)
            MyBase.OnDragOver(e)
        End Sub

        ''' <summary>A drop: a new bar at the drop point, added to the row there if BeforeTimeBarDrop allows it.</summary>
        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            MyBase.OnDragDrop(e)
            Dim pt As Point = PointToClient(New Point(e.X, e.Y))
            Dim row As dbiScheduleItem = HitBar(pt).Item1
            If row Is Nothing Then Return
            Dim bar As New dbiTimeBarItem With {.Start = Snap(TimeAt(pt.X))}
            Dim source As dbiTimeBarItem = TryCast(e.Data.GetData(BarFormat), dbiTimeBarItem)
            bar.End = bar.Start + If(source Is Nothing, TimeSpan.Zero, source.End - source.Start)
            Dim before As New BeforeTimeBarDropEventArgs With {.drgevent = e, .TimeBarItem = bar, .AllowDrop = False}
            RaiseEvent BeforeTimeBarDrop(Me, before)
            If before.AllowDrop Then row.TimeBars.Add(bar)
            Invalidate()
        End Sub

        ' ---- cursors ----

        Private ReadOnly _cursors As New Dictionary(Of Image, Cursor)

        ''' <summary>The cursor of the edit mode over the schedule: the part's image at its hot spot, or a built-in one.</summary>
        Private Function ModeCursor() As Cursor
            Dim image As Image = Nothing, hot As Point, fallback As Cursor = Cursors.Default
            Select Case EditMode
                Case enumEditMode.Edit : image = PencilCursor : hot = PencilHotSpot : fallback = Cursors.Cross
                Case enumEditMode.Erase : image = ErasorCursor : hot = ErasorHotSpot : fallback = Cursors.No
                Case enumEditMode.Link : image = LinkCursor : hot = LinkHotSpot : fallback = Cursors.Hand
                Case enumEditMode.Unlink : image = UnlinkCursor : hot = UnlinkHotSpot : fallback = Cursors.Hand
                Case enumEditMode.Split : image = SplitCursor : hot = SplitHotSpot : fallback = Cursors.VSplit
                Case enumEditMode.Guideline : fallback = Cursors.SizeWE
            End Select
            If image Is Nothing Then Return fallback
            If Not _cursors.ContainsKey(image) Then _cursors(image) = ImageCursor(image, hot)
            Return _cursors(image)
        End Function

        ''' <summary>A cursor made from an image: a .cur stream (32-bit image, its transparent pixels set in the mask) with the hot spot.</summary>
        Friend Shared Function ImageCursor(image As Image, hot As Point) As Cursor
            Dim bmp As New Bitmap(image, 32, 32)
            Using ms As New IO.MemoryStream(), w As New IO.BinaryWriter(ms)
                Dim maskBytes As Integer = 32 * 4
                Dim dataSize As Integer = 40 + 32 * 32 * 4 + maskBytes
                w.Write(CShort(0)) : w.Write(CShort(2)) : w.Write(CShort(1))
                w.Write(CByte(32)) : w.Write(CByte(32)) : w.Write(CByte(0)) : w.Write(CByte(0))
                w.Write(CShort(hot.X)) : w.Write(CShort(hot.Y)) : w.Write(dataSize) : w.Write(22)
                w.Write(40) : w.Write(32) : w.Write(64) : w.Write(CShort(1)) : w.Write(CShort(32))
                w.Write(0) : w.Write(32 * 32 * 4 + maskBytes) : w.Write(0) : w.Write(0) : w.Write(0) : w.Write(0)
                Dim mask(maskBytes - 1) As Byte
                For y As Integer = 31 To 0 Step -1
                    For x As Integer = 0 To 31
                        Dim c As Color = bmp.GetPixel(x, y)
                        If c.A < 128 Then mask((31 - y) * 4 + x \ 8) = mask((31 - y) * 4 + x \ 8) Or CByte(&H80 >> (x Mod 8))
                        w.Write(If(c.A < 128, 0, c.ToArgb()))
                    Next
                Next
                w.Write(mask)
                w.Flush()
                ms.Position = 0
                Return New Cursor(ms)
            End Using
        End Function
    End Class
End Namespace
