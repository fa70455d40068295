' Stand-in for the schedule control the parts are written against: its plain paint, computed
' from what it holds, in the colours the parts set.
Imports System.Drawing.Drawing2D

Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Private Sub PaintView(g As Graphics)
            If _render Is Nothing Then UpdateScrollBars()
            g.Clear(If(ScheduleBackColor.IsEmpty, BackColor, ScheduleBackColor))
            If TextAntiAlias Then g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Dim rows = RowBounds()
            PaintRows(g, rows)
            PaintList(g, rows)
            PaintRuler(g)
            Fill(g, If(SplitterBarColor.IsEmpty, SystemColors.ControlDark, SplitterBarColor), New Rectangle(ListWidth, 0, SplitterBarWidth, ViewSize.Height))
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
                Dim r As New Rectangle(0, 0, ListWidth, TitleHeight)
                If TitleFillType = enumFillType.None Then Fill(g, TitleBackColor, r) Else PaintBackground(g, r, TitleBackColor, If(TitleBackColorTo.IsEmpty, TitleBackColor, TitleBackColorTo), TitleFillType)
                DrawText(g, TitleText, TitleFont, TitleForeColor, r, StringAlignment.Center)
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
            Dim band As New Rectangle(0, TitleBand, ListWidth, HeaderLineHeight)
            If HeaderFillType = enumFillType.None Then Fill(g, HeaderBackColor, band) Else PaintBackground(g, band, HeaderBackColor, If(HeaderBackColorTo.IsEmpty, HeaderBackColor, HeaderBackColorTo), HeaderFillType)
            For i As Integer = 0 To Columns.Count - 1
                Dim col As dbiColumnItem = Columns(i)
                Dim r As New Rectangle(ColumnLeft(i), band.Top, col.Width, band.Height)
                DrawImage(g, col.ImageIndex, r, col.ImageAlign)
                DrawText(g, col.Text, HeaderFont, HeaderForeColor, New Rectangle(r.Left + 2, r.Top, r.Width - 4, r.Height), Align(col.TextAlign), True)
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
            Fill(g, If(node.Selected AndAlso Not SelectedBackColor.IsEmpty, SelectedBackColor, ListRowColor(node, index)), r)
            If node.Selected AndAlso Not SelectedForeColor.IsEmpty Then fore = SelectedForeColor
            PaintGlyph(g, node, GlyphRect(node, bounds))
            If Columns.Count = 0 Then
                DrawText(g, node.Text, font, fore, Inset(CellRect(node, 0, bounds)))
            Else
                For i As Integer = 0 To Columns.Count - 1
                    Dim col As dbiColumnItem = Columns(i)
                    Dim cell As Rectangle = CellRect(node, i, bounds)
                    Dim column As Integer = i
                    Dim format As dbiCellFormat = TryCast(node, dbiScheduleItem)?.CellFormat.FirstOrDefault(Function(c) c.Column = column)
                    If format IsNot Nothing Then DrawImage(g, format.ImageIndex, cell, format.ImageAlign)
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
            If node.BodyVisible AndAlso node.Body <> "" Then
                Dim x As Integer = If(Columns.Count > BodyColumnStart, ColumnLeft(BodyColumnStart), 0) + BodyIndent
                DrawText(g, node.Body, BodyFont, BodyForeColor, New Rectangle(x, r.Top + LineHeight(node), ListWidth - x, r.Height - LineHeight(node)), StringAlignment.Near, True)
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

        Private Sub PaintRuler(g As Graphics)
            Dim area As New Rectangle(SchedLeft, 0, Math.Max(0, SchedRight - SchedLeft), RowsTop)
            g.SetClip(area)
            If RulerFillType = enumFillType.None Then Fill(g, RulerBackColor, area) Else PaintBackground(g, area, RulerBackColor, If(RulerBackColorTo.IsEmpty, RulerBackColor, RulerBackColorTo), RulerFillType)
            Using pen As New Pen(If(RulerLineColor.IsEmpty, Color.Gray, RulerLineColor))
                For Each seg In Segments()
                    Dim s As dbiScheduleObject = seg.Item1
                    Dim x0 As Integer = SegX(seg, s.Start)
                    If Not s.RulerBackColor.IsEmpty Then Fill(g, s.RulerBackColor, New Rectangle(x0, 0, seg.Item3, RowsTop))
                    Dim unit As TimeSpan = UnitOf(s.TimeType)
                    Dim d As Integer = DistanceOf(s)
                    Dim every As Integer = Math.Max(1, CInt(Math.Ceiling(40 / d)))
                    Dim font As Font = If(s.RulerFont, RulerFont)
                    Dim n As Integer = 0
                    Dim t As Date = s.Start
                    While t < s.End
                        Dim x As Integer = SegX(seg, t)
                        If x > SchedRight Then Exit While
                        If x + d * every >= SchedLeft Then
                            If n Mod every = 0 Then
                                g.DrawLine(pen, x, RowsTop \ 2, x, RowsTop)
                                Dim label As String = t.ToString(If(s.TimeFormat, If(unit.TotalDays >= 1, "ddd d", "HH:mm")), Culture)
                                DrawText(g, label, font, RulerForeColor, New Rectangle(x + 2, RowsTop \ 2, d * every - 2, RowsTop \ 2))
                            ElseIf d >= 8 Then
                                g.DrawLine(pen, x, RowsTop - 4, x, RowsTop)
                            End If
                        End If
                        n += 1
                        t = t.Add(unit)
                    End While
                    g.DrawLine(pen, x0, 0, x0, RowsTop)
                    DrawText(g, s.Start.ToString(If(s.DateFormat, DateFormat), Culture), RulerTitleFont, RulerTitleForeColor, New Rectangle(x0 + 2, 0, seg.Item3 - 2, RowsTop \ 2))
                Next
                g.DrawLine(pen, SchedLeft, RowsTop - 1, SchedRight, RowsTop - 1)
            End Using
            g.ResetClip()
        End Sub

        ' ---- schedule area ----

        ''' <summary>A row's band colour in one schedule: selected, header, alternate or the schedule's own.</summary>
        Friend Function BandColor(s As dbiScheduleObject, node As dbiNodeItem, index As Integer) As Color
            If node.Selected AndAlso Not s.SelectedBackColor.IsEmpty Then Return s.SelectedBackColor
            If node.Header AndAlso Not s.HeaderColor.IsEmpty Then Return s.HeaderColor
            Dim back As Color = TryCast(node, dbiScheduleItem)?.BackColor
            If Not back.IsEmpty Then Return back
            If s.AlternateColor OrElse AlternateColor Then
                Return If(index Mod 2 = 0, If(s.AltColorEven.IsEmpty, SchedAltColorEven, s.AltColorEven), If(s.AltColorOdd.IsEmpty, SchedAltColorOdd, s.AltColorOdd))
            End If
            Return s.BackColor
        End Function

        Private Sub PaintRows(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            g.SetClip(New Rectangle(SchedLeft, RowsTop, Math.Max(0, SchedRight - SchedLeft), Math.Max(0, RowsBottom - RowsTop)))
            Dim segs = Segments()
            Dim index As Integer = VFirst
            For Each row In rows
                Dim r As Rectangle = row.Value
                For Each seg In segs
                    Fill(g, BandColor(seg.Item1, row.Key, index), New Rectangle(SegX(seg, seg.Item1.Start), r.Top, seg.Item3, r.Height))
                Next
                Dim item As dbiScheduleItem = TryCast(row.Key, dbiScheduleItem)
                Dim grid As Color = If(item Is Nothing OrElse item.HorzGridColor.IsEmpty, HorzGridColor, item.HorzGridColor)
                If HorzGridLines OrElse (item IsNot Nothing AndAlso Not item.HorzGridColor.IsEmpty) Then
                    Using p As New Pen(If(grid.IsEmpty, Color.LightGray, grid), If(item Is Nothing, 1, Math.Max(1, item.HorzGridWidth)))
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

        Friend Function StyleOf(bar As dbiTimeBarItem) As dbiTimeBarStyle
            Return If(bar.Style >= 0 AndAlso bar.Style < TimeBarStyles.Count, TimeBarStyles(bar.Style), Nothing)
        End Function

        ''' <summary>The bar's own value, else its style's, else the control's.</summary>
        Private Shared Function Pick(own As Color, style As Color, control As Color) As Color
            Return If(Not own.IsEmpty, own, If(Not style.IsEmpty, style, control))
        End Function

        Private Sub PaintBar(g As Graphics, bar As dbiTimeBarItem, r As Rectangle)
            If r.IsEmpty Then Return
            Dim st As dbiTimeBarStyle = If(StyleOf(bar), New dbiTimeBarStyle)
            Dim back As Color = Pick(bar.BackColor, st.BackColor, TimeBarBackColor)
            Dim backTo As Color = Pick(bar.BackColorTo, st.BackColorTo, If(TimeBarBackColorTo.IsEmpty, back, TimeBarBackColorTo))
            Dim fillType As enumFillType = If(bar.FillType <> enumFillType.None, bar.FillType, If(st.FillType <> enumFillType.None, st.FillType, TimeBarFillType))
            Dim fore As Color = Pick(Color.Empty, st.ForeColor, TimeBarForeColor)
            If bar.IsSelected Then
                back = BarSelectBackColor : backTo = If(BarSelectBackColorTo.IsEmpty, back, BarSelectBackColorTo)
                fillType = BarSelectFillType : fore = BarSelectForeColor
            End If
            If fillType = enumFillType.HatchBrush Then
                Using b As New HatchBrush(bar.HatchStyle, If(back.IsEmpty, Color.SteelBlue, back), If(backTo.IsEmpty, Color.White, backTo))
                    g.FillRectangle(b, r)
                End Using
            Else
                PaintBackground(g, r, If(back.IsEmpty, Color.SteelBlue, back), If(backTo.IsEmpty, back, backTo), If(fillType = enumFillType.None, enumFillType.Solid, fillType))
            End If
            If bar.PercentValue > 0 Then
                Dim h As Integer = If(bar.PercentHeight > 0, bar.PercentHeight, Math.Max(2, r.Height \ 4))
                Fill(g, If(bar.PercentColor.IsEmpty, PercentColor, bar.PercentColor), New Rectangle(r.Left, r.Bottom - h - bar.PercentVOffset, r.Width * Math.Min(100, bar.PercentValue) \ 100, h))
            End If
            Using p As New Pen(If(bar.IsSelected, BarSelectBorderColor, Pick(bar.BorderColor, Color.Empty, TimeBarBorderColor)))
                g.DrawRectangle(p, r)
            End Using
            DrawText(g, bar.Text, If(bar.Font, TimeBarFont), fore, r, StringAlignment.Near, TimeBarWordWrap)
        End Sub

        Private Sub PaintLinks(g As Graphics, rows As List(Of KeyValuePair(Of dbiNodeItem, Rectangle)))
            For Each link As dbiLinkItem In Links
                Dim a As Rectangle = FindBar(link.TimeBarFrom, rows), b As Rectangle = FindBar(link.TimeBarTo, rows)
                If a.IsEmpty OrElse b.IsEmpty Then Continue For
                Dim d As dbiLinkItem.enumLinkDirection = link.LinkDirection
                Dim fromStart As Boolean = d = dbiLinkItem.enumLinkDirection.StartToEnd OrElse d = dbiLinkItem.enumLinkDirection.StartToStart
                Dim toEnd As Boolean = d = dbiLinkItem.enumLinkDirection.EndToEnd OrElse d = dbiLinkItem.enumLinkDirection.StartToEnd
                Dim p1 As New Point(If(fromStart, a.Left, a.Right), a.Top + a.Height \ 2)
                Dim p2 As New Point(If(toEnd, b.Right, b.Left), b.Top + b.Height \ 2)
                Using pen As New Pen(If(link.LineColor.IsEmpty, LinkLineColor, link.LineColor), Math.Max(1, link.LineThickness)) With {.DashStyle = link.LineStyle, .CustomEndCap = New AdjustableArrowCap(4, 4)}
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
