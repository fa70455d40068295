' Stand-in for the schedule control the parts are written against: its plain layout and hit
' tests. The list pane is on the left (title band, column header, one line a row), the schedules
' on the right (the ruler in the bands above the rows, then the rows with their bars and links).
Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Private WithEvents _vScroll As New TrackVScrollBar With {.Visible = False}
        Private WithEvents _hScroll As New TrackHScrollBar With {.Visible = False}
        Private WithEvents _lScroll As New TrackHScrollBar With {.Visible = False}
        Private WithEvents _repaint As New Timer With {.Interval = 200}
        ''' <summary>The first row shown; follows the vertical thumb while it is dragged only with VertThumbTrack.</summary>
        Private _top As Integer

        ''' <summary>One setting under two names: the height of the column header band.</summary>
        Public Property HeaderHeight As Integer
            Get
                Return HeaderLineHeight
            End Get
            Set(value As Integer)
                HeaderLineHeight = value
            End Set
        End Property

        ''' <summary>The horizontal scroll position of the schedule area, in pixels.</summary>
        Public Property SchedScrollValue As Integer
            Get
                Return _hScroll.Value
            End Get
            Set(value As Integer)
                UpdateScrollBars()
                _hScroll.Value = Math.Max(0, Math.Min(value, ScrollMax(_hScroll)))
                Invalidate()
            End Set
        End Property

        ''' <summary>The index of the first row shown.</summary>
        Public Property VertScrollValue As Integer
            Get
                Return _vScroll.Value
            End Get
            Set(value As Integer)
                UpdateScrollBars()
                _vScroll.Value = Math.Max(0, Math.Min(value, ScrollMax(_vScroll)))
                _top = _vScroll.Value
                Invalidate()
            End Set
        End Property

        Private Shared Function ScrollMax(bar As ScrollBar) As Integer
            Return Math.Max(0, bar.Maximum - bar.LargeChange + 1)
        End Function

        ''' <summary>Set while the view is drawn into an image: its size and scroll offsets.</summary>
        Private _render As Tuple(Of Size, Integer, Integer)

        Private ReadOnly Property ViewSize As Size
            Get
                Return If(_render Is Nothing, ClientSize, _render.Item1)
            End Get
        End Property

        Private ReadOnly Property HOffset As Integer
            Get
                Return If(_render Is Nothing, _hScroll.Value, _render.Item2)
            End Get
        End Property

        Private ReadOnly Property VFirst As Integer
            Get
                Return If(_render Is Nothing, _top, _render.Item3)
            End Get
        End Property

        ''' <summary>How far the list's columns are scrolled to the left.</summary>
        Private ReadOnly Property LOffset As Integer
            Get
                Return If(_render Is Nothing AndAlso _needL, _lScroll.Value, 0)
            End Get
        End Property

        Private Sub InitView()
            Controls.Add(_vScroll)
            Controls.Add(_hScroll)
            Controls.Add(_lScroll)
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            _repaint.Start()
        End Sub

        ''' <summary>The selected rows take their focused or inactive colours at once.</summary>
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ''' <summary>What the view showed at the last look (see Shown).</summary>
        Private _shown As String

        ''' <summary>
        ''' The parts change settings, rows, bars and links without a Refresh: the view repaints when
        ''' something it shows has changed since the last look, and while the list guide fades in.
        ''' Between those it is left alone, so what a part draws over it stays until then.
        ''' </summary>
        Private Sub RepaintTick(sender As Object, e As EventArgs) Handles _repaint.Tick
            If Not Visible Then Return
            Dim now As String = Shown()
            If now <> _shown OrElse ListGuide() IsNot Nothing Then Invalidate()
            _shown = now
        End Sub

        Private Shared ReadOnly ShownProperties As New Dictionary(Of Type, Reflection.PropertyInfo())

        ''' <summary>A fingerprint of what the view shows: the control's own settings and its data, read from their public properties.</summary>
        Friend Function Shown() As String
            Dim text As New Text.StringBuilder
            Note(Me, text, New HashSet(Of Object))
            Return text.ToString()
        End Function

        Private Shared Sub Note(value As Object, text As Text.StringBuilder, seen As HashSet(Of Object))
            If value Is Nothing Then
                text.Append("~|")
            ElseIf TypeOf value Is String OrElse value.GetType().IsValueType OrElse TypeOf value Is Font Then
                text.Append(value.ToString()).Append("|"c)
            ElseIf TypeOf value Is Control AndAlso TypeOf value IsNot dbiSchedule Then
                text.Append(Runtime.CompilerServices.RuntimeHelpers.GetHashCode(value)).Append("|"c)
            ElseIf Not seen.Add(value) Then
                text.Append("^|")
            ElseIf TypeOf value Is IEnumerable Then
                For Each item As Object In CType(value, IEnumerable)
                    Note(item, text, seen)
                Next
                text.Append(";"c)
            ElseIf Not value.GetType().FullName.StartsWith("Dbi.") Then
                text.Append(Runtime.CompilerServices.RuntimeHelpers.GetHashCode(value)).Append("|"c)
            Else
                Dim type As Type = value.GetType()
                If Not ShownProperties.ContainsKey(type) Then
                    Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or If(TypeOf value Is dbiSchedule, Reflection.BindingFlags.DeclaredOnly, Reflection.BindingFlags.Default)
                    ShownProperties(type) = type.GetProperties(flags).Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0).ToArray()
                End If
                For Each p As Reflection.PropertyInfo In ShownProperties(type)
                    Note(p.GetValue(value), text, seen)
                Next
            End If
        End Sub

        ''' <summary>The rows follow the bar (the thumb only with VertThumbTrack); a thumb drag shows the scroll tip.</summary>
        Private Sub VScrolled(sender As Object, e As ScrollEventArgs) Handles _vScroll.Scroll
            EndEdit(True, Keys.None)
            If e.Type <> ScrollEventType.ThumbTrack OrElse VertThumbTrack Then _top = e.NewValue
            If e.Type = ScrollEventType.ThumbTrack AndAlso TipsOnVScroll Then
                ShowTip(enumTipsType.scroll, e.NewValue.ToString(), New Point(_vScroll.Left - 120, PointToClient(Cursor.Position).Y))
            ElseIf e.Type = ScrollEventType.EndScroll Then
                _tip = Nothing
            End If
            Invalidate()
        End Sub

        Private Sub HScrolled(sender As Object, e As ScrollEventArgs) Handles _hScroll.Scroll, _lScroll.Scroll
            EndEdit(True, Keys.None)
            Invalidate()
        End Sub

        ' ---- layout ----

        ''' <summary>The header band across the top while HeaderLine is on.</summary>
        Friend ReadOnly Property TopBand As Integer
            Get
                Return If(HeaderLine, HeaderLineHeight, 0)
            End Get
        End Property

        ''' <summary>The footer band above the horizontal scroll bars while FooterLine is on.</summary>
        Friend ReadOnly Property FootBand As Integer
            Get
                Return If(FooterLine, FooterLineHeight, 0)
            End Get
        End Property

        Private ReadOnly Property TitleBand As Integer
            Get
                Return If(DisplayTitle, TitleHeight, 0)
            End Get
        End Property

        ''' <summary>Where the rows begin: below the title and the column header, and below a ruler HeaderLineHeight high.</summary>
        Friend ReadOnly Property RowsTop As Integer
            Get
                Return TopBand + Math.Max(TitleBand + If(DisplayHeader, HeaderLineHeight, 0), Math.Max(HeaderLineHeight, 30))
            End Get
        End Property

        Friend ReadOnly Property SchedLeft As Integer
            Get
                Return ListWidth + SplitterBarWidth
            End Get
        End Property

        Friend ReadOnly Property SchedRight As Integer
            Get
                Return ViewSize.Width - If(_needV AndAlso VertScrollViewType <> enumVertScrollViewType.None AndAlso _render Is Nothing, _vScroll.Width, 0)
            End Get
        End Property

        Friend ReadOnly Property RowsBottom As Integer
            Get
                Return ViewSize.Height - FootBand - If(HBarShown AndAlso _render Is Nothing, _hScroll.Height, 0)
            End Get
        End Property

        ''' <summary>
        ''' The height of a row's first line (its cells); a shown body goes below it, in the row's
        ''' HeightOffset or in as many lines as it wraps to.
        ''' </summary>
        Friend Function LineHeight(node As dbiNodeItem) As Integer
            Dim f As Font = If(TryCast(node, dbiScheduleItem)?.Font, ListFont)
            Return Math.Max(4, Math.Max(f.Height, ListFont.Height) + ItemHeightOffset + If(ShowsBody(node), 0, node.HeightOffset))
        End Function

        Private Shared Function ShowsBody(node As dbiNodeItem) As Boolean
            Return node.BodyVisible AndAlso node.Body <> ""
        End Function

        Friend Function RowHeight(node As dbiNodeItem) As Integer
            Dim h As Integer = LineHeight(node)
            If ShowsBody(node) Then h += Math.Max(node.HeightOffset, NotesRect(node, 0).Height)
            Return h
        End Function

        Private Shared ReadOnly Measure As Graphics = Graphics.FromImage(New Bitmap(1, 1))

        ''' <summary>Where a row's body stands below its first line: from BodyColumnStart plus BodyIndent to the list's edge, as high as its wrapped lines.</summary>
        Friend Function NotesRect(node As dbiNodeItem, top As Integer) As Rectangle
            Dim x As Integer = If(Columns.Count > BodyColumnStart, ColumnLeft(BodyColumnStart), 0) + BodyIndent
            Dim w As Integer = Math.Max(1, ListWidth - x)
            Return New Rectangle(x, top + LineHeight(node), w, CInt(Math.Ceiling(Measure.MeasureString(node.Body, BodyFont, w).Height)))
        End Function

        ''' <summary>The rows on screen with their bounds across the whole control.</summary>
        Friend Function RowBounds() As List(Of KeyValuePair(Of dbiNodeItem, Rectangle))
            Dim result As New List(Of KeyValuePair(Of dbiNodeItem, Rectangle))
            Dim rows As List(Of dbiNodeItem) = VisibleRows()
            Dim y As Integer = RowsTop
            For i As Integer = Math.Min(VFirst, rows.Count) To rows.Count - 1
                If y >= RowsBottom Then Exit For
                Dim h As Integer = RowHeight(rows(i))
                result.Add(New KeyValuePair(Of dbiNodeItem, Rectangle)(rows(i), New Rectangle(0, y, ViewSize.Width, h)))
                y += h
            Next
            Return result
        End Function

        Friend Function RowAt(y As Integer) As KeyValuePair(Of dbiNodeItem, Rectangle)
            Return RowBounds().FirstOrDefault(Function(r) y >= r.Value.Top AndAlso y < r.Value.Bottom)
        End Function

        Friend Function Level(node As dbiNodeItem) As Integer
            Dim n As Integer = 0
            While node.Parent IsNot Nothing
                node = node.Parent
                n += 1
            End While
            Return n
        End Function

        Private ReadOnly Property IndentStep As Integer
            Get
                Return If(TreeLevelIndent > 0, TreeLevelIndent, 16)
            End Get
        End Property

        ''' <summary>Where a row's first cell begins: indented by its level, after the plus/minus glyph.</summary>
        Friend Function Indent(node As dbiNodeItem) As Integer
            If Not AllRows().Any(Function(r) r.Items.Count > 0) Then Return 0
            Return (Level(node) + 1) * IndentStep
        End Function

        ''' <summary>The plus/minus glyph of a row with children, or an empty rectangle.</summary>
        Friend Function GlyphRect(node As dbiNodeItem, row As Rectangle) As Rectangle
            Dim item As dbiScheduleItem = TryCast(node, dbiScheduleItem)
            If item Is Nothing OrElse item.Items.Count = 0 Then Return Rectangle.Empty
            Return New Rectangle(Level(node) * IndentStep + (IndentStep - 9) \ 2 - LOffset, row.Top + (LineHeight(node) - 9) \ 2, 9, 9)
        End Function

        ''' <summary>
        ''' How long one ruler cell (TimeDistance pixels wide) is in a schedule: an hour on the hour
        ''' scales, a day on the others, and on Day and Week a day split into DayLength cells (when
        ''' it is not set, 24 on Day and one on Week).
        ''' </summary>
        Friend Shared Function CellOf(s As dbiScheduleObject) As TimeSpan
            Select Case s.TimeType
                Case enumTimeType.Day, enumTimeType.Week
                    Dim cells As Integer = If(s.DayLength > 0, s.DayLength, If(s.TimeType = enumTimeType.Week, 1, 24))
                    Return TimeSpan.FromTicks(TimeSpan.TicksPerDay \ cells)
                Case enumTimeType.Month, enumTimeType.Year, enumTimeType.Day_TimeBar, enumTimeType.TimeZone, enumTimeType.Horizontal
                    Return TimeSpan.FromDays(1)
                Case Else
                    Return TimeSpan.FromHours(1)
            End Select
        End Function

        ''' <summary>Where a schedule's range ends on screen: on a scale whose cell is a whole day it runs through the End day.</summary>
        Friend Shared Function EndOf(s As dbiScheduleObject) As Date
            Return If(CellOf(s).TotalDays >= 1, s.End.Date.AddDays(1), s.End)
        End Function

        ''' <summary>The schedules shown, each with its left edge and width in unscrolled pixels.</summary>
        Friend Function Segments() As List(Of Tuple(Of dbiScheduleObject, Integer, Integer))
            Dim result As New List(Of Tuple(Of dbiScheduleObject, Integer, Integer))
            Dim x As Integer = 0
            For Each s As dbiScheduleObject In Schedules
                If Not s.Visible OrElse s.End <= s.Start Then Continue For
                Dim w As Integer = CInt((EndOf(s) - s.Start).Ticks / CellOf(s).Ticks * DistanceOf(s))
                result.Add(Tuple.Create(s, x, w))
                x += w
            Next
            Return result
        End Function

        ''' <summary>The x of a time on screen in the first schedule that holds it, or Nothing.</summary>
        Friend Function XOf(t As Date) As Integer?
            For Each seg In Segments()
                If t >= seg.Item1.Start AndAlso t <= EndOf(seg.Item1) Then Return SegX(seg, t)
            Next
            Return Nothing
        End Function

        Friend Function SegX(seg As Tuple(Of dbiScheduleObject, Integer, Integer), t As Date) As Integer
            Dim s As dbiScheduleObject = seg.Item1
            Return SchedLeft - HOffset + seg.Item2 + CInt((t - s.Start).Ticks / CellOf(s).Ticks * DistanceOf(s))
        End Function

        ''' <summary>A bar's rectangle inside its row's rectangle, clipped to the schedule that holds its start.</summary>
        Friend Function BarRect(bar As dbiTimeBarItem, row As Rectangle) As Rectangle
            For Each seg In Segments()
                Dim s As dbiScheduleObject = seg.Item1
                If bar.End < s.Start OrElse bar.Start > EndOf(s) Then Continue For
                Dim x1 As Integer = SegX(seg, If(bar.Start < s.Start, s.Start, bar.Start))
                Dim x2 As Integer = SegX(seg, If(bar.End > EndOf(s), EndOf(s), bar.End))
                Dim lineH As Integer = row.Height
                Dim pad As Integer = Math.Max(2, lineH \ 6)
                Return New Rectangle(x1, row.Top + pad, Math.Max(x2 - x1, 1), lineH - 2 * pad)
            Next
            Return Rectangle.Empty
        End Function

        ''' <summary>The time at an x across the schedules; Nothing (Date.MinValue) where x has no time.</summary>
        Public Function DateTimeAt(x As Integer) As Date
            Dim px As Integer = x - SchedLeft + HOffset
            If px < 0 OrElse px > Segments().Sum(Function(sg) sg.Item3) Then Return Date.MinValue
            Return TimeAt(x)
        End Function

        ''' <summary>The time at an x, held to the schedules' range (for drags that leave it).</summary>
        Friend Function TimeAt(x As Integer) As Date
            Dim segs = Segments()
            If segs.Count = 0 Then Return Date.MinValue
            Dim px As Integer = x - SchedLeft + HOffset
            Dim seg = segs.LastOrDefault(Function(sg) sg.Item2 <= px)
            If seg Is Nothing Then seg = segs(0)
            Dim s As dbiScheduleObject = seg.Item1
            Dim t As Date = s.Start.AddTicks(CLng((px - seg.Item2) / DistanceOf(s) * CellOf(s).Ticks))
            Return If(t > EndOf(s), EndOf(s), If(t < s.Start, s.Start, t))
        End Function

        ''' <summary>The bars under a point, topmost first.</summary>
        Public Function TimeBarsAt(pt As Point) As List(Of dbiTimeBarItem)
            Dim result As New List(Of dbiTimeBarItem)
            If pt.X < SchedLeft Then Return result
            Dim r = RowAt(pt.Y)
            Dim row As dbiScheduleItem = TryCast(r.Key, dbiScheduleItem)
            If row Is Nothing Then Return result
            For Each bar As dbiTimeBarItem In row.TimeBars.Reverse()
                If bar.Visible AndAlso BarRect(bar, r.Value).Contains(pt) Then result.Add(bar)
            Next
            Return result
        End Function

        ''' <summary>The column whose cells lie under the point in the list pane, or Nothing.</summary>
        Public Function ColumnAt(pt As Point) As dbiColumnItem
            Dim i As Integer = ColumnIndexAt(pt.X)
            Return If(i >= 0, Columns(i), Nothing)
        End Function

        Friend Function ColumnIndexAt(x As Integer) As Integer
            If x < 0 OrElse x >= ListWidth Then Return -1
            For i As Integer = 0 To Columns.Count - 1
                If x >= ColumnLeft(i) AndAlso x < ColumnLeft(i) + ColumnWidth(i) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>The left edge of a column on screen.</summary>
        Friend Function ColumnLeft(index As Integer) As Integer
            Return Columns.Take(index).Sum(Function(c) c.Width) - LOffset
        End Function

        ''' <summary>A column's width on screen: with FillList the last column takes what the others leave of the list.</summary>
        Friend Function ColumnWidth(index As Integer) As Integer
            If Not FillList OrElse index < Columns.Count - 1 Then Return Columns(index).Width
            Return Math.Max(Columns(index).Width, ListWidth - ColumnLeft(index) - LOffset)
        End Function

        ''' <summary>A cell's rectangle on screen (the first line of the row).</summary>
        Friend Function CellRect(node As dbiNodeItem, index As Integer, row As Rectangle) As Rectangle
            Dim left As Integer = If(Columns.Count = 0, 0, ColumnLeft(index))
            Dim w As Integer = If(Columns.Count = 0, ListWidth, ColumnWidth(index))
            If index = 0 Then
                Dim indent As Integer = Me.Indent(node)
                left += indent
                w -= indent
            End If
            Return New Rectangle(left, row.Top, Math.Max(w, 0), LineHeight(node))
        End Function

        ''' <summary>Fits the span into the visible schedule width and scrolls to its start.</summary>
        Public Sub SetView(start As Date, [end] As Date, timeDistance As Integer)
            Dim s As dbiScheduleObject = Schedules.FirstOrDefault(Function(o) o.Visible)
            If s IsNot Nothing AndAlso [end] > start Then
                Dim units As Double = ([end] - start).Ticks / CellOf(s).Ticks
                Me.TimeDistance = Math.Max(1, CInt(Math.Floor((SchedRight - SchedLeft) / units)))
            Else
                Me.TimeDistance = timeDistance
            End If
            UpdateScrollBars()
            Dim x As Integer? = XOf(start)
            If x.HasValue Then SchedScrollValue = x.Value - SchedLeft + HOffset
            Invalidate()
        End Sub

        Public Sub ScrollToCell(node As dbiNodeItem, column As dbiColumnItem)
            Dim i As Integer = VisibleRows().IndexOf(node)
            If i < 0 Then Return
            If RowBounds().All(Function(r) r.Key IsNot node OrElse r.Value.Bottom > RowsBottom) Then VertScrollValue = i
            Dim c As Integer = Columns.IndexOf(column)
            If c >= 0 AndAlso _needL Then
                Dim left As Integer = ColumnLeft(c) + LOffset
                If left < LOffset OrElse left + column.Width > LOffset + ListWidth Then _lScroll.Value = Math.Min(left, ScrollMax(_lScroll))
            End If
        End Sub

        ''' <summary>Whether each scroll bar has something to scroll.</summary>
        Private _needV, _needH, _needL As Boolean

        ''' <summary>Whether the bottom strip holds a scroll bar (list or schedule, in any style but None).</summary>
        Private ReadOnly Property HBarShown As Boolean
            Get
                Return (_needH AndAlso SchedScrollViewType <> enumSchedScrollViewType.None) OrElse (_needL AndAlso ListScrollViewType <> enumListScrollViewType.None)
            End Get
        End Property

        ''' <summary>The strips of the Block style scroll bars.</summary>
        Friend Function ListBlockArea() As Rectangle
            Return New Rectangle(0, ViewSize.Height - _hScroll.Height, ListWidth, _hScroll.Height)
        End Function

        Friend Function SchedBlockArea() As Rectangle
            Return New Rectangle(SchedLeft, ViewSize.Height - _hScroll.Height, Math.Max(1, SchedRight - SchedLeft), _hScroll.Height)
        End Function

        Friend Function VertBlockArea() As Rectangle
            Return New Rectangle(ViewSize.Width - _vScroll.Width, RowsTop, _vScroll.Width, Math.Max(1, RowsBottom - RowsTop))
        End Function

        Friend Sub UpdateScrollBars()
            Dim rows As List(Of dbiNodeItem) = VisibleRows()
            Dim content As Integer = Segments().Sum(Function(sg) sg.Item3)
            Dim columnsW As Integer = Columns.Sum(Function(c) c.Width)
            Dim barH As Integer = _hScroll.Height
            _needL = columnsW > ListWidth
            _needH = content > ClientSize.Width - SchedLeft
            Dim total As Integer = rows.Sum(Function(r) RowHeight(r))
            _needV = total > RowsBottom - RowsTop
            _needH = content > SchedRight - SchedLeft
            _needV = total > RowsBottom - RowsTop
            _vScroll.Visible = _needV AndAlso VertScrollViewType = enumVertScrollViewType.Normal
            _hScroll.Visible = _needH AndAlso SchedScrollViewType = enumSchedScrollViewType.Normal
            ' the list's bar stands wherever the bottom strip is, disabled while the columns fit
            _lScroll.Visible = HBarShown AndAlso ListScrollViewType = enumListScrollViewType.Normal
            _lScroll.Enabled = _needL
            For Each bar In {Tuple.Create(CType(_vScroll, ScrollBar), VertScrollBackColor), Tuple.Create(CType(_hScroll, ScrollBar), SchedScrollBackColor), Tuple.Create(CType(_lScroll, ScrollBar), ListScrollBackColor)}
                If bar.Item2.IsEmpty Then bar.Item1.ResetBackColor() Else bar.Item1.BackColor = bar.Item2
            Next
            ' vertical: one step a row; the page is the rows that fit at the end
            Dim fit As Integer = 0, h As Integer = 0
            For i As Integer = rows.Count - 1 To 0 Step -1
                h += RowHeight(rows(i))
                If h > RowsBottom - RowsTop Then Exit For
                fit += 1
            Next
            Dim vLength As Integer = Math.Max(0, RowsBottom - RowsTop - VertScrollOffset)
            _vScroll.SetBounds(ClientSize.Width - _vScroll.Width, RowsTop + VertScrollOffset, _vScroll.Width, vLength)
            _vScroll.LargeChange = Math.Max(1, fit)
            _vScroll.Maximum = Math.Max(0, rows.Count - 1)
            If _vScroll.Value > ScrollMax(_vScroll) Then _vScroll.Value = ScrollMax(_vScroll)
            If _top > ScrollMax(_vScroll) OrElse Not _needV Then _top = _vScroll.Value
            Dim viewW As Integer = Math.Max(1, SchedRight - SchedLeft)
            _hScroll.SetBounds(SchedLeft + HorzScheduleScrollOffset, ClientSize.Height - barH, Math.Max(1, viewW - HorzScheduleScrollOffset), barH)
            If Not _needV Then _vScroll.Value = 0
            If Not _needH Then _hScroll.Value = 0
            _hScroll.LargeChange = viewW
            _hScroll.SmallChange = Math.Max(1, TimeDistance)
            _hScroll.Maximum = Math.Max(0, content - 1)
            If _hScroll.Value > ScrollMax(_hScroll) Then _hScroll.Value = ScrollMax(_hScroll)
            _lScroll.SetBounds(0, ClientSize.Height - barH, Math.Max(1, ListWidth), barH)
            _lScroll.LargeChange = Math.Max(1, ListWidth)
            _lScroll.Maximum = Math.Max(0, columnsW - 1)
            If _lScroll.Value > ScrollMax(_lScroll) Then _lScroll.Value = ScrollMax(_lScroll)
        End Sub
    End Class
End Namespace

Namespace Dbi.WinControl.Schedule
    ''' <summary>
    ''' The control's regular scroll bars, whose track shows their BackColor (Mono's theme draws
    ''' the track in its own colour): the track on either side of the thumb is filled over it.
    ''' The thumb is placed as Mono's scroll bar places it.
    ''' </summary>
    Friend Class TrackHScrollBar
        Inherits HScrollBar

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            PaintTrack(Me, e.Graphics, False)
        End Sub

        Friend Shared Sub PaintTrack(bar As ScrollBar, g As Graphics, vertical As Boolean)
            If bar.BackColor = SystemColors.Control Then Return
            Dim length As Integer = If(vertical, bar.Height, bar.Width)
            Dim button As Integer = Math.Min(length \ 2, If(vertical, SystemInformation.VerticalScrollBarArrowHeight, SystemInformation.HorizontalScrollBarArrowWidth))
            Dim track As Integer = length - 2 * button
            Dim range As Integer = bar.Maximum - bar.Minimum + 1
            Dim thumb As Integer = Math.Max(8, 1 + CInt(Math.Floor(track * bar.LargeChange / range)))
            Dim pos As Integer = button + If(range > bar.LargeChange, CInt(Math.Floor((bar.Value - bar.Minimum) * CSng(track - thumb) / (range - bar.LargeChange))), 0)
            Dim spans As New List(Of Tuple(Of Integer, Integer))
            If bar.Enabled AndAlso track >= thumb Then
                spans.Add(Tuple.Create(button, pos - 1))
                spans.Add(Tuple.Create(pos + thumb + 1, button + track))
            Else
                spans.Add(Tuple.Create(button, button + track))
            End If
            Using b As New SolidBrush(bar.BackColor)
                For Each span In spans.Where(Function(sp) sp.Item2 > sp.Item1)
                    g.FillRectangle(b, If(vertical, New Rectangle(0, span.Item1, bar.Width, span.Item2 - span.Item1), New Rectangle(span.Item1, 0, span.Item2 - span.Item1, bar.Height)))
                Next
            End Using
        End Sub
    End Class

    Friend Class TrackVScrollBar
        Inherits VScrollBar

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TrackHScrollBar.PaintTrack(Me, e.Graphics, True)
        End Sub
    End Class
End Namespace
