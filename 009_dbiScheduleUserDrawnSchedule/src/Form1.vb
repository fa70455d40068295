Option Explicit On
Option Strict On
Imports Dbi
Imports Dbi.WinControl.Schedule

''' <summary>
''' Form1 builds a demo truck schedule of three building headers with four loading docks each,
''' spread over six working days. Its handlers take over painting of the header, footer, ruler,
''' bars, dead zones and scroll areas. Each custom painter is gated by its own checkbox, so clearing
''' a box hands that area back to the control's default drawing. The insert, size and move handlers
''' keep every booking at least two hours long and free of overlaps.
''' </summary>
Public Class Form1

#Region "Private Members"
   ''' <summary>
   ''' A green and blue palette shared by the paint handlers; the hex in each trailing comment is
   ''' the same value as the RGB arguments.
   ''' </summary>
   Private GREEN_DARK As Color = Color.FromArgb(33, 115, 70) 'Color("#217346")
   Private GREEN_LIGHT As Color = Color.FromArgb(159, 213, 183) 'Color("#9FD5B7")
   Private GREEN_MEDIUM As Color = Color.FromArgb(96, 192, 126) 'Color("#60C07E")

   Private BLUE_DARK As Color = Color.FromArgb(0, 114, 198) 'Color("#0072C6")
   Private BLUE_LIGHT As Color = Color.FromArgb(205, 230, 247) 'Color("#CDE6F7")
   Private BLUE_MEDIUM As Color = Color.FromArgb(102, 172, 222) 'Color("#66ACDE")

   ''' <summary>
   ''' Fonts reused by every paint pass instead of being created per call; FONT_LARGE also supplies
   ''' the family for the title font set at first draw.
   ''' </summary>
   Private FONT_SMALL As Font = New Font("Calibri", 11, FontStyle.Regular)
   Private FONT_MEDIUM As Font = New Font("Calibri", 11, FontStyle.Regular)
   Private FONT_LARGE As Font = New Font("Calibri", 14, FontStyle.Regular)
#End Region


   ''' <summary>
   ''' Runs once, when the control first draws, and builds all of the demo's layout and data before
   ''' any of the paint handlers below need them. The footer and line handlers rely on the structure
   ''' it creates: top-level items are headers, and their children are docks holding time bars.
   ''' </summary>
   Private Sub dbiSchedule1_FirstDraw(ByVal sender As Object, ByVal e As FirstDrawEventArgs) Handles dbiSchedule1.FirstDraw
      dbiSchedule1.TextAntiAlias = True
      dbiSchedule1.SnapToGrid = True
      ' TimeDistance is the pixel width the footer and line painters give to one hour slot, and
      ' the ruler painter uses it to space its stepped blocks.
      dbiSchedule1.TimeDistance = 100
      dbiSchedule1.GridFrequency = 25
      dbiSchedule1.HeaderLine = True
      dbiSchedule1.FooterLine = True

      dbiSchedule1.HeaderLineHeight = 56
      dbiSchedule1.FooterLineHeight = 24

      dbiSchedule1.ListWidth = 250

      dbiSchedule1.TitleHeight = 60
      dbiSchedule1.TitleText = "Cool Cold Storage"
      dbiSchedule1.TitleFont = New Font(FONT_LARGE.FontFamily, 20, FontStyle.Bold)
      dbiSchedule1.HorzGridLines = True

      ' Block mode matches the list-scroll checkbox, which starts checked, so
      ' UserDrawnListScrollArea fires from the start.
      dbiSchedule1.ListScrollViewType = enumListScrollViewType.Block

      ' Midnight of the current day; the dead zone below is placed relative to it.
      Dim beg As Date = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day, 0, 0, 0)
      Dim today As Date = New Date(Date.Today.Year, Date.Today.Month, 1, 0, 0, 0)

      'Create a Custom area.
      Dim ca1 As PIM.CustomArea = New PIM.CustomArea()
      ca1.BackColor = Color.FromArgb(96, 192, 126)
      ca1.Start = beg.AddHours(13)
      ca1.End = beg.AddHours(14)
      ca1.DeadZone = True

      Dim schItem As WinControl.Schedule.dbiScheduleItem
      Dim ProvisioningHeader As WinControl.Schedule.dbiScheduleItem
      Dim timeBarItem As WinControl.Schedule.dbiTimeBarItem
      Dim numNum As Integer

      ' Three passes, one per building header.
      For ir As Integer = 0 To 2

         If ir = 0 Then
            ProvisioningHeader = New WinControl.Schedule.dbiScheduleItem("Building A (Trucks in Dock)")
         ElseIf ir = 1 Then
            ProvisioningHeader = New WinControl.Schedule.dbiScheduleItem("Building B (Trucks in Dock)")
         Else
            ProvisioningHeader = New WinControl.Schedule.dbiScheduleItem("Building C (Trucks in Dock)")
         End If
         ProvisioningHeader.BackColor = GREEN_LIGHT
         ' UserDrawn on the header is what makes the control raise UserDrawnLine for that row,
         ' where the per-building truck counts are painted.
         ProvisioningHeader.UserDrawn = True

         ' Dock numbers run on across buildings: numNum = ir * 4 + npm, so building 0 gets docks 1
         ' to 4, building 1 gets 5 to 8 and building 2 gets 9 to 12.
         For npm As Integer = 1 To 4
            numNum = ir * 4 + npm
            schItem = New WinControl.Schedule.dbiScheduleItem("Loading Dock - " + numNum.ToString)
            schItem.CustomAreas.Add(ca1)

            ProvisioningHeader.Items.Add(schItem)

            ' Seed booking: dock 2 (ir 0, npm 2) gets 9:00 to 12:00 today, three hours, so it
            ' already meets the two-hour minimum.
            If ir = 0 And npm = 2 Then
               timeBarItem = New WinControl.Schedule.dbiTimeBarItem()
               timeBarItem.Start = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 9, 0, 0)
               timeBarItem.End = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 12, 0, 0)
               schItem.TimeBars.Add(timeBarItem)
            End If

            ' Seed booking: dock 7 (ir 1, npm 3) gets 10:00 to 13:00 today. It ends exactly where
            ' the dead zone begins.
            If ir = 1 And npm = 3 Then
               timeBarItem = New WinControl.Schedule.dbiTimeBarItem()
               timeBarItem.Start = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 10, 0, 0)
               timeBarItem.End = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 13, 0, 0)
               schItem.TimeBars.Add(timeBarItem)
            End If

         Next
         ' The header row is expanded so that its docks show. It is then marked Header and
         ' ReadOnly, so it acts as a group row rather than a bookable dock.
         ProvisioningHeader.ExpandAll()
         ProvisioningHeader.Header = True
         ProvisioningHeader.ReadOnly = True
         ProvisioningHeader.Font = FONT_LARGE
         dbiSchedule1.Items.Add(ProvisioningHeader)
      Next

      Dim schObj As WinControl.Schedule.dbiScheduleObject

      ' Six day blocks, from today through five days ahead, each running 7:00 to 17:00. The footer
      ' and line painters stop their hourly loops at 17:00 to match this range.
      For ik1 As Integer = 0 To 5
         schObj = New WinControl.Schedule.dbiScheduleObject()
         schObj.TimeType = WinControl.Schedule.enumTimeType.Standard
         schObj.Start = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 7, 0, 0).AddDays(ik1)
         schObj.End = schObj.Start.AddHours(10)
         ' Four ruler divisions split each hour into quarters; the custom ruler draws four stepped
         ' blocks per hour to match.
         schObj.RulerDivisions = 4
         dbiSchedule1.Schedules.Add(schObj)
      Next

      dbiSchedule1.CornerColor = GREEN_MEDIUM

   End Sub

   ''' <summary>
   ''' Paints both halves of the header band. The list half gets a logo and caption, and the
   ''' schedule half gets a warning icon and the two-hour minimum notice. The control only raises
   ''' this event while HeaderLine is on, and the header checkbox toggles that property.
   ''' </summary>
   Private Sub dbiSchedule1_UserDrawnHeader(ByVal sender As Object, ByVal e As UserDrawnHeaderEventArgs) Handles dbiSchedule1.UserDrawnHeader
      Dim image1 As Bitmap
      Dim stream1 As System.IO.Stream = Nothing

      If e.ListArea Then
         e.Graphics.FillRectangle(Brushes.White, e.Rect)
         ' The rectangle starts one pixel to the left and is one pixel wider, so its border meets
         ' the neighbouring cell's edge. It is one pixel shorter so the bottom edge stays inside
         ' the band.
         e.Graphics.DrawRectangle(Pens.Gray, e.Rect.X - 1, e.Rect.Y, e.Rect.Width + 1, e.Rect.Height - 1)

         ' If the embedded resource is missing, the stream is Nothing and the image and caption
         ' are skipped, leaving a plain white cell.
         stream1 = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnSchedule.LogisticsGlobe.gif")
         If (Not stream1 Is Nothing) Then
            image1 = New Bitmap(stream1)
            ' The logo is scaled to 86 pixels wide and to the header height less 4. With
            ' HeaderLineHeight 56 that is 52 pixels, leaving a margin inside the band.
            e.Graphics.DrawImage(image1, e.Rect.X + 1, e.Rect.Y + 1, 86, dbiSchedule1.HeaderLineHeight - 4)
            ' The caption's X comes from the bitmap's own width, not the 86 pixels it was drawn
            ' at. Its Y is a quarter of the way down the rect: 14 pixels for a 56-pixel band.
            e.Graphics.DrawString("Bluewater Freight", New Font("Calibri", 18, FontStyle.Bold), New SolidBrush(Color.FromArgb(255, 168, 168, 168)), New Point(image1.Width + 10, CInt(e.Rect.Y + e.Rect.Height / 4)))
            image1.Dispose()
         End If
      Else

         e.Graphics.FillRectangle(New SolidBrush(Color.White), e.Rect)
         e.Graphics.DrawRectangle(Pens.Gray, e.Rect.X - 1, e.Rect.Y, e.Rect.Width + 1, e.Rect.Height - 1)

         stream1 = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnSchedule.Warning.png")
         If (Not stream1 Is Nothing) Then
            image1 = New Bitmap(stream1)
            ' DrawImageUnscaled keeps the icon at its native size, 8 pixels in from the left edge.
            e.Graphics.DrawImageUnscaled(image1, e.Rect.X + 8, e.Rect.Y + 12)
            image1.Dispose()
         End If

         ' The text starts 42 pixels in, which leaves room for the icon drawn at an 8-pixel
         ' offset.
         e.Graphics.DrawString("Please NOTE : Minimum Dock time is 2 hours!.", FONT_LARGE, Brushes.Black, e.Rect.X + 42, e.Rect.Y + 20)
      End If
   End Sub

   ''' <summary>
   ''' Paints the footer band. The list half gets a caption, and the schedule half gets one cell per
   ''' hour showing the number of bookings, across all buildings and docks, that overlap that hour.
   ''' </summary>
   Private Sub dbiSchedule1_UserDrawnFooter(ByVal sender As Object, ByVal e As UserDrawnFooterEventArgs) Handles dbiSchedule1.UserDrawnFooter
      Dim first As Boolean = True
      Dim rectNext As Rectangle = New Rectangle()
      ' Centering in both directions places each hourly label in the middle of its cell.
      Dim stringF As StringFormat = New StringFormat()

      stringF.Alignment = StringAlignment.Center
      stringF.LineAlignment = StringAlignment.Center

      e.Graphics.FillRectangle(New SolidBrush(GREEN_DARK), e.Rect)
      e.Graphics.DrawRectangle(Pens.Gray, e.Rect.X - 1, e.Rect.Y, e.Rect.Width + 1, e.Rect.Height - 1)

      If e.ListArea Then
         e.Graphics.DrawString("Total Trucks in Dock", FONT_LARGE, Brushes.White, e.Rect, stringF)
      Else

         ' start and endDate bound the one-hour window being counted. They advance together by an
         ' hour each pass, so the window is always [start, start + 1h).
         Dim start As Date = e.LineStart
         Dim endDate As Date = e.LineStart.AddHours(1)
         Dim pen As Pen = New Pen(Color.White, 0)
         rectNext = e.Rect
         ' Each cell is one TimeDistance wide, so the cells line up with the hour columns of the
         ' schedule above.
         rectNext.Width = dbiSchedule1.TimeDistance
         ' The loop stops at the 17:00 end of each day block. When LineStart is 7:00 this gives
         ' ten cells, 7:00 through 16:00.
         While start.Hour < 17
            Dim count As Integer = 0
            ' Walks every header, every dock under it and every time bar on that dock, so the
            ' count covers the whole schedule rather than one building.
            For iro As Integer = 0 To dbiSchedule1.Items.Count - 1
               Dim provisioningHeader As WinControl.Schedule.dbiScheduleItem = dbiSchedule1.Items(iro)
               For ir As Integer = 0 To provisioningHeader.Items.Count - 1
                  ' The cast assumes every child of a header is a dbiScheduleItem, which holds for
                  ' the structure built at first draw.
                  Dim schedItem As WinControl.Schedule.dbiScheduleItem = CType(provisioningHeader.Items(ir), WinControl.Schedule.dbiScheduleItem)
                  For pir As Integer = 0 To schedItem.TimeBars.Count - 1
                     Dim timeBarItem As WinControl.Schedule.dbiTimeBarItem = schedItem.TimeBars(pir)
                     ' Half-open overlap test: a bar counts unless it starts at or after the
                     ' window end, or ends at or before the window start. Worked example with the
                     ' seed data: in the 10:00 cell, dock 2 (9 to 12) and dock 7 (10 to 13) both
                     ' count, giving 2. In the 12:00 cell, dock 2 ends at 12:00 and is excluded,
                     ' giving 1.
                     If Not ((timeBarItem.Start >= endDate) Or (timeBarItem.End <= start)) Then
                        count += 1
                     End If
                  Next
               Next
            Next

            e.Graphics.DrawString(start.ToShortTimeString & " - " & count.ToString, FONT_MEDIUM, Brushes.White, rectNext, stringF)
            ' No divider is drawn before the first cell, so only the boundaries between hours get
            ' a line.
            If first = True Then
               first = False
            Else
               e.Graphics.DrawLine(pen, rectNext.X, rectNext.Y + 1, rectNext.X, rectNext.Y + rectNext.Height - 1)
            End If
            start = start.AddHours(1)
            endDate = endDate.AddHours(1)
            ' Shifting X by one slot width keeps each label under its hour while start advances.
            rectNext.X += dbiSchedule1.TimeDistance
         End While
      End If
   End Sub

   'When the vertical lines and text are drawn the control will send each item that has a UserDrawnLine event field set to true
   'an event for the UserDrawnLine event. The user will have access to the location for the block being drawn and the
   'schedule item its associated with.
   Private Sub dbiSchedule1_UserDrawnLine(sender As Object, e As UserDrawnLineEventArgs) Handles dbiSchedule1.UserDrawnLine
      ' Like the footer, but scoped to a single building: it counts only the docks under
      ' e.ScheduleItem and paints the totals across that header row.
      Dim first As Boolean = True
      Dim rectNext As Rectangle = New Rectangle()
      Dim stringF As StringFormat = New StringFormat()

      ' When the box is cleared nothing is painted here, so the control's default row drawing
      ' shows instead.
      If chkUserDrawnLines.Checked Then
         Dim pen1 As Pen = New Pen(Color.FromArgb(111, 111, 111), 0)

         rectNext = e.Rect
         rectNext.Width = dbiSchedule1.TimeDistance

         stringF.Alignment = StringAlignment.Center
         stringF.LineAlignment = StringAlignment.Center

         ' The whole row is filled first so the hourly labels sit on a solid band rather than over
         ' the schedule grid.
         e.Graphics.FillRectangle(New SolidBrush(GREEN_LIGHT), e.Rect)
         Dim start As Date = e.LineStart
         Dim endDate As Date = e.LineStart.AddHours(1)
         ' Same hourly loop as the footer, stopping at 17:00. With the seed data, building B's row
         ' reads 1 in the 10:00, 11:00 and 12:00 cells, and 0 everywhere else.
         While start.Hour < 17
            Dim count As Integer = 0
            For ir As Integer = 0 To e.ScheduleItem.Items.Count - 1
               Dim schedItem As WinControl.Schedule.dbiScheduleItem = CType(e.ScheduleItem.Items(ir), WinControl.Schedule.dbiScheduleItem)
               For pir As Integer = 0 To schedItem.TimeBars.Count - 1
                  Dim timeBarItem As WinControl.Schedule.dbiTimeBarItem = schedItem.TimeBars(pir)
                  ' Same half-open overlap test as the footer, so a bar ending exactly on the hour
                  ' is not counted in the next hour.
                  If Not ((timeBarItem.Start >= endDate) Or (timeBarItem.End <= start)) Then
                     count += 1
                  End If
               Next
            Next

            e.Graphics.DrawString(start.ToShortTimeString & " - " & count.ToString, FONT_SMALL, Brushes.Black, rectNext, stringF)
            If first = True Then
               first = False
            Else
               e.Graphics.DrawLine(pen1, rectNext.X, rectNext.Y + 1, rectNext.X, rectNext.Y + rectNext.Height - 1)
            End If
            start = start.AddHours(1)
            endDate = endDate.AddHours(1)
            rectNext.X += dbiSchedule1.TimeDistance
         End While
         pen1.Dispose()
      End If

   End Sub

   'When the time bar is drawn the control will send each time bar that has a UserDrawnBar event field set to true
   'an event for the UserDrawnBar event. The user will have access to the rectangle in which the time bar is
   'getting painted as well as the time bar item information. The user will have the option of allowing the default
   'painting to take place (PaintBar = True and PaintText = True) or the user can do there own painting on the
   'time bar by telling the control not to do the painting by setting PaintBar = False and PaintText = False and
   'then doing the painting.
   Private Sub dbiSchedule1_UserDrawnBar(sender As Object, e As UserDrawnBarEventArgs) Handles dbiSchedule1.UserDrawnBar
      ' Draws each bar as a truck: a cab image on the left, a tail image on the right, outline
      ' strokes in between, and the start and end times as text. The rect copy shrinks as each
      ' piece is drawn, so later pieces only use the width that is left.
      Dim stream1 As System.IO.Stream = Nothing
      Dim rect As Rectangle = e.Rect
      Dim w As Integer
      Dim newImage As Bitmap
      Dim image1 As Bitmap

      If chkUserDrawnTimeBars.Checked Then
         ' Turning off PaintBar and PaintText stops the control from painting the default bar
         ' under or over the custom one.
         e.PaintBar = False
         e.PaintText = False

         ' A bar with no width skips all image work; cloning a zero-width region would fail.
         If rect.Width > 0 Then
            ' A selected bar uses a different cab image, so selection stays visible without the
            ' default paint.
            If e.TimeBarItem.IsSelected() Then
               stream1 = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnSchedule.Cab30Select.png")
            Else
               stream1 = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnSchedule.Cab30.png")
            End If

            If (Not stream1 Is Nothing) Then
               image1 = New Bitmap(stream1)

               ' The cab is cropped to the bar width. A bar narrower than the image shows only the
               ' image's leftmost w pixels.
               w = Math.Min(rect.Width, image1.Width)
               newImage = image1.Clone(New System.Drawing.Rectangle(0, 0, w, image1.Height), image1.PixelFormat)
               ' White pixels become transparent so the row colour shows around the cab.
               newImage.MakeTransparent(Color.White)

               e.Graphics.DrawImage(newImage, rect.X, rect.Y)
               image1.Dispose()
               newImage.Dispose()

               ' The drawn cab width is removed from the left of rect, so the tail and strokes use
               ' only the remaining span.
               rect.X += w
               rect.Width -= w
            End If
         End If

         If rect.Width > 0 Then
            stream1 = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnSchedule.Tail30.png")
            If (Not stream1 Is Nothing) Then
               image1 = New Bitmap(stream1)
               w = Math.Min(e.Rect.Width, image1.Width)
               ' When the bar is narrower than the tail image, the rightmost w pixels are cloned,
               ' so the visible part is the tail's back end.
               If e.Rect.Width < image1.Width Then
                  newImage = image1.Clone(New System.Drawing.Rectangle(image1.Width - w, 0, w, image1.Height), image1.PixelFormat)
               Else
                  newImage = image1.Clone(New System.Drawing.Rectangle(0, 0, image1.Width, image1.Height), image1.PixelFormat)
               End If

               ' The tail is right-aligned against the remaining span, and rect.Width then drops
               ' by w so the strokes stop where the tail begins.
               e.Graphics.DrawImage(newImage, rect.X + rect.Width - image1.Width, rect.Y)
               image1.Dispose()
               newImage.Dispose()

               rect.Width -= w
            End If

            ' The strokes are only drawn when width is still left after the cab and tail. A short
            ' bar shows just the images.
            If rect.Width > 0 Then
               Dim pen As System.Drawing.Pen = New System.Drawing.Pen(Color.FromArgb(131, 131, 131), 0)
               ' Dark lines at offsets 0 and 22 form the top and bottom edges of a 23-pixel-high
               ' body. Lighter lines at 1, 19 and 21 add inner shading.
               e.Graphics.DrawLine(pen, rect.X, rect.Y + 0, rect.X + rect.Width, rect.Y + 0)
               e.Graphics.DrawLine(pen, rect.X, rect.Y + 22, rect.X + rect.Width, rect.Y + 22)

               pen = New System.Drawing.Pen(Color.FromArgb(201, 201, 201), 0)
               e.Graphics.DrawLine(pen, rect.X, rect.Y + 1, rect.X + rect.Width, rect.Y + 1)
               e.Graphics.DrawLine(pen, rect.X, rect.Y + 19, rect.X + rect.Width, rect.Y + 19)
               e.Graphics.DrawLine(pen, rect.X, rect.Y + 21, rect.X + rect.Width, rect.Y + 21)
            End If

            ' The time text starts just past the cab, because rect.X was advanced by the cab
            ' width, and sits 4 pixels below the bar's top.
            e.Graphics.DrawString(CType(e.TimeBarItem, WinControl.Schedule.dbiTimeBarItem).Start.ToShortTimeString() & " - " & CType(e.TimeBarItem, WinControl.Schedule.dbiTimeBarItem).End.ToShortTimeString(), FONT_SMALL, Brushes.Black, rect.X, e.Rect.Y + 4)
         End If
      End If
   End Sub

   'The user has the option of drawing something in the ruler area that is not immediately available through the control.
   'The control will send an event for the UserDrawnRuler event and the user has the option of not odeing any painting
   'and allowing the default painting take place or the suer has the option of turning off the default painting and
   'coding their own painting for the ruler area. The rulerdivion property for the schedule time bar 
   ''determines how many vertical lines are drawn in between the sectional vertical line in the ruler area.
   Private Sub dbiSchedule1_UserDrawnRuler(sender As Object, e As UserDrawnRulerEventArgs) Handles dbiSchedule1.UserDrawnRuler
      ' The control calls this twice per ruler paint, as the description text for this checkbox
      ' states. The FirstDraw pass paints stepped blocks under the ruler text and lines. The
      ' second pass overlays an image and a bottom rule.
      Dim stream1 As System.IO.Stream = Nothing
      Dim w As Integer
      Dim bitmap As Drawing.Bitmap
      Dim rect As Rectangle = New Rectangle

      If chkUserDrawnRuler.Checked Then
         If e.FirstDraw Then
            w = CInt(e.Rect.Height / 8)
            w = 0
            ' Ten groups, one per hour from 7:00 to 17:00, and four blocks per group, one per
            ' ruler division.
            For s As Integer = 0 To 9
               For l As Integer = 0 To 3
                  ' Blocks are bottom-aligned and grow in eighths of the ruler height. For a
                  ' 40-pixel ruler, l = 0, 1, 2, 3 give heights 0, 5, 10 and 15, so each hour
                  ' shows a rising staircase. The l = 0 block has zero height and paints nothing.
                  rect.Y = CInt(e.Rect.Y + e.Rect.Height - ((CDbl(e.Rect.Height) / 8) * l))
                  rect.Height = CInt(e.Rect.Height / 8 * l)
                  ' X is the hour offset (w times TimeDistance) plus the quarter within the hour.
                  ' With TimeDistance 100, hour 2 and quarter 3 start 275 pixels in.
                  rect.X = CInt(e.Rect.X + (CInt(w) * dbiSchedule1.TimeDistance) + (l * dbiSchedule1.TimeDistance / 4))
                  rect.Width = CInt(dbiSchedule1.TimeDistance / 4)

                  e.Graphics.FillRectangle(New System.Drawing.SolidBrush(dbiSchedule1.BarSelectBackColor), rect)
                  e.Graphics.DrawLine(New System.Drawing.Pen(New System.Drawing.SolidBrush(dbiSchedule1.RulerLineColor)), New Point(rect.X, rect.Y), New System.Drawing.Point(rect.X, rect.Y + rect.Height))
                  e.Graphics.DrawLine(New System.Drawing.Pen(New System.Drawing.SolidBrush(dbiSchedule1.RulerLineColor)), New System.Drawing.Point(rect.X + rect.Width, rect.Y), New System.Drawing.Point(rect.X + rect.Width, rect.Y + rect.Height))
               Next
               w += 1
            Next
         Else
            stream1 = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnSchedule.Truck_dbilogistics.bmp")

            If (Not stream1 Is Nothing) Then
               Dim attr As System.Drawing.Imaging.ImageAttributes = New System.Drawing.Imaging.ImageAttributes()
               ' Setting the color key to TitleBackColor makes pixels of that colour in the bitmap
               ' transparent when it is drawn.
               attr.SetColorKey(dbiSchedule1.TitleBackColor, dbiSchedule1.TitleBackColor)
               bitmap = New Bitmap(stream1)

               ' In a ruler at least 300 pixels plus the bitmap width wide, the image sits 164
               ' pixels in from the right edge. A narrower ruler places it at a fixed 300 pixels
               ' from the left instead.
               If e.Rect.Width >= 300 + bitmap.Width Then
                  rect = New Rectangle(e.Rect.X + e.Rect.Width - 164, e.Rect.Y + 4, bitmap.Width, bitmap.Height)
               Else
                  rect = New Rectangle(e.Rect.X + 300, e.Rect.Y + 4, bitmap.Width, bitmap.Height)
               End If

               e.Graphics.DrawImage(bitmap, rect, 0, 0, bitmap.Width, bitmap.Height, System.Drawing.GraphicsUnit.Pixel, attr)
               bitmap.Dispose()
            End If

            'put the days "drawn" line on the rule so its easy to tell
            e.Graphics.DrawLine(Pens.Black, New System.Drawing.Point(e.Rect.X, e.Rect.Y + e.Rect.Height), New System.Drawing.Point(e.Rect.X + e.Rect.Width, e.Rect.Y + e.Rect.Height))
         End If
      End If
   End Sub

   'When painting is done for an item that has the UserDrawnBarAfter the control will fire the UserDrawnBarAfter event after the timebar
   'is painted. The user has access to information about the time bar item drawn in the item. The user also has the option of finding the
   'size and location of the bar drawn. The developer has the opportunity to draw items on top of the time bar item or after the time bar
   'item.
   Private Sub dbiSchedule1_UserDrawnBarAfter(sender As Object, e As UserDrawnBarAfterEventArgs) Handles dbiSchedule1.UserDrawnBarAfter
      ' Runs after the control has painted a bar, so anything drawn here lands on top of the bar,
      ' whether default or custom.
      Dim stream1 As System.IO.Stream = Nothing
      Dim y, x As Integer
      Dim image1 As Bitmap

      If chkUserDrawnTimeAfter.Checked Then

         x = 0
         y = 0

         ' The icon is centred vertically on the assumption that it is 22 pixels tall. For a
         ' 30-pixel bar, y is the bar's top plus 4.
         y = CInt(e.Rect.Y + ((e.Rect.Height - 22) / 2))
         ' The icon starts 20 pixels inside the bar's right end, so it overlaps the bar's tail.
         x = e.Rect.X + e.Rect.Width - 20

         stream1 = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnSchedule.MixedBoxes.png")

         If (Not stream1 Is Nothing) Then
            image1 = New Bitmap(stream1)
            e.Graphics.DrawImage(image1, x, y, image1.Size.Width, image1.Size.Height)
            image1.Dispose()
         End If
      End If

   End Sub

   'When the ruler title is going to be printed the control will fire the UserDrawnRulerTitle event. The event provides
   'the user the opportunity to make changes to the strings that would be displayed. 
   Private Sub dbiSchedule1_UserDrawnRulerTitle(sender As Object, e As UserDrawnRulerTitleEventArgs) Handles dbiSchedule1.UserDrawnRulerTitle
      ' A fixed en-US culture is used, so week numbers follow en-US rules: weeks begin on Sunday,
      ' and week 1 is the week containing January 1, whatever the machine's culture.
      If chkUserDrawnTitle.Checked Then
         Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
         Dim weekNum As Integer = culture.Calendar.GetWeekOfYear(e.DateTime, culture.DateTimeFormat.CalendarWeekRule, culture.DateTimeFormat.FirstDayOfWeek)

         ' The week number is appended to the text the control was about to draw, so the original
         ' date text is kept.
         e.Text = e.Text + " | Week " + weekNum.ToString
      End If
   End Sub

   ''' <summary>
   ''' Replaces the ruler's hour labels with words. Even hours are recoloured with TitleBackColor
   ''' and odd hours are set in bold; values outside 7 to 17 keep the control's defaults.
   ''' </summary>
   Private Sub dbiSchedule1_ValuePoint(sender As Object, e As ValuePointEventArgs) Handles dbiSchedule1.ValuePoint
      If chkValuePoint.Checked Then
         Select Case e.Value
            Case 7
               e.Text = "SEVEN am"
               e.Font = New Font("Calibri", 11, FontStyle.Bold)
            Case 8
               e.Text = "EIGHT am"
               e.ForeColor = dbiSchedule1.TitleBackColor
            Case 9
               e.Text = "NINE am"
               e.Font = New Font("Calibri", 11, FontStyle.Bold)
            Case 10
               e.Text = "TEN am"
               e.ForeColor = dbiSchedule1.TitleBackColor
            Case 11
               e.Text = "ELEVEN am"
               e.Font = New Font("Calibri", 11, FontStyle.Bold)
            Case 12
               e.Text = "NOON"
               ' Noon keeps its current colour but with alpha 100, so it appears faded, and is
               ' drawn in a larger 14-point bold font.
               e.ForeColor = Color.FromArgb(100, e.ForeColor)
               e.Font = New Font("Calibri", 14, FontStyle.Bold)
            Case 13
               e.Text = "ONE pm"
               e.Font = New Font("Calibri", 11, FontStyle.Bold)
            Case 14
               e.Text = "TWO pm"
               e.ForeColor = dbiSchedule1.TitleBackColor
            Case 15
               e.Text = "THREE pm"
               e.Font = New Font("Calibri", 11, FontStyle.Bold)
            Case 16
               e.Text = "FOUR pm"
               e.ForeColor = dbiSchedule1.TitleBackColor
            Case 17
               e.Text = "FIVE pm"
               e.Font = New Font("Calibri", 11, FontStyle.Bold)
         End Select
      End If
   End Sub


   'When a time bar is going to be inserted into a schedule item the control will fire the BeforeTimeBarInsert. The user has the option
   'of not allowing a time bar to be inserted into the schedule item but setting the AllowInsert property of the event to false.
   Private Sub dbiSchedule1_BeforeTimeBarInsert(sender As Object, e As BeforeTimeBarInsertEventArgs) Handles dbiSchedule1.BeforeTimeBarInsert
      ' Duration() makes the span positive, so a bar dragged right to left is measured correctly.
      ' A bar under two hours, such as 10:00 to 11:00, is stretched to start plus two hours (10:00
      ' to 12:00) rather than rejected.
      If e.TimeBarItem.End.Subtract(e.TimeBarItem.Start).Duration().TotalHours < 2 Then
         e.TimeBarItem.End = e.TimeBarItem.Start.AddHours(2)
      End If
      ' The conflict check runs after the stretch, so it tests the final span. A 10:00 to 11:00
      ' drop on dock 2 becomes 10:00 to 12:00, overlaps the 9:00 to 12:00 booking, and is refused.
      If dbiSchedule1.TimeBarConflicts(e.TimeBarItem, e.ScheduleItem).Count > 0 Then
         e.AllowInsert = False
      End If
   End Sub

   'If a time bar is being sized (the cursor triangles) the control will fire the AfterTimeBarSized event. The user has the opportunity to
   'do an undo on this event if they are choosing to not allow the sizing of the time bar.
   Private Sub dbiSchedule1_AfterTimeBarSized(sender As Object, e As AfterTimeBarSizedEventArgs) Handles dbiSchedule1.AfterTimeBarSized
      ' The control has already applied the resize at this point, so a resize that now overlaps
      ' another bar on the same item is rolled back with Undo.
      If dbiSchedule1.TimeBarConflicts(e.TimeBarItem, e.ScheduleItem).Count > 0 Then
         dbiSchedule1.Undo()
      End If
   End Sub

   'If a time bar is moved and dropped (moved to a different schedule or moved to a new time in the same schedule the control will fire the
   'AfterTimeBarMoved event. The user has the opportunity to perform an undo on this event if they are choosing to not allow the move to
   'take place.
   Private Sub dbiSchedule1_AfterTimeBarMoved(sender As Object, e As AfterTimeBarMovedEventArgs) Handles dbiSchedule1.AfterTimeBarMoved
      ' For a vertical move the bar is checked against the item it landed on. Otherwise it is
      ' checked against the item it came from, and any conflict is rolled back with Undo.
      If e.Vertical Then
         If dbiSchedule1.TimeBarConflicts(e.TimeBarItem, e.ScheduleItemTo).Count > 0 Then
            dbiSchedule1.Undo()
         End If
      Else
         If dbiSchedule1.TimeBarConflicts(e.TimeBarItem, e.ScheduleItemFrom).Count > 0 Then
            dbiSchedule1.Undo()
         End If
      End If
   End Sub

   'If a time bar is going to sized then the schedule control will fire the BeforeTimeBarSize event before the sizing
   'is actually done. The user has the opportunity to not allow the sizing by setting the AllowSize parameter of the
   'event to false.
   Private Sub dbiSchedule1_BeforeTimeBarSize(sender As Object, e As BeforeTimeBarSizeEventArgs) Handles dbiSchedule1.BeforeTimeBarSize
      ' Resizing below two hours is refused before it happens, while insertion stretches short
      ' bars instead. The test reads the whole length of the positive span, so 1 h 45 min is
      ' refused.
      If e.End.Subtract(e.Start).Duration().TotalHours < 2 Then
         e.AllowSize = False
      End If

   End Sub


   ''' <summary>
   ''' Handles the checkboxes that have no handler of their own. It updates the description, toggles
   ''' HeaderLine or FooterLine where the box maps to a control property, and repaints so that each
   ''' paint handler reads the new checkbox state on its next call.
   ''' </summary>
   Private Sub chkUserDrawn_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserDrawnTimeBars.CheckedChanged, chkUserDrawnTimeAfter.CheckedChanged, chkValuePoint.CheckedChanged, chkUserDrawnTitle.CheckedChanged, chkUserDrawnRuler.CheckedChanged, chkUserDrawnLines.CheckedChanged, chkUserDrawnHeader.CheckedChanged, chkUserDrawnFooter.CheckedChanged
      Dim chk As CheckBox = CType(sender, CheckBox)

      Select Case chk.Name
         Case "chkUserDrawnHeader"
            lblDescription.Text = "NOTE: The UserDrawnHeader event is fired by the control when it goes to paint the header area as the " + _
               "result of having the HeaderLine property of the control set to true."
            ' For the header and footer, clearing the box removes the band entirely, because the
            ' control only raises these events while the line is on.
            dbiSchedule1.HeaderLine = chkUserDrawnHeader.Checked
         Case "chkUserDrawnFooter"
            lblDescription.Text = "NOTE: The UserDrawnFooter event is fired by the control when it goes to paint the footer area as the " + _
               "result of having the FooterLine property of the control set to true."
            dbiSchedule1.FooterLine = chkUserDrawnFooter.Checked
         Case "chkUserDrawnLines"
            lblDescription.Text = "NOTE: The UserDrawnLine event fires once for each list item that has its UserDrawn property set to true. It fires " + _
               "once for the Scheduling area and once for the map area (if it is visible)."
         Case "chkValuePoint"
            lblDescription.Text = "NOTE: The ValuePoint event is fired just before the time value text in the ruler area is painted. The " + _
               "developer can code here to make changes to the text, forecolor, and font."
         Case "chkUserDrawnTimeBars"
            lblDescription.Text = "NOTE: The UserDrawnBar event fires just before any time bar is painted. The developer has the option of " + _
               "overriding the painting of any time bar by setting the PaintBar and PaintText parameter of the event to false."
         Case "chkUserDrawnTimeAfter"
            lblDescription.Text = "NOTE: The UserDrawnBarAfter event is fired after a time bar has been painted. The purpose of the event is " + _
               "to allow the developer further control over the painting of a time bar for the purpose of adding additional items."
         Case "chkUserDrawnTitle"
            lblDescription.Text = "NOTE: The UserDrawnRulerTitle event is fired just before the text in the ruler title area is painted. The event " + _
               "provides an opportunity for the developer to code changes to the text."
         Case "chkUserDrawnRuler"
            lblDescription.Text = "NOTE: The UserDrawnRuler event is fired twice each time the ruler is painted. The first call is fired " + _
               "after the backgound of the ruler has been painted, but before the text or lines are painted. The second time is after all items " + _
               "in the ruler are painted."
         Case "chkUserDrawnCustomArea"
            lblDescription.Text = "NOTE: The UserDrawnCustomArea event is fired before a custom area is drawn. The developer has the option to " + _
               "override the default painting routines to provide their own."
         Case "chkUserDrawnScroll"
            lblDescription.Text = "NOTE: The UserDrawnListScrollArea event is fired before scroll bar area in the list is drawn. This event " + _
               "will only fire if the ListViewScrollType property is set to 'Block'."
         Case "chkUserDrawnScheduleScroll"
            lblDescription.Text = "NOTE: The UserDrawnSchedScrollArea event is fired before the scroll bar area in the schedule is drawn. This " + _
               "event will only fire if the SchedScrollViewType property is set to 'Block'."
         Case "chkUserDrawnVerticalScroll"
            lblDescription.Text = "NOTE: The UserDrawnVerticalScrollArea event is fired before the vertical scroll bar area is drawn. This " + _
               "event will only fire if the VertScrollViewType property is set to 'Block'."
      End Select
      ' The repaint is what applies the change. The paint handlers read the checkboxes only while
      ' drawing.
      dbiSchedule1.InvalidateControl()
   End Sub

   ''' <summary>
   ''' Shows the same description text as the check handlers while the pointer is over a box, so the
   ''' user can read about an option without toggling it.
   ''' </summary>
   Private Sub chkUserDrawn_MouseEnter(sender As Object, e As EventArgs) Handles chkUserDrawnTimeBars.MouseEnter, chkUserDrawnTimeAfter.MouseEnter, chkValuePoint.MouseEnter, chkUserDrawnTitle.MouseEnter, chkUserDrawnRuler.MouseEnter, chkUserDrawnLines.MouseEnter, chkUserDrawnHeader.MouseEnter, chkUserDrawnFooter.MouseEnter, chkUserDrawnScroll.MouseEnter, chkUserDrawnCustomArea.MouseEnter, chkUserDrawnVerticalScroll.MouseEnter, chkUserDrawnScheduleScroll.MouseEnter
      Dim chk As CheckBox = CType(sender, CheckBox)

      Select Case chk.Name
         Case "chkUserDrawnHeader"
            lblDescription.Text = "NOTE: The UserDrawnHeader event is fired by the control when it goes to paint the header area as the " + _
               "result of having the HeaderLine property of the control set to true."
         Case "chkUserDrawnFooter"
            lblDescription.Text = "NOTE: The UserDrawnFooter event is fired by the control when it goes to paint the footer area as the " + _
               "result of having the FooterLine property of the control set to true."
         Case "chkUserDrawnLines"
            lblDescription.Text = "NOTE: The UserDrawnLine event fires once for each list item that has its UserDrawn property set to true. It fires " + _
               "once for the Scheduling area and once for the map area (if it is visible)."
         Case "chkValuePoint"
            lblDescription.Text = "NOTE: The ValuePoint event is fired just before the time value text in the ruler area is painted. The " + _
               "developer can code here to make changes to the text, forecolor, and font."
         Case "chkUserDrawnTimeBars"
            lblDescription.Text = "NOTE: The UserDrawnBar event fires just before any time bar is painted. The developer has the option of " + _
               "overriding the painting of any time bar by setting the PaintBar and PaintText parameter of the event to false."
         Case "chkUserDrawnTimeAfter"
            lblDescription.Text = "NOTE: The UserDrawnBarAfter event is fired after a time bar has been painted. The purpose of the event is " + _
               "to allow the developer further control over the painting of a time bar for the purpose of adding additional items."
         Case "chkUserDrawnTitle"
            lblDescription.Text = "NOTE: The UserDrawnRulerTitle event is fired just before the text in the ruler title area is painted. The event " + _
               "provides an opportunity for the developer to code changes to the text."
         Case "chkUserDrawnRuler"
            lblDescription.Text = "NOTE: The UserDrawnRuler event is fired twice each time the ruler is painted. The first call is fired " + _
               "after the backgound of the ruler has been painted, but before the text or lines are painted. The second time is after all items " + _
               "in the ruler are painted."
         Case "chkUserDrawnCustomArea"
            lblDescription.Text = "NOTE: The UserDrawnCustomArea event is fired before a custom area is drawn. The developer has the option to " + _
               "override the default painting routines to provide their own."
         Case "chkUserDrawnScroll"
            lblDescription.Text = "NOTE: The UserDrawnListScrollArea event is fired before scroll bar area in the list is drawn. This event " + _
               "will only fire if the ListViewScrollType property is set to 'Block'."
         Case "chkUserDrawnScheduleScroll"
            lblDescription.Text = "NOTE: The UserDrawnSchedScrollArea event is fired before the scroll bar area in the schedule is drawn. This " + _
               "event will only fire if the SchedScrollViewType property is set to 'Block'."
         Case "chkUserDrawnVerticalScroll"
            lblDescription.Text = "NOTE: The UserDrawnVerticalScrollArea event is fired before the vertical scroll bar area is drawn. This " + _
               "event will only fire if the VertScrollViewType property is set to 'Block'."
      End Select

   End Sub

   ''' <summary>
   ''' Clears the description when the pointer leaves any of the eight boxes listed in its Handles
   ''' clause.
   ''' </summary>
   Private Sub chkUserDrawn_MouseLeave(sender As Object, e As EventArgs) Handles chkUserDrawnTimeBars.MouseLeave, chkUserDrawnTimeAfter.MouseLeave, chkValuePoint.MouseLeave, chkUserDrawnTitle.MouseLeave, chkUserDrawnRuler.MouseLeave, chkUserDrawnLines.MouseLeave, chkUserDrawnHeader.MouseLeave, chkUserDrawnFooter.MouseLeave
      lblDescription.Text = ""
   End Sub

   Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
      Me.Close()
   End Sub

   ''' <summary>
   ''' The custom-area box has its own handler, which repaints the schedule and shows the
   ''' description.
   ''' </summary>
   Private Sub chkUserDrawnCustomArea_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserDrawnCustomArea.CheckedChanged
      dbiSchedule1.Invalidate()
      lblDescription.Text = "NOTE: The UserDrawnCustomArea event is fired before a custom area is drawn. The developer has the option to " + _
               "override the default painting routines to provide their own."
   End Sub

   ''' <summary>
   ''' Paints each dead zone as a horizontal light-to-medium green gradient with a dark border and a
   ''' centred caption. Setting PaintArea to False stops the control's own fill, set from
   ''' ca1.BackColor, from being drawn as well.
   ''' </summary>
   Private Sub dbiSchedule1_UserDrawnCustomArea(sender As Object, e As UserDrawnCustomAreaEventArgs) Handles dbiSchedule1.UserDrawnCustomArea
      Dim sf As StringFormat = New StringFormat()
      If chkUserDrawnCustomArea.Checked Then
         e.PaintArea = False
         dbiSchedule1.PaintBackground(e.Graphics, e.Rect, GREEN_LIGHT, GREEN_MEDIUM, enumFillType.GradientHorz)
         ' Four separate lines form the border along the rect's exact edges, including the right
         ' and bottom, so it matches the area bounds.
         e.Graphics.DrawLine(New Pen(New SolidBrush(GREEN_DARK)), New Point(e.Rect.X, e.Rect.Y), New Point(e.Rect.X, e.Rect.Y + e.Rect.Height))
         e.Graphics.DrawLine(New Pen(New SolidBrush(GREEN_DARK)), New Point(e.Rect.X + e.Rect.Width, e.Rect.Y), New Point(e.Rect.X + e.Rect.Width, e.Rect.Y + e.Rect.Height))
         e.Graphics.DrawLine(New Pen(New SolidBrush(GREEN_DARK)), New Point(e.Rect.X, e.Rect.Y), New Point(e.Rect.X + e.Rect.Width, e.Rect.Y))
         e.Graphics.DrawLine(New Pen(New SolidBrush(GREEN_DARK)), New Point(e.Rect.X, e.Rect.Y + e.Rect.Height), New Point(e.Rect.X + e.Rect.Width, e.Rect.Y + e.Rect.Height))

         sf.Alignment = StringAlignment.Center
         sf.LineAlignment = StringAlignment.Center

         Using sb As SolidBrush = New SolidBrush(GREEN_DARK)
            e.Graphics.DrawString("Dead Zone", FONT_MEDIUM, sb, e.Rect, sf)
         End Using
      End If

      ' The StringFormat is created whether or not the box is checked, so it is disposed on both
      ' paths.
      sf.Dispose()
   End Sub

   ''' <summary>
   ''' Switches the list scroll area between Block and Normal. The UserDrawnListScrollArea painter
   ''' below only has an effect in Block mode.
   ''' </summary>
   Private Sub chkUserDrawnScroll_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserDrawnScroll.CheckedChanged
      lblDescription.Text = "NOTE: The UserDrawnListScrollArea event is fired before the scroll bar area in the list is drawn. This event " + _
               "will only fire if the ListViewScrollType property is set to 'Block'."
      If chkUserDrawnScroll.Checked Then
         dbiSchedule1.ListScrollViewType = enumListScrollViewType.Block
      Else
         dbiSchedule1.ListScrollViewType = enumListScrollViewType.Normal
      End If

   End Sub

   ''' <summary>
   ''' Fills the list scroll area with the same horizontal green gradient as the dead zones.
   ''' </summary>
   Private Sub dbiSchedule1_UserDrawnListScrollArea(sender As Object, e As UserDrawnListScrollAreaEventArgs) Handles dbiSchedule1.UserDrawnListScrollArea
      dbiSchedule1.PaintBackground(e.Graphics, e.Rect, GREEN_LIGHT, GREEN_MEDIUM, enumFillType.GradientHorz)
   End Sub

   ''' <summary>
   ''' Same toggle for the schedule scroll area, which uses SchedScrollViewType.
   ''' </summary>
   Private Sub chkUserDrawnScheduleScroll_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserDrawnScheduleScroll.CheckedChanged
      lblDescription.Text = "NOTE: The UserDrawnSchedScrollArea event is fired before the scroll bar area in the schedule is drawn. This " + _
               "event will only fire if the SchedScrollViewType property is set to 'Block'."
      If chkUserDrawnScheduleScroll.Checked Then
         dbiSchedule1.SchedScrollViewType = enumSchedScrollViewType.Block
      Else
         dbiSchedule1.SchedScrollViewType = enumSchedScrollViewType.Normal
      End If
   End Sub

   Private Sub dbiSchedule1_UserDrawnSchedScrollArea(sender As Object, e As UserDrawnSchedScrollAreaEventArgs) Handles dbiSchedule1.UserDrawnSchedScrollArea
      dbiSchedule1.PaintBackground(e.Graphics, e.Rect, GREEN_LIGHT, GREEN_MEDIUM, enumFillType.GradientHorz)
   End Sub

   ''' <summary>
   ''' Same toggle for the vertical scroll area, which uses VertScrollViewType.
   ''' </summary>
   Private Sub chkUserDrawnVerticalScroll_CheckedChanged(sender As Object, e As EventArgs) Handles chkUserDrawnVerticalScroll.CheckedChanged
      lblDescription.Text = "NOTE: The UserDrawnVerticalScrollArea event is fired before the vertical scroll bar area is drawn. This " + _
               "event will only fire if the VertScrollViewType property is set to 'Block'."
      If chkUserDrawnVerticalScroll.Checked Then
         dbiSchedule1.VertScrollViewType = enumVertScrollViewType.Block
      Else
         dbiSchedule1.VertScrollViewType = enumVertScrollViewType.Normal
      End If
   End Sub

   ''' <summary>
   ''' A vertical gradient is used here, where the horizontal scroll areas use a horizontal one.
   ''' </summary>
   Private Sub dbiSchedule1_UserDrawnVerticalScrollArea(sender As Object, e As UserDrawnVerticalScrollAreaEventArgs) Handles dbiSchedule1.UserDrawnVerticalScrollArea
      dbiSchedule1.PaintBackground(e.Graphics, e.Rect, GREEN_LIGHT, GREEN_MEDIUM, enumFillType.GradientVert)
   End Sub
End Class
