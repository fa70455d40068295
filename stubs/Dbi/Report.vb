' Stand-in for the schedule control the parts are written against: printing, print preview and
' image export, all drawn from the same plain view as the screen.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Private _printDistance As Integer

        Friend Function DistanceOf(s As dbiScheduleObject) As Integer
            If _printDistance > 0 Then Return _printDistance
            Return Math.Max(1, If(s.TimeDistance > 0, s.TimeDistance, TimeDistance))
        End Function

        ''' <summary>
        ''' Draws the view into a bitmap: all time (or the time on screen) and all rows (or the rows
        ''' on screen), at the given ruler spacing (0 = as on screen).
        ''' </summary>
        Friend Function RenderImage(allTime As Boolean, allRows As Boolean, distance As Integer) As Bitmap
            _printDistance = distance
            Try
                Dim w As Integer = If(allTime, SchedLeft + Segments().Sum(Function(sg) sg.Item3), SchedRight)
                Dim h As Integer = If(allRows, RowsTop + VisibleRows().Sum(Function(r) RowHeight(r)), RowsBottom)
                Dim hOff As Integer = If(allTime, 0, _hScroll.Value)
                If distance > 0 AndAlso Not allTime Then hOff = CInt(hOff * distance / Math.Max(1, TimeDistance))
                _render = Tuple.Create(New Size(Math.Max(w, 1), Math.Max(h, 1)), hOff, If(allRows, 0, _vScroll.Value))
                Dim bmp As New Bitmap(_render.Item1.Width, _render.Item1.Height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    PaintView(g)
                End Using
                Return bmp
            Finally
                _render = Nothing
                _printDistance = 0
            End Try
        End Function

        ''' <summary>Writes the view to a file in ImageType's format: -1 = all days / all rows, 0 = what is shown.</summary>
        Public Sub CreateImage(path As String, timeDirection As Integer, listDirection As Integer)
            Dim format As ImageFormat = ImageFormat.Png
            Select Case ImageType
                Case enumImageType.BMP : format = ImageFormat.Bmp
                Case enumImageType.GIF : format = ImageFormat.Gif
                Case enumImageType.JPG : format = ImageFormat.Jpeg
            End Select
            Using bmp As Bitmap = RenderImage(timeDirection = -1, listDirection = -1, 0)
                bmp.Save(path, format)
            End Using
        End Sub

        Public Sub Print()
            Using dialog As New PrintDialog With {.UseEXDialog = True}
                Using doc As PrintDocument = CreateReport(Nothing)
                    dialog.Document = doc
                    If dialog.ShowDialog(Me) = DialogResult.OK Then doc.Print()
                End Using
            End Using
        End Sub

        Public Sub Print(settings As PrinterSettings)
            Using doc As PrintDocument = CreateReport(settings)
                doc.Print()
            End Using
        End Sub

        Public Sub PrintPreview()
            PrintPreview(Nothing)
        End Sub

        Public Sub PrintPreview(settings As PrinterSettings)
            Using doc As PrintDocument = CreateReport(settings), dialog As New PrintPreviewDialog With {.Document = doc}
                dialog.ShowDialog(Me)
            End Using
        End Sub

        ''' <summary>
        ''' The report: a title band, then the view at PrintTimeDistance cut into pages across its
        ''' width; the list stands on the first page, and on every page with PrintListAlways.
        ''' </summary>
        Friend Function CreateReport(settings As PrinterSettings) As PrintDocument
            Dim doc As New PrintDocument With {.DocumentName = PrintTitle}
            If settings IsNot Nothing Then
                doc.PrinterSettings = settings
                doc.DefaultPageSettings = settings.DefaultPageSettings
            End If
            Dim image As Bitmap = Nothing
            Dim x As Integer, page As Integer
            AddHandler doc.BeginPrint, Sub()
                                           Dim saved() As Color = {ListBackColor, ListForeColor, RulerBackColor, RulerForeColor}
                                           ListBackColor = PrintItemBackColor : ListForeColor = PrintItemForeColor
                                           RulerBackColor = PrintHeaderBackColor : RulerForeColor = PrintHeaderForeColor
                                           image = RenderImage(PrintReportType = enumPrintReportType.Full, PrintReportType = enumPrintReportType.Full, PrintTimeDistance)
                                           ListBackColor = saved(0) : ListForeColor = saved(1) : RulerBackColor = saved(2) : RulerForeColor = saved(3)
                                           x = SchedLeft
                                           page = 0
                                           ' Landscape goes to Mono as a sheet turned round: its preview draws a landscape
                                           ' layout on a portrait sheet, and it hands the printer a landscape option that
                                           ' turns every page after the first.
                                           Dim sheet As PageSettings = doc.DefaultPageSettings
                                           If Not sheet.Landscape Then Return
                                           sheet.PaperSize = New PaperSize(sheet.PaperSize.PaperName, sheet.PaperSize.Height, sheet.PaperSize.Width)
                                           sheet.Landscape = False
                                       End Sub
            AddHandler doc.EndPrint, Sub() image?.Dispose()
            AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                          page += 1
                                          ' On a printer Mono places text and images in points and rectangles in
                                          ' hundredths of an inch: all is drawn in points there.
                                          Dim k As Single = 1
                                          If Not doc.PrintController.IsPreview Then
                                              e.Graphics.PageUnit = GraphicsUnit.Point
                                              k = 0.72F
                                          End If
                                          Dim m As New RectangleF(e.MarginBounds.Left * k, e.MarginBounds.Top * k, e.MarginBounds.Width * k, e.MarginBounds.Height * k)
                                          Dim lineH As Single = e.Graphics.MeasureString("Ag", PrintFont).Height
                                          Dim titleH As Single = lineH * 2 + 8 * k
                                          Using back As New SolidBrush(PrintTitleBackColor), fore As New SolidBrush(PrintTitleForeColor)
                                              e.Graphics.FillRectangle(back, m.Left, m.Top, m.Width, titleH)
                                              e.Graphics.DrawString(PrintTitle, PrintFont, fore, m.Left + 4 * k, m.Top + 4 * k)
                                              e.Graphics.DrawString(PrintSubTitle, PrintFont, fore, m.Left + 4 * k, m.Top + 4 * k + lineH)
                                          End Using
                                          Dim footerH As Single = lineH + 4 * k
                                          Dim body As New RectangleF(m.Left, m.Top + titleH + 4 * k, m.Width, m.Height - titleH - footerH - 8 * k)
                                          Dim scale As Single = Math.Min(k, body.Height / image.Height)
                                          Dim left As Single = body.Left
                                          If page = 1 OrElse PrintListAlways Then
                                              Dim listW As Single = SchedLeft * scale
                                              e.Graphics.DrawImage(image, New RectangleF(left, body.Top, listW, image.Height * scale), New RectangleF(0, 0, SchedLeft, image.Height), GraphicsUnit.Pixel)
                                              left += listW
                                          End If
                                          Dim sliceW As Integer = Math.Max(1, Math.Min(image.Width - x, CInt((body.Right - left) / scale)))
                                          e.Graphics.DrawImage(image, New RectangleF(left, body.Top, sliceW * scale, image.Height * scale), New RectangleF(x, 0, sliceW, image.Height), GraphicsUnit.Pixel)
                                          x += sliceW
                                          Using sf As New StringFormat With {.Alignment = If(PrintFooterAlign.ToString().EndsWith("Right"), StringAlignment.Far, If(PrintFooterAlign.ToString().EndsWith("Center"), StringAlignment.Center, StringAlignment.Near))}
                                              e.Graphics.DrawString("Page " & page, PrintFont, Brushes.Black, New RectangleF(m.Left, m.Bottom - footerH, m.Width, footerH), sf)
                                          End Using
                                          e.HasMorePages = x < image.Width
                                      End Sub
            Return doc
        End Function
    End Class
End Namespace
