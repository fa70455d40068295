' Stand-in for the schedule control the parts are written against: its plain paint, computed
' from what it holds, in the colours the parts set.
Imports System.Drawing.Drawing2D

Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Private Sub PaintView(g As Graphics)
            If _render Is Nothing Then UpdateScrollBars()
            RaiseEvent BeforePaint(Me, New BeforePaintEventArgs)
            g.Clear(If(ScheduleBackColor.IsEmpty, BackColor, ScheduleBackColor))
            If TextAntiAlias Then g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim rows = RowBounds()
            PaintRows(g, rows)
            PaintList(g, rows)
            PaintRuler(g)
            PaintGuideImages(g)
            If HeaderLine Then
                RaiseEvent UserDrawnHeader(Me, New UserDrawnHeaderEventArgs With {.Graphics = g, .ListArea = True, .Rect = New Rectangle(0, 0, ListWidth, TopBand)})
                RaiseEvent UserDrawnHeader(Me, New UserDrawnHeaderEventArgs With {.Graphics = g, .ListArea = False, .Rect = New Rectangle(SchedLeft, 0, SchedRight - SchedLeft, TopBand)})
            End If
            If FooterLine Then PaintFooter(g)
            Fill(g, If(SplitterBarColor.IsEmpty, SystemColors.ControlDark, SplitterBarColor), New Rectangle(ListWidth, 0, SplitterBarWidth, ViewSize.Height))
            If _render Is Nothing Then
                PaintScrollAreas(g)
                PaintOverlay(g)
            End If
        End Sub

        ''' <summary>The footer band: the list part, then one schedule part a schedule, clipped to what is shown.</summary>
        Private Sub PaintFooter(g As Graphics)
            Dim top As Integer = RowsBottom
            RaiseEvent UserDrawnFooter(Me, New UserDrawnFooterEventArgs With {.Graphics = g, .ListArea = True, .Rect = New Rectangle(0, top, ListWidth, FootBand)})
            g.SetClip(New Rectangle(SchedLeft, top, Math.Max(0, SchedRight - SchedLeft), FootBand))
            For Each seg In Segments()
                RaiseEvent UserDrawnFooter(Me, New UserDrawnFooterEventArgs With {.Graphics = g, .ListArea = False, .LineStart = seg.Item1.Start, .Rect = New Rectangle(SegX(seg, seg.Item1.Start), top, seg.Item3, FootBand)})
            Next
            g.ResetClip()
        End Sub

        ''' <summary>
        ''' The scroll bar strips: Block ones are drawn here (the part may draw over them), and the
        ''' reserved gaps of the Normal schedule bars are reported every time.
        ''' </summary>
        Private Sub PaintScrollAreas(g As Graphics)
            If HBarShown AndAlso ListScrollViewType = enumListScrollViewType.Block Then
                Dim r As Rectangle = ListBlockArea()
                Fill(g, If(ListScrollBackColor.IsEmpty, SystemColors.ControlLight, ListScrollBackColor), r)
                RaiseEvent UserDrawnListScrollArea(Me, New UserDrawnListScrollAreaEventArgs With {.Graphics = g, .Rect = r})
                DrawThumb(g, r, _lScroll, True)
            End If
            If _needH AndAlso SchedScrollViewType = enumSchedScrollViewType.Block Then
                Dim r As Rectangle = SchedBlockArea()
                Fill(g, If(SchedScrollBackColor.IsEmpty, SystemColors.ControlLight, SchedScrollBackColor), r)
                RaiseEvent UserDrawnSchedScrollArea(Me, New UserDrawnSchedScrollAreaEventArgs With {.Graphics = g, .Rect = r})
                DrawThumb(g, r, _hScroll, True)
            End If
            If _needV AndAlso VertScrollViewType = enumVertScrollViewType.Block Then
                Dim r As Rectangle = VertBlockArea()
                Fill(g, If(VertScrollBackColor.IsEmpty, SystemColors.ControlLight, VertScrollBackColor), r)
                RaiseEvent UserDrawnVerticalScrollArea(Me, New UserDrawnVerticalScrollAreaEventArgs With {.Graphics = g, .Rect = r})
                DrawThumb(g, r, _vScroll, False)
            End If
            Dim barW As Integer = _vScroll.Width, barH As Integer = _hScroll.Height
            If HBarShown AndAlso _needV AndAlso VertScrollViewType <> enumVertScrollViewType.None Then Fill(g, If(CornerColor.IsEmpty, SystemColors.Control, CornerColor), New Rectangle(SchedRight, ViewSize.Height - barH, ViewSize.Width - SchedRight, barH))
            If SchedScrollViewType = enumSchedScrollViewType.Normal Then
                Dim length As Integer = If(_needH, Math.Min(HorzScheduleScrollOffset, SchedRight - SchedLeft), 0)
                RaiseEvent ScheduleScrollBarsOffsetArea(Me, New ScheduleScrollBarsOffsetAreaEventArgs With {.ScrollBar = enumScrollBarType.Horizontal, .Length = length, .Area = New Rectangle(SchedLeft, ViewSize.Height - barH, length, barH)})
            End If
            If VertScrollViewType = enumVertScrollViewType.Normal Then
                Dim length As Integer = If(_needV, Math.Min(VertScrollOffset, RowsBottom - RowsTop), 0)
                RaiseEvent ScheduleScrollBarsOffsetArea(Me, New ScheduleScrollBarsOffsetAreaEventArgs With {.ScrollBar = enumScrollBarType.Vertical, .Length = length, .Area = New Rectangle(ViewSize.Width - barW, RowsTop, barW, length)})
            End If
        End Sub

        ''' <summary>The block of a Block style scroll bar: where its value lies in its range.</summary>
        Friend Shared Function ThumbRect(area As Rectangle, bar As ScrollBar, horizontal As Boolean) As Rectangle
            Dim range As Integer = Math.Max(1, bar.Maximum - bar.Minimum + 1)
            Dim full As Integer = If(horizontal, area.Width, area.Height)
            Dim size As Integer = Math.Max(10, full * Math.Min(bar.LargeChange, range) \ range)
            Dim pos As Integer = CInt((full - size) * (bar.Value / Math.Max(1, ScrollMax(bar))))
            Return If(horizontal, New Rectangle(area.Left + pos, area.Top + 2, size, area.Height - 4), New Rectangle(area.Left + 2, area.Top + pos, area.Width - 4, size))
        End Function

        Private Shared Sub DrawThumb(g As Graphics, area As Rectangle, bar As ScrollBar, horizontal As Boolean)
            Fill(g, SystemColors.ControlDark, ThumbRect(area, bar, horizontal))
        End Sub

        Private Shared Sub Fill(g As Graphics, c As Color, r As Rectangle)
            If c.IsEmpty OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using b As New SolidBrush(c)
                g.FillRectangle(b, r)
            End Using
        End Sub

        Private Shared Sub DrawText(g As Graphics, s As String, f As Font, c As Color, r As Rectangle, Optional align As StringAlignment = StringAlignment.Near, Optional wrap As Boolean = False)
            If String.IsNullOrEmpty(s) OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using b As New SolidBrush(If(c.IsEmpty, Color.Black, c)), sf As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                If Not wrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                g.DrawString(s, f, b, r, sf)
            End Using
        End Sub

        Private Shared Function Align(a As enumAlignment) As StringAlignment
            Return If(a = enumAlignment.MiddleCenter, StringAlignment.Center, If(a = enumAlignment.MiddleRight, StringAlignment.Far, StringAlignment.Near))
        End Function

        Private Sub DrawImage(g As Graphics, index As Integer, r As Rectangle, a As enumAlignment)
            If ImageList Is Nothing OrElse index < 0 OrElse index >= ImageList.Images.Count Then Return
            Dim img As Image = ImageList.Images(index)
            Dim x As Integer = If(a = enumAlignment.MiddleCenter, r.Left + (r.Width - img.Width) \ 2, If(a = enumAlignment.MiddleRight, r.Right - img.Width - 2, r.Left + 2))
            g.DrawImage(img, x, r.Top + (r.Height - img.Height) \ 2)
        End Sub

        ' ---- list pane ----

        Private Sub PaintList(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            g.SetClip(New Rectangle(0, 0, ListWidth, ViewSize.Height))
            Fill(g, ListBackColor, New Rectangle(0, RowsTop, ListWidth, ViewSize.Height - RowsTop))
            If DisplayTitle Then
                Dim r As New Rectangle(0, TopBand, ListWidth, TitleHeight)
                If TitleFillType = enumFillType.None Then Fill(g, TitleBackColor, r) Else PaintBackground(g, r, TitleBackColor, If(TitleBackColorTo.IsEmpty, TitleBackColor, TitleBackColorTo), TitleFillType)
                Dim e As New UserDrawnTitleEventArgs With {.Graphics = g, .Rect = r, .PaintTitle = True}
                RaiseEvent UserDrawnTitle(Me, e)
                If e.PaintTitle Then DrawText(g, TitleText, TitleFont, TitleForeColor, r, TitleAlignment())
            End If
            If DisplayHeader Then PaintColumnHeader(g)
            Dim index As Integer = VFirst
            For Each row In rows
                PaintListRow(g, row.Key, row.Value, index)
                index += 1
            Next
            g.ResetClip()
        End Sub

        Private Sub PaintColumnHeader(g As Graphics)
            Dim band As New Rectangle(0, TopBand + TitleBand, ListWidth, HeaderLineHeight)
            If HeaderFillType = enumFillType.None Then Fill(g, HeaderBackColor, band) Else PaintBackground(g, band, HeaderBackColor, If(HeaderBackColorTo.IsEmpty, HeaderBackColor, HeaderBackColorTo), HeaderFillType)
            For i As Integer = 0 To Columns.Count - 1
                Dim col As dbiColumnItem = Columns(i)
                Dim r As New Rectangle(ColumnLeft(i), band.Top, ColumnWidth(i), band.Height)
                If i = _headerDown Then Fill(g, HeaderDownColor, r) Else If i = _headerOver Then Fill(g, HeaderOverColor, r)
                Dim e As New UserDrawnColumnHeaderEventArgs With {.Graphics = g, .Rect = r, .ColumnIndex = i, .ColumnItem = col, .PaintHeader = True}
                RaiseEvent UserDrawnColumnHeader(Me, e)
                Dim beside As Boolean = HeaderTextImageRelation = TextImageRelation.TextBeforeImage OrElse HeaderTextImageRelation = TextImageRelation.ImageBeforeText
                If e.PaintHeader AndAlso beside AndAlso col.Text <> "" AndAlso ImageList IsNot Nothing AndAlso col.ImageIndex >= 0 AndAlso col.ImageIndex < ImageList.Images.Count Then
                    ' text and image side by side in HeaderTextImageRelation's order, the pair placed by TextAlign
                    Dim iw As Integer = ImageList.Images(col.ImageIndex).Width + 4
                    Dim tw As Integer = Math.Min(CInt(Math.Ceiling(g.MeasureString(col.Text, HeaderFont).Width)), Math.Max(0, r.Width - 4 - iw))
                    Dim spare As Integer = r.Width - 4 - tw - iw
                    Dim pair As New Rectangle(r.Left + 2 + If(col.TextAlign = enumAlignment.MiddleRight, spare, If(col.TextAlign = enumAlignment.MiddleCenter, spare \ 2, 0)), r.Top, tw + iw, r.Height)
                    Dim textFirst As Boolean = HeaderTextImageRelation = TextImageRelation.TextBeforeImage
                    DrawImage(g, col.ImageIndex, pair, If(textFirst, enumAlignment.MiddleRight, enumAlignment.MiddleLeft))
                    DrawText(g, col.Text, HeaderFont, HeaderForeColor, New Rectangle(If(textFirst, pair.Left, pair.Left + iw), r.Top, tw, r.Height), StringAlignment.Near, True)
                ElseIf e.PaintHeader Then
                    DrawImage(g, col.ImageIndex, r, col.ImageAlign)
                    DrawText(g, col.Text, HeaderFont, HeaderForeColor, New Rectangle(r.Left + 2, r.Top, r.Width - 4, r.Height), Align(col.TextAlign), True)
                End If
                g.DrawRectangle(SystemPens.ControlDark, r)
            Next
        End Sub

        ''' <summary>A row's back colour in the list: header rows, alternate colours, or the list's own.</summary>
        Private Function ListRowColor(node As dbiNodeItem, index As Integer) As Color
            If node.Header Then Return ItemHeaderBackColor
            If AlternateColor Then Return If(index Mod 2 = 0, AltColorEven, AltColorOdd)
            Return ListBackColor
        End Function

        ''' <summary>How a check box cell is drawn: its state, flat in the Flat style.</summary>
        Friend Function CheckState(node As dbiNodeItem, index As Integer) As ButtonState
            Return If(node.GetCellChecked(index), ButtonState.Checked, ButtonState.Normal) Or If(Columns(index).Format.CheckBox = Dbi.enumCheckBox.Flat, ButtonState.Flat, ButtonState.Normal)
        End Function

        Private Sub PaintListRow(g As Graphics, node As dbiNodeItem, bounds As Rectangle, index As Integer)
            Dim r As New Rectangle(0, bounds.Top, ListWidth, bounds.Height)
            Dim fore As Color = If(node.Header, ItemHeaderForeColor, ListForeColor)
            Dim font As Font = If(TryCast(node, dbiScheduleItem)?.Font, If(node.Selected AndAlso SelectedFont IsNot Nothing, SelectedFont, ListFont))
            Dim selBack As Color = If(Focused OrElse InactiveBackColor.IsEmpty, SelectedBackColor, InactiveBackColor)
            Dim selFore As Color = If(Focused OrElse InactiveForeColor.IsEmpty, SelectedForeColor, InactiveForeColor)
            Fill(g, If(node.Selected AndAlso Not selBack.IsEmpty, selBack, ListRowColor(node, index)), r)
            If node.Selected AndAlso Not selFore.IsEmpty Then fore = selFore
            Dim e As New UserDrawnNodeEventArgs With {.Graphics = g, .Rect = r, .NodeItem = node, .Item = TryCast(node, dbiScheduleItem), .PaintNode = True}
            RaiseEvent UserDrawnNode(Me, e)
            If Not e.PaintNode Then Return
            PaintGlyph(g, node, GlyphRect(node, bounds))
            If Columns.Count = 0 OrElse node.Header Then
                Dim first As Rectangle = CellRect(node, 0, bounds)
                DrawText(g, node.Text, font, fore, Inset(Rectangle.FromLTRB(first.Left, first.Top, ListWidth, first.Bottom)))
            Else
                For i As Integer = 0 To Columns.Count - 1
                    Dim col As dbiColumnItem = Columns(i)
                    Dim cell As Rectangle = CellRect(node, i, bounds)
                    Dim column As Integer = i
                    Dim format As dbiCellFormat = TryCast(node, dbiScheduleItem)?.CellFormat.FirstOrDefault(Function(c) c.Column = column)
                    If format IsNot Nothing Then DrawImage(g, format.ImageIndex, cell, format.ImageAlign)
                    Dim ce As New UserDrawnCellEventArgs With {.Graphics = g, .Rect = cell, .ColumnIndex = i, .NodeItem = node, .PaintCell = True}
                    RaiseEvent UserDrawnCell(Me, ce)
                    If Not ce.PaintCell Then Continue For
                    Select Case col.DataType
                        Case enumDataType.Bool
                            ControlPaint.DrawCheckBox(g, New Rectangle(cell.Left + (cell.Width - 13) \ 2, cell.Top + (cell.Height - 13) \ 2, 13, 13), CheckState(node, i))
                        Case enumDataType.Date
                            DrawText(g, CellDate(node.GetCellText(i)), font, fore, Inset(cell), Align(col.TextAlign))
                        Case Else
                            DrawText(g, node.GetCellText(i), font, fore, Inset(cell), Align(col.TextAlign))
                    End Select
                    If VertGridLines Then g.DrawLine(SystemPens.ControlLight, cell.Right - 1, r.Top, cell.Right - 1, r.Bottom)
                Next
            End If
            If ShowsBody(node) Then
                Using b As New SolidBrush(If(BodyForeColor.IsEmpty, Color.Black, BodyForeColor))
                    g.DrawString(node.Body, BodyFont, b, NotesRect(node, r.Top))
                End Using
            End If
            If HorzGridLines Then g.DrawLine(SystemPens.ControlLight, 0, r.Bottom - 1, ListWidth, r.Bottom - 1)
        End Sub

        Private Shared Function Inset(r As Rectangle) As Rectangle
            Return New Rectangle(r.Left + 2, r.Top, Math.Max(0, r.Width - 4), r.Height)
        End Function

        ''' <summary>A Date cell's text in DateFormat; text that is no date stays as it is.</summary>
        Private Function CellDate(text As String) As String
            Dim d As Date
            If Date.TryParse(text, d) Then Return d.ToString(DateFormat, Culture)
            Return text
        End Function

        Private Sub PaintGlyph(g As Graphics, node As dbiNodeItem, box As Rectangle)
            If box.IsEmpty Then Return
            Dim pen As Pen = SystemPens.ControlDarkDark
            Select Case PlusMinusStyle
                Case enumPlusMinusStyle.Triangle
                    Dim pts() As Point = If(node.Expanded,
                        {New Point(box.Left, box.Top + 2), New Point(box.Right, box.Top + 2), New Point(box.Left + 4, box.Bottom - 1)},
                        {New Point(box.Left + 2, box.Top), New Point(box.Left + 2, box.Bottom), New Point(box.Right - 1, box.Top + 4)})
                    g.FillPolygon(SystemBrushes.ControlDarkDark, pts)
                    Return
                Case enumPlusMinusStyle.ButtonVista
                    Fill(g, SystemColors.ControlLight, box)
                Case enumPlusMinusStyle.ButtonFlat
                    Fill(g, SystemColors.Window, box)
            End Select
            g.DrawRectangle(pen, box)
            g.DrawLine(pen, box.Left + 2, box.Top + 4, box.Right - 2, box.Top + 4)
            If Not node.Expanded Then g.DrawLine(pen, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
        End Sub

        ' ---- ruler ----

        ''' <summary>The time after t by one ruler label: an hour, a day, a week, a month or a quarter.</summary>
        Friend Function NextLabel(s As dbiScheduleObject, t As Date) As Date
            Select Case s.TimeType
                Case enumTimeType.Year
                    Select Case s.YearFormat
                        Case dbiScheduleObject.enumYearFormat.Weeks : Return t.AddDays(7)
                        Case dbiScheduleObject.enumYearFormat.Quarters : Return New Date(t.Year, ((t.Month - 1) \ 3) * 3 + 1, 1).AddMonths(3)
                        Case Else : Return New Date(t.Year, t.Month, 1).AddMonths(1)
                    End Select
                Case enumTimeType.Month
                    Return If(s.MonthFormat = dbiScheduleObject.enumMonthFormat.Weeks, t.Date.AddDays(7), t.Date.AddDays(1))
                Case Else
                    Dim unit As TimeSpan = CellOf(s)
                    Return New Date(t.Ticks - t.Ticks Mod unit.Ticks).Add(unit)
            End Select
        End Function

        ''' <summary>A ruler label's number (hour, day, week, month or quarter) and its default text.</summary>
        Friend Function LabelOf(s As dbiScheduleObject, t As Date) As Tuple(Of Integer, String)
            Select Case s.TimeType
                Case enumTimeType.Year
                    Select Case s.YearFormat
                        Case dbiScheduleObject.enumYearFormat.Weeks
                            Dim week As Integer = Culture.Calendar.GetWeekOfYear(t, Culture.DateTimeFormat.CalendarWeekRule, Culture.DateTimeFormat.FirstDayOfWeek)
                            Return Tuple.Create(week, week.ToString())
                        Case dbiScheduleObject.enumYearFormat.Quarters
                            Dim q As Integer = (t.Month - 1) \ 3 + 1
                            Return Tuple.Create(q, "Q" & q)
                        Case Else
                            Return Tuple.Create(t.Month, t.ToString("MMM", Culture))
                    End Select
                Case enumTimeType.Month
                    Return Tuple.Create(t.Day, t.Day.ToString())
                Case Else
                    If CellOf(s).TotalDays >= 1 Then Return Tuple.Create(t.Day, t.ToString(If(s.DisplayDays, "dddd d", "ddd d"), Culture))
                    Return Tuple.Create(t.Hour, t.ToString(If(s.TimeFormat, "HH:mm"), Culture))
            End Select
        End Function

        ''' <summary>The start of the date band segment after t: a day on hour scales, a week on day scales, else a month.</summary>
        Friend Function NextSegment(s As dbiScheduleObject, t As Date) As Date
            If CellOf(s).TotalDays < 1 Then Return t.Date.AddDays(1)
            If s.TimeType = enumTimeType.Month OrElse s.TimeType = enumTimeType.Year Then Return New Date(t.Year, t.Month, 1).AddMonths(1)
            Return t.Date.AddDays(7 - ((t.DayOfWeek - Culture.DateTimeFormat.FirstDayOfWeek + 7) Mod 7))
        End Function

        Private Function TitleAlignment() As StringAlignment
            Return If(TitleAlign.ToString().EndsWith("Left"), StringAlignment.Near, If(TitleAlign.ToString().EndsWith("Right"), StringAlignment.Far, StringAlignment.Center))
        End Function

        ''' <summary>The value labels the last paint drew in the ruler: where, what and how aligned.</summary>
        Friend _labels As New List(Of Tuple(Of Rectangle, String, StringAlignment))

        Private Sub PaintRuler(g As Graphics)
            If _render Is Nothing Then _labels.Clear()
            Dim top As Integer = TopBand, h As Integer = RowsTop - TopBand
            Dim area As New Rectangle(SchedLeft, top, Math.Max(0, SchedRight - SchedLeft), h)
            g.SetClip(area)
            If RulerFillType = enumFillType.None Then Fill(g, RulerBackColor, area) Else PaintBackground(g, area, RulerBackColor, If(RulerBackColorTo.IsEmpty, RulerBackColor, RulerBackColorTo), RulerFillType)
            Dim segment As Integer = 0
            Using pen As New Pen(If(RulerLineColor.IsEmpty, Color.Gray, RulerLineColor))
                For Each seg In Segments()
                    Dim s As dbiScheduleObject = seg.Item1
                    Dim block As New Rectangle(SegX(seg, s.Start), top, seg.Item3, h)
                    Dim half As Integer = h \ 2
                    If Not s.RulerBackColor.IsEmpty Then Fill(g, s.RulerBackColor, block)
                    Dim dateBand As New Rectangle(block.Left, top, block.Width, half)
                    If RulerTitleFillType = enumFillType.None Then Fill(g, RulerTitleBackColor, dateBand) Else If Not RulerTitleBackColor.IsEmpty Then PaintBackground(g, dateBand, RulerTitleBackColor, If(RulerTitleBackColorTo.IsEmpty, RulerTitleBackColor, RulerTitleBackColorTo), RulerTitleFillType)
                    RaiseEvent UserDrawnRuler(Me, New UserDrawnRulerEventArgs With {.Graphics = g, .Rect = block, .FirstDraw = True})
                    ' the date band: one segment a day, week or month
                    Dim t As Date = s.Start
                    While t < EndOf(s)
                        Dim [next] As Date = NextSegment(s, t)
                        If [next] > EndOf(s) Then [next] = EndOf(s)
                        Dim r As New Rectangle(SegX(seg, t), top, SegX(seg, [next]) - SegX(seg, t), half)
                        If r.Right >= SchedLeft AndAlso r.Left <= SchedRight Then
                            Dim text As String = t.ToString(If(s.DateFormat, DateFormat), Culture)
                            If s.DisplayDays AndAlso CellOf(s).TotalDays < 1 Then text = t.ToString("dddd", Culture) & " " & text
                            Dim fore As Color = RulerTitleForeColor
                            If s.DisplayUserDrawnRulerSegments Then
                                Dim e As New UserDrawnRulerSegmentEventArgs With {.Graphics = g, .Rect = r, .Segment = segment, .DateTime = t, .Text = text, .ForeColor = fore}
                                RaiseEvent UserDrawnRulerSegment(Me, e)
                                text = e.Text : fore = e.ForeColor
                                segment += 1
                            Else
                                Dim e As New UserDrawnRulerTitleEventArgs With {.DateTime = t, .Text = text}
                                RaiseEvent UserDrawnRulerTitle(Me, e)
                                text = e.Text
                            End If
                            DrawText(g, text, RulerTitleFont, fore, New Rectangle(r.Left + 2, r.Top, r.Width - 2, r.Height))
                            g.DrawLine(pen, r.Left, r.Top, r.Left, r.Bottom)
                        End If
                        t = [next]
                    End While
                    ' the value labels with their divisions
                    Dim font As Font = If(s.RulerFont, RulerFont)
                    t = s.Start
                    While t < EndOf(s)
                        Dim [next] As Date = NextLabel(s, t)
                        If [next] > EndOf(s) Then [next] = EndOf(s)
                        Dim x1 As Integer = SegX(seg, t), x2 As Integer = SegX(seg, [next])
                        If x1 > SchedRight Then Exit While
                        If x2 >= SchedLeft Then
                            g.DrawLine(pen, x1, top + half, x1, top + h)
                            For d As Integer = 1 To s.RulerDivisions - 1
                                Dim xd As Integer = x1 + (x2 - x1) * d \ s.RulerDivisions
                                g.DrawLine(pen, xd, top + h - If(s.LineMaxSize > 0, s.LineMaxSize, 4), xd, top + h)
                            Next
                            Dim label = LabelOf(s, t)
                            Dim e As New ValuePointEventArgs With {.Value = label.Item1, .Text = label.Item2, .Font = font, .ForeColor = RulerForeColor}
                            RaiseEvent ValuePoint(Me, e)
                            Dim cell As New Rectangle(x1 + 1, top + half, Math.Max(1, x2 - x1 - 2), h - half)
                            Dim align As StringAlignment = StringAlignment.Center
                            Select Case s.RulerAlign
                                Case dbiScheduleObject.enumRulerAlign.Left : align = StringAlignment.Near
                                Case dbiScheduleObject.enumRulerAlign.Right : align = StringAlignment.Far
                                Case dbiScheduleObject.enumRulerAlign.Over : cell = New Rectangle(x1 - cell.Width \ 2, cell.Top, cell.Width, cell.Height)
                            End Select
                            DrawText(g, e.Text, e.Font, e.ForeColor, cell, align)
                            If _render Is Nothing Then _labels.Add(Tuple.Create(cell, e.Text, align))
                        End If
                        t = [next]
                    End While
                    g.DrawLine(pen, block.Left, top, block.Left, top + h)
                    RaiseEvent UserDrawnRuler(Me, New UserDrawnRulerEventArgs With {.Graphics = g, .Rect = block, .FirstDraw = False})
                Next
                g.DrawLine(pen, SchedLeft, RowsTop - 1, SchedRight, RowsTop - 1)
            End Using
            Dim guide As Rectangle = RulerGuide()
            If Not guide.IsEmpty Then
                Using b As New SolidBrush(Color.FromArgb(128, RulerSelectColor))
                    g.FillRectangle(b, guide)
                End Using
            End If
            g.ResetClip()
        End Sub

        ''' <summary>The ruler guide: the span of the selected bar in the ruler, below RulerSelectOffset; none without RulerSelectColor.</summary>
        Friend Function RulerGuide() As Rectangle
            If RulerSelectColor.IsEmpty Then Return Rectangle.Empty
            Dim bar As dbiTimeBarItem = If(_ghosts.Count > 0, Nothing, SelectedTimeBars.FirstOrDefault())
            Dim a As Date = If(bar Is Nothing, If(_ghosts.Count > 0, _ghosts(0).NewStart, Nothing), bar.Start)
            Dim b As Date = If(bar Is Nothing, If(_ghosts.Count > 0, _ghosts(0).NewEnd, Nothing), bar.End)
            Dim x1 As Integer? = XOf(a), x2 As Integer? = XOf(b)
            If Not x1.HasValue OrElse Not x2.HasValue Then Return Rectangle.Empty
            Dim top As Integer = TopBand + Math.Min(RulerSelectOffset, RowsTop - TopBand - 1)
            Return New Rectangle(x1.Value, top, Math.Max(1, x2.Value - x1.Value), RowsTop - top)
        End Function

        ' ---- schedule area ----

        ''' <summary>A row's band colour in one schedule: selected, header, the schedule's alternate colours while its AlternateColor is on (the control's alternates the list) or its own.</summary>
        Friend Function BandColor(s As dbiScheduleObject, node As dbiNodeItem, index As Integer) As Color
            If node.Selected AndAlso Not s.SelectedBackColor.IsEmpty Then Return s.SelectedBackColor
            If node.Header AndAlso Not s.HeaderColor.IsEmpty Then Return s.HeaderColor
            Dim back As Color = TryCast(node, dbiScheduleItem)?.BackColor
            If Not back.IsEmpty Then Return back
            If s.AlternateColor Then
                Return If(index Mod 2 = 0, If(s.AltColorEven.IsEmpty, SchedAltColorEven, s.AltColorEven), If(s.AltColorOdd.IsEmpty, SchedAltColorOdd, s.AltColorOdd))
            End If
            Return s.BackColor
        End Function

        ''' <summary>Midnight of every day from the one holding start up to end.</summary>
        Friend Shared Iterator Function Days(start As Date, [end] As Date) As IEnumerable(Of Date)
            Dim day As Date = start.Date
            While day <= [end]
                Yield day
                day = day.AddDays(1)
            End While
        End Function

        ''' <summary>Where a custom area stands in a row of one schedule: one span, or one a day when Daily.</summary>
        Friend Function AreaRects(area As PIM.CustomArea, seg As Tuple(Of dbiScheduleObject, Integer, Integer), row As Rectangle) As List(Of Rectangle)
            Dim result As New List(Of Rectangle)
            Dim s As dbiScheduleObject = seg.Item1
            Dim custom As dbiCustomArea = TryCast(area, dbiCustomArea)
            Dim spans As New List(Of Tuple(Of Date, Date))
            If custom IsNot Nothing AndAlso custom.Daily Then
                For Each day As Date In Days(s.Start, s.End)
                    spans.Add(Tuple.Create(day + area.Start.TimeOfDay, day + area.Start.TimeOfDay + (area.End - area.Start)))
                Next
            Else
                spans.Add(Tuple.Create(area.Start, area.End))
            End If
            Dim inset As Integer = If(custom Is Nothing, 0, custom.VertOffset)
            For Each span In spans
                If span.Item2 < s.Start OrElse span.Item1 > EndOf(s) Then Continue For
                Dim x1 As Integer = SegX(seg, If(span.Item1 < s.Start, s.Start, span.Item1)), x2 As Integer = SegX(seg, If(span.Item2 > EndOf(s), EndOf(s), span.Item2))
                Dim top As Integer = row.Top + Math.Max(0, inset), bottom As Integer = row.Bottom + Math.Min(0, inset)
                result.Add(New Rectangle(x1, top, Math.Max(1, x2 - x1), Math.Max(1, bottom - top)))
            Next
            Return result
        End Function

        Private Sub PaintRows(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            Dim clip As New Rectangle(SchedLeft, RowsTop, Math.Max(0, SchedRight - SchedLeft), Math.Max(0, RowsBottom - RowsTop))
            g.SetClip(clip)
            Dim segs = Segments()
            Dim index As Integer = VFirst
            For Each row In rows
                Dim r As Rectangle = row.Value
                Dim item As dbiScheduleItem = TryCast(row.Key, dbiScheduleItem)
                For Each seg In segs
                    Dim s As dbiScheduleObject = seg.Item1
                    Dim band As New Rectangle(SegX(seg, s.Start), r.Top, seg.Item3, r.Height)
                    Fill(g, BandColor(s, row.Key, index), band)
                    If Not s.WeekendColor.IsEmpty Then
                        For Each day As Date In Days(s.Start, s.End)
                            If WeekendDays.Contains(day.DayOfWeek) Then Fill(g, s.WeekendColor, New Rectangle(SegX(seg, If(day < s.Start, s.Start, day)), r.Top, SegX(seg, If(day.AddDays(1) > EndOf(s), EndOf(s), day.AddDays(1))) - SegX(seg, If(day < s.Start, s.Start, day)), r.Height))
                        Next
                    End If
                    Dim areas As IEnumerable(Of PIM.CustomArea) = CustomAreas
                    If item IsNot Nothing Then areas = areas.Concat(item.CustomAreas)
                    For Each area As PIM.CustomArea In areas
                        For Each ar As Rectangle In AreaRects(area, seg, r)
                            Dim e As New UserDrawnCustomAreaEventArgs With {.Graphics = g, .Rect = ar, .PaintArea = True}
                            RaiseEvent UserDrawnCustomArea(Me, e)
                            If Not e.PaintArea Then Continue For
                            Dim fill As enumFillType = If(TypeOf area Is dbiCustomArea, CType(area, dbiCustomArea).FillType, enumFillType.Solid)
                            If ar.Width <= 1 Then
                                Using p As New Pen(area.BackColor)
                                    g.DrawLine(p, ar.Left, ar.Top, ar.Left, ar.Bottom)
                                End Using
                            Else
                                PaintBackground(g, ar, area.BackColor, If(fill = enumFillType.None OrElse fill = enumFillType.Solid, area.BackColor, ControlPaint.LightLight(area.BackColor)), If(fill = enumFillType.None, enumFillType.Solid, fill))
                            End If
                        Next
                    Next
                    If item IsNot Nothing AndAlso item.UserDrawn Then RaiseEvent UserDrawnLine(Me, New UserDrawnLineEventArgs With {.Graphics = g, .Rect = band, .LineStart = s.Start, .ScheduleItem = item})
                Next
                Dim grid As Color = If(item Is Nothing OrElse item.HorzGridColor.IsEmpty, HorzGridColor, item.HorzGridColor)
                If HorzGridLines OrElse (item IsNot Nothing AndAlso Not item.HorzGridColor.IsEmpty) Then
                    Using p As New Pen(If(grid.IsEmpty, Color.LightGray, grid), If(item Is Nothing, 1, Math.Max(1, item.HorzGridWidth)))
                        g.DrawLine(p, SchedLeft, r.Bottom - 1, SchedRight, r.Bottom - 1)
                    End Using
                End If
                index += 1
            Next
            PaintTimeLines(g, segs, clip)
            If GuideLinePosition = enumGuideLinePosition.Behind Then PaintGuideLines(g, segs, clip)
            For Each row In rows
                Dim item As dbiScheduleItem = TryCast(row.Key, dbiScheduleItem)
                If item Is Nothing Then Continue For
                For Each bar As dbiTimeBarItem In item.TimeBars
                    If bar.Visible Then PaintBar(g, bar, BarRect(bar, row.Value), ScheduleOf(bar))
                Next
                PaintOverlaps(g, item, row.Value)
            Next
            PaintLinks(g, rows)
            If GuideLinePosition <> enumGuideLinePosition.Behind Then PaintGuideLines(g, segs, clip)
            If Not String.IsNullOrEmpty(WatermarkText) Then
                Using b As New SolidBrush(If(WatermarkForeColor.IsEmpty, Color.FromArgb(60, Color.Gray), WatermarkForeColor))
                    g.DrawString(WatermarkText, If(WatermarkFont, Font), b, SchedLeft + WatermarkOffset.X, RowsTop + WatermarkOffset.Y)
                End Using
            End If
            g.ResetClip()
        End Sub

        ''' <summary>The schedule that holds a bar's start (for its per-schedule display options).</summary>
        Friend Function ScheduleOf(bar As dbiTimeBarItem) As dbiScheduleObject
            Return Segments().Select(Function(sg) sg.Item1).FirstOrDefault(Function(s) bar.Start <= EndOf(s) AndAlso bar.End >= s.Start)
        End Function

        ''' <summary>Background images, time lines, major time lines and the current-time line over the rows.</summary>
        Private Sub PaintTimeLines(g As Graphics, segs As List(Of Tuple(Of dbiScheduleObject, Integer, Integer)), clip As Rectangle)
            For Each seg In segs
                Dim s As dbiScheduleObject = seg.Item1
                Dim block As New Rectangle(SegX(seg, s.Start), RowsTop, seg.Item3, clip.Height)
                If s.BackgroundImage IsNot Nothing Then
                    Dim img As Image = s.BackgroundImage
                    Dim a As String = s.ImageAlignment.ToString()
                    Dim x As Integer = If(a.EndsWith("Left"), block.Left, If(a.EndsWith("Right"), block.Right - img.Width, block.Left + (block.Width - img.Width) \ 2))
                    Dim y As Integer = If(a.StartsWith("Top"), block.Top, If(a.StartsWith("Bottom"), block.Bottom - img.Height, block.Top + (block.Height - img.Height) \ 2))
                    g.DrawImage(img, x, y, img.Width, img.Height)
                End If
                If s.DisplayTimeLines OrElse s.MajorTimeLine Then
                    Using p As New Pen(If(TimeLineColor.IsEmpty, Color.Gray, TimeLineColor)) With {.DashStyle = If(s.MajorTimeLine, DashStyle.Solid, DashStyle.Dot)}
                        Dim t As Date = s.Start
                        While t < EndOf(s)
                            Dim x As Integer = SegX(seg, t)
                            If x > clip.Right Then Exit While
                            g.DrawLine(p, x, clip.Top, x, clip.Bottom)
                            t = If(s.DisplayTimeLines, NextLabel(s, t), NextSegment(s, t))
                        End While
                    End Using
                End If
            Next
            If CurrentTimeLine Then
                Dim x As Integer? = XOf(Date.Now)
                If x.HasValue Then
                    Using p As New Pen(If(CurrentTimeColor.IsEmpty, Color.Red, CurrentTimeColor), 2)
                        g.DrawLine(p, x.Value, clip.Top, x.Value, clip.Bottom)
                    End Using
                End If
            End If
        End Sub

        Private Sub PaintGuideLines(g As Graphics, segs As List(Of Tuple(Of dbiScheduleObject, Integer, Integer)), clip As Rectangle)
            For Each seg In segs
                For Each line As dbiGuideLine In seg.Item1.GuideLines
                    If line.LineTime < seg.Item1.Start OrElse line.LineTime > EndOf(seg.Item1) Then Continue For
                    Dim x As Integer = SegX(seg, line.LineTime)
                    Using p As New Pen(If(line Is _dragGuide, GuideSelectColor, If(line.LineColor.IsEmpty, GuideLineColor, line.LineColor)), Math.Max(1, line.Width))
                        g.DrawLine(p, x, clip.Top, x, clip.Bottom)
                    End Using
                Next
            Next
        End Sub

        ''' <summary>Each guideline's image at the foot of the ruler, over the ruler.</summary>
        Private Sub PaintGuideImages(g As Graphics)
            If GuideImages Is Nothing Then Return
            g.SetClip(New Rectangle(SchedLeft, TopBand, Math.Max(0, SchedRight - SchedLeft), RowsTop - TopBand))
            For Each seg In Segments()
                For Each line As dbiGuideLine In seg.Item1.GuideLines
                    If line.LineTime < seg.Item1.Start OrElse line.LineTime > EndOf(seg.Item1) OrElse line.ImageIndex < 0 OrElse line.ImageIndex >= GuideImages.Images.Count Then Continue For
                    g.DrawImage(GuideImages.Images(line.ImageIndex), SegX(seg, line.LineTime) - GuideImages.ImageSize.Width \ 2, RowsTop - GuideImages.ImageSize.Height)
                Next
            Next
            g.ResetClip()
        End Sub

        ''' <summary>The stretches where two bars of a row overlap, marked in the schedule's overlap colour.</summary>
        Private Sub PaintOverlaps(g As Graphics, item As dbiScheduleItem, row As Rectangle)
            Dim bars As List(Of dbiTimeBarItem) = item.TimeBars.Where(Function(b) b.Visible).ToList()
            For i As Integer = 0 To bars.Count - 1
                For j As Integer = i + 1 To bars.Count - 1
                    Dim a As dbiTimeBarItem = bars(i), b As dbiTimeBarItem = bars(j)
                    If Not (a.Start < b.End AndAlso b.Start < a.End) Then Continue For
                    Dim s As dbiScheduleObject = ScheduleOf(a)
                    If s Is Nothing OrElse Not s.DisplayOverlap Then Continue For
                    Dim x1 As Integer? = XOf(If(a.Start > b.Start, a.Start, b.Start)), x2 As Integer? = XOf(If(a.End < b.End, a.End, b.End))
                    If x1.HasValue AndAlso x2.HasValue Then Fill(g, If(s.OverlapColor.IsEmpty, Color.Red, s.OverlapColor), New Rectangle(x1.Value, row.Bottom - Math.Max(2, s.OverlapWidth) - 1, Math.Max(1, x2.Value - x1.Value), Math.Max(2, s.OverlapWidth)))
                Next
            Next
        End Sub

        Friend Function StyleOf(bar As dbiTimeBarItem) As dbiTimeBarStyle
            Return If(bar.Style >= 0 AndAlso bar.Style < TimeBarStyles.Count, TimeBarStyles(bar.Style), Nothing)
        End Function

        ''' <summary>The bar's own value, else its style's, else the control's.</summary>
        Private Shared Function Pick(own As Color, style As Color, control As Color) As Color
            Return If(Not own.IsEmpty, own, If(Not style.IsEmpty, style, control))
        End Function

        ''' <summary>The rectangle a bar's body takes: its style's height and offset inside the row's bar space.</summary>
        Friend Function BodyRect(bar As dbiTimeBarItem, r As Rectangle) As Rectangle
            Dim st As dbiTimeBarStyle = StyleOf(bar)
            If st Is Nothing OrElse st.BarHeight <= 0 Then Return r
            Return New Rectangle(r.Left, r.Top + (r.Height - st.BarHeight) \ 2 + st.VerticalOffset, r.Width, st.BarHeight)
        End Function

        Private Sub PaintBar(g As Graphics, bar As dbiTimeBarItem, full As Rectangle, s As dbiScheduleObject)
            If full.IsEmpty Then Return
            Dim st As dbiTimeBarStyle = If(StyleOf(bar), New dbiTimeBarStyle)
            Dim r As Rectangle = BodyRect(bar, full)
            Dim e As New UserDrawnBarEventArgs With {.Graphics = g, .Rect = r, .TimeBarItem = bar, .PaintBar = True, .PaintText = True}
            RaiseEvent UserDrawnBar(Me, e)
            Dim back As Color = Pick(bar.BackColor, st.BackColor, TimeBarBackColor)
            Dim backTo As Color = Pick(bar.BackColorTo, st.BackColorTo, If(TimeBarBackColorTo.IsEmpty, back, TimeBarBackColorTo))
            Dim fillType As enumFillType = If(bar.FillType <> enumFillType.None, bar.FillType, If(st.FillType <> enumFillType.None, st.FillType, TimeBarFillType))
            Dim fore As Color = Pick(Color.Empty, st.ForeColor, TimeBarForeColor)
            If bar.IsSelected AndAlso Not BarSelectBackColor.IsEmpty Then
                back = BarSelectBackColor : backTo = If(BarSelectBackColorTo.IsEmpty, back, BarSelectBackColorTo)
                fillType = BarSelectFillType : fore = BarSelectForeColor
            End If
            If e.PaintBar Then
                If st.Milestone Then
                    Dim c As New Point(r.Left, r.Top + r.Height \ 2), d As Integer = Math.Max(4, full.Height \ 3)
                    Using b As New SolidBrush(If(back.IsEmpty, Color.Black, back))
                        g.FillPolygon(b, {New Point(c.X, c.Y - d), New Point(c.X + d, c.Y), New Point(c.X, c.Y + d), New Point(c.X - d, c.Y)})
                    End Using
                ElseIf fillType = enumFillType.HatchBrush OrElse bar.HatchStyle <> HatchStyle.Horizontal Then
                    Using b As New HatchBrush(bar.HatchStyle, If(back.IsEmpty, Color.SteelBlue, back), If(backTo.IsEmpty, Color.White, backTo))
                        g.FillRectangle(b, r)
                    End Using
                Else
                    PaintBackground(g, r, If(back.IsEmpty, Color.SteelBlue, back), If(backTo.IsEmpty, back, backTo), If(fillType = enumFillType.None, enumFillType.Solid, fillType))
                End If
                If bar.PercentValue > 0 Then
                    Dim ph As Integer = If(bar.PercentHeight > 0, bar.PercentHeight, Math.Max(2, r.Height \ 4))
                    Dim pr As New Rectangle(r.Left, r.Bottom - ph + bar.PercentVOffset, r.Width * Math.Min(100, bar.PercentValue) \ 100, ph)
                    Dim pc As Color = If(bar.PercentColor.IsEmpty, PercentColor, bar.PercentColor)
                    PaintBackground(g, pr, pc, If(bar.PercentColorTo.IsEmpty, pc, bar.PercentColorTo), If(bar.PercentFillType = enumFillType.None, enumFillType.Solid, bar.PercentFillType))
                    If Not bar.PercentBorderColor.IsEmpty Then
                        Using p As New Pen(bar.PercentBorderColor)
                            g.DrawRectangle(p, pr)
                        End Using
                    End If
                End If
                If Not st.Milestone Then
                    Using p As New Pen(If(bar.IsSelected, BarSelectBorderColor, Pick(bar.BorderColor, Color.Empty, TimeBarBorderColor)))
                        g.DrawRectangle(p, r)
                    End Using
                End If
            End If
            PaintBarImages(g, bar, st, r)
            If e.PaintText Then PaintBarText(g, bar, r, fore, s)
            If s IsNot Nothing AndAlso s.DisplayTimeBarDates Then PaintBarDates(g, bar, full)
            RaiseEvent UserDrawnBarAfter(Me, New UserDrawnBarAfterEventArgs With {.Graphics = g, .Rect = r})
        End Sub

        ''' <summary>The start and end images: an ImageList index, or a negative number for a built-in mark; kept in view with ImageIntoView.</summary>
        Private Sub PaintBarImages(g As Graphics, bar As dbiTimeBarItem, st As dbiTimeBarStyle, r As Rectangle)
            Dim startImage As Integer = If(bar.StartImage <> -1, bar.StartImage, st.StartImage)
            Dim endImage As Integer = If(bar.EndImage <> -1, bar.EndImage, st.EndImage)
            Dim left As Integer = r.Left, right As Integer = r.Right
            If ImageIntoView = enumImageIntoView.Both Then
                left = Math.Max(left, SchedLeft)
                right = Math.Min(right, SchedRight)
            End If
            PaintBarImage(g, startImage, New Point(left + st.StartImageOffset.X, r.Top + r.Height \ 2 + st.StartImageOffset.Y), False)
            PaintBarImage(g, endImage, New Point(right + st.EndImageOffset.X, r.Top + r.Height \ 2 + st.EndImageOffset.Y), True)
        End Sub

        Private Sub PaintBarImage(g As Graphics, index As Integer, at As Point, atEnd As Boolean)
            If index >= 0 Then
                If ImageList Is Nothing OrElse index >= ImageList.Images.Count Then Return
                Dim size As Size = ImageList.ImageSize
                g.DrawImage(ImageList.Images(index), If(atEnd, at.X - size.Width, at.X), at.Y - size.Height \ 2)
            ElseIf index < -1 Then
                Dim d As Integer = 5, x As Integer = If(atEnd, at.X - d, at.X + d)
                Select Case (-index) Mod 3
                    Case 0 : g.FillPolygon(Brushes.Black, {New Point(x - d, at.Y - d), New Point(x + d, at.Y), New Point(x - d, at.Y + d)})
                    Case 1 : g.FillEllipse(Brushes.Black, x - d, at.Y - d, 2 * d, 2 * d)
                    Case Else : g.FillPolygon(Brushes.Black, {New Point(x, at.Y - d), New Point(x + d, at.Y), New Point(x, at.Y + d), New Point(x - d, at.Y)})
                End Select
            End If
        End Sub

        ''' <summary>The bar's text where its TextAlign puts it (inside, or left or right of the bar), and its body.</summary>
        Friend Function TextRect(bar As dbiTimeBarItem, r As Rectangle, g As Graphics) As Rectangle
            Dim w As Integer = CInt(g.MeasureString(bar.Text, If(bar.Font, TimeBarFont)).Width) + 4
            Dim inside As Rectangle = r
            If TextIntoView AndAlso inside.Left < SchedLeft Then inside = Rectangle.FromLTRB(SchedLeft, r.Top, Math.Max(SchedLeft + 1, r.Right), r.Bottom)
            Select Case bar.TextAlign
                Case dbiTimeBarItem.enumTextAlign.LeftBar : Return New Rectangle(r.Left - w - 2, r.Top, w, r.Height)
                Case dbiTimeBarItem.enumTextAlign.RightBar : Return New Rectangle(r.Right + 2, r.Top, w, r.Height)
                Case Else : Return inside
            End Select
        End Function

        Private Sub PaintBarText(g As Graphics, bar As dbiTimeBarItem, r As Rectangle, fore As Color, s As dbiScheduleObject)
            Dim tr As Rectangle = TextRect(bar, r, g)
            Dim a As StringAlignment = StringAlignment.Near
            Select Case bar.TextAlign
                Case dbiTimeBarItem.enumTextAlign.Center, dbiTimeBarItem.enumTextAlign.VBottomHCenter : a = StringAlignment.Center
                Case dbiTimeBarItem.enumTextAlign.Right : a = StringAlignment.Far
            End Select
            Dim outside As Boolean = bar.TextAlign = dbiTimeBarItem.enumTextAlign.LeftBar OrElse bar.TextAlign = dbiTimeBarItem.enumTextAlign.RightBar
            Dim showBody As Boolean = s IsNot Nothing AndAlso s.DisplayBody AndAlso Not String.IsNullOrEmpty(bar.Body)
            Dim textArea As Rectangle = If(showBody, New Rectangle(tr.Left, tr.Top, tr.Width, tr.Height \ 2), tr)
            If bar.TextAlign = dbiTimeBarItem.enumTextAlign.VBottomHCenter Then textArea = New Rectangle(tr.Left, tr.Top + tr.Height \ 2, tr.Width, tr.Height - tr.Height \ 2)
            DrawText(g, bar.Text, If(bar.Font, TimeBarFont), If(outside, ListForeColor, fore), Fit(g, bar.Text, If(bar.Font, TimeBarFont), textArea), a, TimeBarWordWrap)
            If showBody Then DrawText(g, bar.Body, If(bar.SubTextFont, BodyFont), If(bar.BodyForeColor.IsEmpty, fore, bar.BodyForeColor), Fit(g, bar.Body, If(bar.SubTextFont, BodyFont), New Rectangle(tr.Left, tr.Top + tr.Height \ 2, tr.Width, tr.Height - tr.Height \ 2)), a, TimeBarWordWrap)
        End Sub

        ''' <summary>A bar's text area grown about its middle to the height its lines need, so that no line is lost.</summary>
        Private Function Fit(g As Graphics, text As String, font As Font, area As Rectangle) As Rectangle
            Dim need As Integer = CInt(Math.Ceiling(g.MeasureString(text, font, If(TimeBarWordWrap, Math.Max(1, area.Width), Integer.MaxValue)).Height))
            If need <= area.Height Then Return area
            Return New Rectangle(area.Left, area.Top - (need - area.Height) \ 2, area.Width, need)
        End Function

        ''' <summary>The bar's start and end dates under its text, each as TimeBarDateText leaves it.</summary>
        Private Sub PaintBarDates(g As Graphics, bar As dbiTimeBarItem, r As Rectangle)
            Dim font As Font = If(bar.SubTextFont, BodyFont)
            Dim line As New Rectangle(r.Left + 2, r.Bottom - font.Height - 1, Math.Max(0, r.Width - 4), font.Height)
            For Each pair In {Tuple.Create(bar.Start, StringAlignment.Near), Tuple.Create(bar.End, StringAlignment.Far)}
                Dim e As New TimeBarDateTextEventArgs With {.DateTime = pair.Item1, .Text = pair.Item1.ToString(DateFormat, Culture), .ForeColor = If(bar.DateColor.IsEmpty, TimeBarForeColor, bar.DateColor)}
                RaiseEvent TimeBarDateText(Me, e)
                DrawText(g, e.Text, font, e.ForeColor, line, pair.Item2)
            Next
        End Sub

        ''' <summary>Where a link leaves its first bar and enters its second, by its direction; Nothing when a bar is not shown.</summary>
        Friend Function LinkPoints(link As dbiLinkItem, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle))) As Tuple(Of Point, Point)
            Dim a As Rectangle = FindBar(link.TimeBarFrom, rows), b As Rectangle = FindBar(link.TimeBarTo, rows)
            If a.IsEmpty OrElse b.IsEmpty Then Return Nothing
            Dim d As dbiLinkItem.enumLinkDirection = link.LinkDirection
            Dim fromStart As Boolean = d = dbiLinkItem.enumLinkDirection.StartToEnd OrElse d = dbiLinkItem.enumLinkDirection.StartToStart
            Dim toEnd As Boolean = d = dbiLinkItem.enumLinkDirection.EndToEnd OrElse d = dbiLinkItem.enumLinkDirection.StartToEnd
            Return Tuple.Create(New Point(If(fromStart, a.Left, a.Right), a.Top + a.Height \ 2), New Point(If(toEnd, b.Right, b.Left), b.Top + b.Height \ 2))
        End Function

        Private Sub PaintLinks(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            For Each link As dbiLinkItem In Links
                Dim ends = LinkPoints(link, rows)
                If ends Is Nothing Then Continue For
                Dim p1 As Point = ends.Item1, p2 As Point = ends.Item2
                Using pen As New Pen(link.LineColor, Math.Max(1, link.LineThickness)) With {.DashStyle = link.LineStyle}
                    If LineArrowDisplay <> enumLineArrowDisplay.None Then pen.CustomEndCap = New AdjustableArrowCap(4, 4)
                    If link.LinkType = dbiLinkItem.enumLinkType.Reciprocal Then pen.CustomStartCap = New AdjustableArrowCap(4, 4)
                    Select Case link.LinkType
                        Case dbiLinkItem.enumLinkType.Direct
                            g.DrawLine(pen, p1, p2)
                        Case dbiLinkItem.enumLinkType.Smooth
                            g.DrawBezier(pen, p1, New Point(p1.X + 30, p1.Y), New Point(p2.X - 30, p2.Y), p2)
                        Case Else
                            Dim mid As Integer = Math.Max(p1.X + 8, (p1.X + p2.X) \ 2)
                            g.DrawLines(pen, {p1, New Point(mid, p1.Y), New Point(mid, p2.Y), p2})
                    End Select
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
