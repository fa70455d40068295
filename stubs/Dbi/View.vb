' Stand-in for the schedule control the parts are written against: its plain layout and paint.
' The list pane is on the left (title band, column header, one line a row), the schedules on the
' right (ruler in the bands above, then the same lines with their bars and links).
Imports System.Drawing.Drawing2D

Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Private WithEvents _vScroll As New VScrollBar With {.Visible = False}
        Private WithEvents _hScroll As New HScrollBar With {.Visible = False}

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
                Return If(_render Is Nothing, _vScroll.Value, _render.Item3)
            End Get
        End Property

        Private Sub InitView()
            Controls.Add(_vScroll)
            Controls.Add(_hScroll)
            ResizeRedraw = True
        End Sub

        Private Sub Scrolled(sender As Object, e As ScrollEventArgs) Handles _vScroll.Scroll, _hScroll.Scroll
            Invalidate()
        End Sub

        ' ---- layout ----

        Private ReadOnly Property TitleBand As Integer
            Get
                Return If(DisplayTitle, TitleHeight, 0)
            End Get
        End Property

        ''' <summary>Where the rows begin: below the title and the column header (room for a ruler at least).</summary>
        Friend ReadOnly Property RowsTop As Integer
            Get
                Return Math.Max(TitleBand + If(DisplayHeader, HeaderLineHeight, 0), 30)
            End Get
        End Property

        Friend ReadOnly Property SchedLeft As Integer
            Get
                Return ListWidth + SplitterBarWidth
            End Get
        End Property

        Friend ReadOnly Property SchedRight As Integer
            Get
                Return ViewSize.Width - If(_vScroll.Visible AndAlso _render Is Nothing, _vScroll.Width, 0)
            End Get
        End Property

        Friend ReadOnly Property RowsBottom As Integer
            Get
                Return ViewSize.Height - If(_hScroll.Visible AndAlso _render Is Nothing, _hScroll.Height, 0)
            End Get
        End Property

        Friend Function RowHeight(node As dbiNodeItem) As Integer
            Dim h As Integer = ListFont.Height + ItemHeightOffset + node.HeightOffset
            If node.BodyVisible AndAlso node.Body <> "" Then h += BodyFont.Height * node.Body.Split(ControlChars.Lf).Length
            Return Math.Max(h, 4)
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

        Friend Function RowAt(y As Integer) As dbiNodeItem
            For Each r In RowBounds()
                If y >= r.Value.Top AndAlso y < r.Value.Bottom Then Return r.Key
            Next
            Return Nothing
        End Function

        ''' <summary>How long one ruler unit is for a time type: an hour, or a day for the day scales.</summary>
        Friend Shared Function UnitOf(t As enumTimeType) As TimeSpan
            Select Case t
                Case enumTimeType.Day, enumTimeType.Week, enumTimeType.Month, enumTimeType.Year, enumTimeType.Day_TimeBar
                    Return TimeSpan.FromDays(1)
                Case Else
                    Return TimeSpan.FromHours(1)
            End Select
        End Function

        ''' <summary>The schedules shown, each with its left edge and width in unscrolled pixels.</summary>
        Friend Function Segments() As List(Of Tuple(Of dbiScheduleObject, Integer, Integer))
            Dim result As New List(Of Tuple(Of dbiScheduleObject, Integer, Integer))
            Dim x As Integer = 0
            For Each s As dbiScheduleObject In Schedules
                If Not s.Visible OrElse s.End <= s.Start Then Continue For
                Dim w As Integer = CInt((s.End - s.Start).Ticks / UnitOf(s.TimeType).Ticks * DistanceOf(s))
                result.Add(Tuple.Create(s, x, w))
                x += w
            Next
            Return result
        End Function

        ''' <summary>The x of a time on screen in the first schedule that holds it, or Nothing.</summary>
        Friend Function XOf(t As Date) As Integer?
            For Each seg In Segments()
                If t >= seg.Item1.Start AndAlso t <= seg.Item1.End Then Return SegX(seg, t)
            Next
            Return Nothing
        End Function

        Private Function SegX(seg As Tuple(Of dbiScheduleObject, Integer, Integer), t As Date) As Integer
            Dim s As dbiScheduleObject = seg.Item1
            Return SchedLeft - HOffset + seg.Item2 + CInt((t - s.Start).Ticks / UnitOf(s.TimeType).Ticks * DistanceOf(s))
        End Function

        ''' <summary>A bar's rectangle inside its row's rectangle, clipped to the schedule that holds its start.</summary>
        Friend Function BarRect(bar As dbiTimeBarItem, row As Rectangle) As Rectangle
            For Each seg In Segments()
                Dim s As dbiScheduleObject = seg.Item1
                If bar.End < s.Start OrElse bar.Start > s.End Then Continue For
                Dim x1 As Integer = SegX(seg, If(bar.Start < s.Start, s.Start, bar.Start))
                Dim x2 As Integer = SegX(seg, If(bar.End > s.End, s.End, bar.End))
                Dim pad As Integer = Math.Max(2, row.Height \ 6)
                Return New Rectangle(x1, row.Top + pad, Math.Max(x2 - x1, 1), row.Height - 2 * pad)
            Next
            Return Rectangle.Empty
        End Function

        Public Function DateTimeAt(x As Integer) As Date
            Dim segs = Segments()
            If segs.Count = 0 Then Return Date.MinValue
            Dim px As Integer = x - SchedLeft + HOffset
            Dim seg = segs.LastOrDefault(Function(sg) sg.Item2 <= px)
            If seg Is Nothing Then seg = segs(0)
            Dim s As dbiScheduleObject = seg.Item1
            Dim t As Date = s.Start.AddTicks(CLng((px - seg.Item2) / DistanceOf(s) * UnitOf(s.TimeType).Ticks))
            Return If(t > s.End, s.End, If(t < s.Start, s.Start, t))
        End Function

        ''' <summary>The bars under a point, topmost first.</summary>
        Public Function TimeBarsAt(pt As Point) As List(Of dbiTimeBarItem)
            Dim result As New List(Of dbiTimeBarItem)
            If pt.X < SchedLeft Then Return result
            For Each r In RowBounds()
                Dim row As dbiScheduleItem = TryCast(r.Key, dbiScheduleItem)
                If row Is Nothing OrElse Not r.Value.Contains(pt) Then Continue For
                For Each bar As dbiTimeBarItem In row.TimeBars.Reverse()
                    If bar.Visible AndAlso BarRect(bar, r.Value).Contains(pt) Then result.Add(bar)
                Next
            Next
            Return result
        End Function

        ''' <summary>The column whose cells lie under the point in the list pane, or Nothing.</summary>
        Public Function ColumnAt(pt As Point) As dbiColumnItem
            If pt.X < 0 OrElse pt.X >= ListWidth Then Return Nothing
            Dim x As Integer = 0
            For Each col As dbiColumnItem In Columns
                If pt.X >= x AndAlso pt.X < x + col.Width Then Return col
                x += col.Width
            Next
            Return Nothing
        End Function

        Friend Function ColumnLeft(index As Integer) As Integer
            Return Columns.Take(index).Sum(Function(c) c.Width)
        End Function

        ''' <summary>Fits the span into the visible schedule width and scrolls to its start.</summary>
        Public Sub SetView(start As Date, [end] As Date, timeDistance As Integer)
            Dim s As dbiScheduleObject = Schedules.FirstOrDefault(Function(o) o.Visible)
            If s IsNot Nothing AndAlso [end] > start Then
                Dim units As Double = ([end] - start).Ticks / UnitOf(s.TimeType).Ticks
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
            If RowBounds().All(Function(r) r.Key IsNot node) Then VertScrollValue = i
        End Sub

        Friend Sub UpdateScrollBars()
            Dim rows As List(Of dbiNodeItem) = VisibleRows()
            Dim room As Integer = ViewSize.Height - RowsTop
            Dim total As Integer = rows.Sum(Function(r) RowHeight(r))
            Dim content As Integer = Segments().Sum(Function(sg) sg.Item3)
            _hScroll.Visible = content > ViewSize.Width - SchedLeft
            _vScroll.Visible = total > room - If(_hScroll.Visible AndAlso _render Is Nothing, _hScroll.Height, 0)
            _hScroll.Visible = content > SchedRight - SchedLeft
            ' vertical: one step a row; the page is the rows that fit from the end
            Dim fit As Integer = 0, h As Integer = 0
            For i As Integer = rows.Count - 1 To 0 Step -1
                h += RowHeight(rows(i))
                If h > RowsBottom - RowsTop Then Exit For
                fit += 1
            Next
            _vScroll.SetBounds(ViewSize.Width - _vScroll.Width, RowsTop, _vScroll.Width, Math.Max(0, RowsBottom - RowsTop))
            _vScroll.LargeChange = Math.Max(1, fit)
            _vScroll.Maximum = Math.Max(0, rows.Count - 1)
            If _vScroll.Value > ScrollMax(_vScroll) Then _vScroll.Value = ScrollMax(_vScroll)
            Dim viewW As Integer = Math.Max(1, SchedRight - SchedLeft)
            _hScroll.SetBounds(SchedLeft, ViewSize.Height - _hScroll.Height, viewW, _hScroll.Height)
            _hScroll.LargeChange = viewW
            _hScroll.SmallChange = Math.Max(1, TimeDistance)
            _hScroll.Maximum = Math.Max(0, content - 1)
            If _hScroll.Value > ScrollMax(_hScroll) Then _hScroll.Value = ScrollMax(_hScroll)
        End Sub

        ' ---- paint ----

        Private Sub PaintView(g As Graphics)
            If _render Is Nothing Then UpdateScrollBars()
            g.Clear(If(ScheduleBackColor.IsEmpty, BackColor, ScheduleBackColor))
            If TextAntiAlias Then g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim rows = RowBounds()
            PaintRows(g, rows)
            PaintList(g, rows)
            PaintRuler(g)
            Using p As New SolidBrush(If(SplitterBarColor.IsEmpty, SystemColors.ControlDark, SplitterBarColor))
                g.FillRectangle(p, ListWidth, 0, SplitterBarWidth, ViewSize.Height)
            End Using
        End Sub

        Private Shared Sub Fill(g As Graphics, c As Color, r As Rectangle)
            If c.IsEmpty OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using b As New SolidBrush(c)
                g.FillRectangle(b, r)
            End Using
        End Sub

        Private Shared Sub Text(g As Graphics, s As String, f As Font, c As Color, r As Rectangle, Optional align As StringAlignment = StringAlignment.Near)
            Using b As New SolidBrush(If(c.IsEmpty, Color.Black, c)), sf As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                g.DrawString(s, f, b, r, sf)
            End Using
        End Sub

        Private Function Level(node As dbiNodeItem) As Integer
            Dim n As Integer = 0
            While node.Parent IsNot Nothing
                node = node.Parent
                n += 1
            End While
            Return n
        End Function

        Private Sub PaintList(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            Dim pane As New Rectangle(0, 0, ListWidth, ViewSize.Height)
            g.SetClip(pane)
            Fill(g, ListBackColor, New Rectangle(0, RowsTop, ListWidth, ViewSize.Height - RowsTop))
            If DisplayTitle Then
                Dim r As New Rectangle(0, 0, ListWidth, TitleHeight)
                PaintBackground(g, r, TitleBackColor, If(TitleBackColorTo.IsEmpty, TitleBackColor, TitleBackColorTo), TitleFillType)
                If TitleFillType = enumFillType.None Then Fill(g, TitleBackColor, r)
                Text(g, TitleText, TitleFont, TitleForeColor, r, StringAlignment.Center)
            End If
            If DisplayHeader Then
                Dim top As Integer = TitleBand
                Fill(g, HeaderBackColor, New Rectangle(0, top, ListWidth, HeaderLineHeight))
                Dim x As Integer = 0
                For Each col As dbiColumnItem In Columns
                    Dim r As New Rectangle(x, top, col.Width, HeaderLineHeight)
                    Text(g, col.Text, HeaderFont, HeaderForeColor, r)
                    g.DrawRectangle(SystemPens.ControlDark, r)
                    x += col.Width
                Next
            End If
            For Each row In rows
                PaintListRow(g, row.Key, row.Value)
            Next
            g.ResetClip()
        End Sub

        Private Sub PaintListRow(g As Graphics, node As dbiNodeItem, bounds As Rectangle)
            Dim r As New Rectangle(0, bounds.Top, ListWidth, bounds.Height)
            Dim fore As Color = ListForeColor
            Dim font As Font = If(TryCast(node, dbiScheduleItem)?.Font, ListFont)
            If node.Selected Then
                Fill(g, SelectedBackColor, r)
                fore = SelectedForeColor
            ElseIf node.Header Then
                Fill(g, ItemHeaderBackColor, r)
                fore = ItemHeaderForeColor
            End If
            Dim lineH As Integer = ListFont.Height + ItemHeightOffset + node.HeightOffset
            Dim indent As Integer = Level(node) * 16
            If node.Parent IsNot Nothing OrElse CType(node, dbiScheduleItem).Items.Count > 0 Then
                If CType(node, dbiScheduleItem).Items.Count > 0 Then
                    Dim box As New Rectangle(indent + 3, r.Top + (lineH - 9) \ 2, 9, 9)
                    g.DrawRectangle(SystemPens.ControlDarkDark, box)
                    g.DrawLine(SystemPens.ControlDarkDark, box.Left + 2, box.Top + 4, box.Right - 2, box.Top + 4)
                    If Not node.Expanded Then g.DrawLine(SystemPens.ControlDarkDark, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
                End If
                indent += 16
            End If
            If Columns.Count = 0 Then
                Text(g, node.Text, font, fore, New Rectangle(indent + 2, r.Top, r.Width - indent - 2, lineH))
            Else
                For i As Integer = 0 To Columns.Count - 1
                    Dim col As dbiColumnItem = Columns(i)
                    Dim cell As New Rectangle(ColumnLeft(i), r.Top, col.Width, lineH)
                    If i = 0 Then cell = New Rectangle(cell.Left + indent, cell.Top, cell.Width - indent, cell.Height)
                    If col.DataType = enumDataType.Bool Then
                        Dim box As New Rectangle(cell.Left + (cell.Width - 12) \ 2, cell.Top + (cell.Height - 12) \ 2, 12, 12)
                        ControlPaint.DrawCheckBox(g, box, If(node.GetCellChecked(i), ButtonState.Checked, ButtonState.Normal) Or If(col.Format.CheckBox = Dbi.enumCheckBox.Flat, ButtonState.Flat, ButtonState.Normal))
                    Else
                        Text(g, node.GetCellText(i), font, fore, New Rectangle(cell.Left + 2, cell.Top, cell.Width - 2, cell.Height))
                    End If
                Next
            End If
            If node.BodyVisible AndAlso node.Body <> "" Then
                Text(g, node.Body, BodyFont, BodyForeColor, New Rectangle(indent + BodyIndent + 2, r.Top + lineH, r.Width - indent, r.Height - lineH))
            End If
            If HorzGridLines Then g.DrawLine(SystemPens.ControlLight, 0, r.Bottom - 1, ListWidth, r.Bottom - 1)
        End Sub

        Private Sub PaintRuler(g As Graphics)
            Dim area As New Rectangle(SchedLeft, 0, Math.Max(0, SchedRight - SchedLeft), RowsTop)
            g.SetClip(area)
            Fill(g, RulerBackColor, area)
            Using pen As New Pen(If(RulerLineColor.IsEmpty, Color.Gray, RulerLineColor))
                For Each seg In Segments()
                    Dim s As dbiScheduleObject = seg.Item1
                    Dim unit As TimeSpan = UnitOf(s.TimeType)
                    Dim d As Integer = DistanceOf(s)
                    Dim step1 As Integer = Math.Max(1, CInt(Math.Ceiling(40 / d)))
                    Dim t As Date = s.Start
                    Dim n As Integer = 0
                    While t < s.End
                        Dim x As Integer = SegX(seg, t)
                        If x > SchedRight Then Exit While
                        If n Mod step1 = 0 AndAlso x + d * step1 >= SchedLeft Then
                            g.DrawLine(pen, x, RowsTop \ 2, x, RowsTop)
                            Dim label As String = If(unit.TotalDays >= 1, t.ToString("ddd d", Culture), t.ToString("HH:mm", Culture))
                            Text(g, label, RulerFont, RulerForeColor, New Rectangle(x + 2, RowsTop \ 2, d * step1 - 2, RowsTop \ 2))
                        End If
                        t = t.Add(unit)
                        n += 1
                    End While
                    Dim x0 As Integer = SegX(seg, s.Start)
                    g.DrawLine(pen, x0, 0, x0, RowsTop)
                    Text(g, s.Start.ToString(If(s.DateFormat, DateFormat), Culture), RulerTitleFont, RulerTitleForeColor, New Rectangle(x0 + 2, 0, seg.Item3 - 2, RowsTop \ 2))
                Next
                g.DrawLine(pen, SchedLeft, RowsTop - 1, SchedRight, RowsTop - 1)
            End Using
            g.ResetClip()
        End Sub

        Private Sub PaintRows(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            Dim area As New Rectangle(SchedLeft, RowsTop, Math.Max(0, SchedRight - SchedLeft), Math.Max(0, RowsBottom - RowsTop))
            g.SetClip(area)
            Dim segs = Segments()
            Dim index As Integer = VFirst
            For Each row In rows
                Dim r As Rectangle = row.Value
                For Each seg In segs
                    Dim s As dbiScheduleObject = seg.Item1
                    Dim band As New Rectangle(SegX(seg, s.Start), r.Top, seg.Item3, r.Height)
                    Dim back As Color = s.BackColor
                    If s.AlternateColor OrElse AlternateColor Then back = If(index Mod 2 = 0, If(s.AltColorEven.IsEmpty, SchedAltColorEven, s.AltColorEven), If(s.AltColorOdd.IsEmpty, SchedAltColorOdd, s.AltColorOdd))
                    If row.Key.Header AndAlso Not s.HeaderColor.IsEmpty Then back = s.HeaderColor
                    If row.Key.Selected Then back = If(s.SelectedBackColor.IsEmpty, back, s.SelectedBackColor)
                    Fill(g, back, band)
                Next
                Dim item As dbiScheduleItem = TryCast(row.Key, dbiScheduleItem)
                Dim grid As Color = If(item Is Nothing OrElse item.HorzGridColor.IsEmpty, HorzGridColor, item.HorzGridColor)
                If HorzGridLines OrElse (item IsNot Nothing AndAlso Not item.HorzGridColor.IsEmpty) Then
                    Using p As New Pen(If(grid.IsEmpty, Color.LightGray, grid), If(item Is Nothing, 1, item.HorzGridWidth))
                        g.DrawLine(p, SchedLeft, r.Bottom - 1, SchedRight, r.Bottom - 1)
                    End Using
                End If
                If item IsNot Nothing Then
                    For Each bar As dbiTimeBarItem In item.TimeBars
                        If bar.Visible Then PaintBar(g, bar, BarRect(bar, r))
                    Next
                End If
                index += 1
            Next
            PaintLinks(g, rows)
            g.ResetClip()
        End Sub

        Private Function StyleOf(bar As dbiTimeBarItem) As dbiTimeBarStyle
            Return If(bar.Style >= 0 AndAlso bar.Style < TimeBarStyles.Count, TimeBarStyles(bar.Style), Nothing)
        End Function

        Private Sub PaintBar(g As Graphics, bar As dbiTimeBarItem, r As Rectangle)
            If r.IsEmpty Then Return
            Dim st As dbiTimeBarStyle = StyleOf(bar)
            Dim back As Color = If(bar.IsSelected, BarSelectBackColor, If(Not bar.BackColor.IsEmpty, bar.BackColor, If(st IsNot Nothing AndAlso Not st.BackColor.IsEmpty, st.BackColor, TimeBarBackColor)))
            Dim fore As Color = If(bar.IsSelected, BarSelectForeColor, If(st IsNot Nothing AndAlso Not st.ForeColor.IsEmpty, st.ForeColor, TimeBarForeColor))
            Fill(g, If(back.IsEmpty, Color.SteelBlue, back), r)
            Using p As New Pen(If(bar.IsSelected, BarSelectBorderColor, If(bar.BorderColor.IsEmpty, TimeBarBorderColor, bar.BorderColor)))
                g.DrawRectangle(p, r)
            End Using
            Text(g, bar.Text, If(bar.Font, TimeBarFont), fore, r)
        End Sub

        Private Sub PaintLinks(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            For Each link As dbiLinkItem In Links
                Dim a As Rectangle = FindBar(link.TimeBarFrom, rows), b As Rectangle = FindBar(link.TimeBarTo, rows)
                If a.IsEmpty OrElse b.IsEmpty Then Continue For
                Using p As New Pen(If(link.LineColor.IsEmpty, LinkLineColor, link.LineColor), link.LineThickness) With {.DashStyle = link.LineStyle, .CustomEndCap = New AdjustableArrowCap(4, 4)}
                    Dim fromX As Integer = If(link.LinkDirection = dbiLinkItem.enumLinkDirection.StartToEnd OrElse link.LinkDirection = dbiLinkItem.enumLinkDirection.StartToStart, a.Left, a.Right)
                    Dim toX As Integer = If(link.LinkDirection = dbiLinkItem.enumLinkDirection.EndToEnd OrElse link.LinkDirection = dbiLinkItem.enumLinkDirection.StartToEnd, b.Right, b.Left)
                    g.DrawLines(p, {New Point(fromX, a.Top + a.Height \ 2), New Point(toX, a.Top + a.Height \ 2), New Point(toX, If(b.Top > a.Top, b.Top, b.Bottom))})
                End Using
            Next
        End Sub

        Private Function FindBar(bar As dbiTimeBarItem, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle))) As Rectangle
            If bar Is Nothing OrElse Not bar.Visible Then Return Rectangle.Empty
            For Each row In rows
                Dim item As dbiScheduleItem = TryCast(row.Key, dbiScheduleItem)
                If item IsNot Nothing AndAlso item.TimeBars.Contains(bar) Then Return BarRect(bar, row.Value)
            Next
            Return Rectangle.Empty
        End Function
    End Class
End Namespace
