Imports System.IO
Imports System.Reflection
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule

''' <summary>
''' Builds a sample tree of twenty parent rows, each with two children holding two grandchildren,
''' and paints the title, the percent column header, the percent cells and the parent rows by hand
''' when the matching check boxes are ticked. Each paint starts by emptying m_arrMyItems, and
''' painting each parent row registers rectangles for its two buttons and its text label there.
''' NodeClick, BeforeNodeSelect and BeforeCellEdit hit-test those rectangles, so they act only on
''' what the most recent paint drew. The two buttons flip bits &amp;H1 and &amp;H2 of a parent's
''' Data, and the next paint reads those bits to pick the on or off bitmap.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Kinds of hot region registered while painting a parent row; NodeClick dispatches on this
    ''' value.
    ''' </summary>
    Public Enum enumItemType
        None
        Button1
        Button2
        Editbox
    End Enum

	''' <summary>
	''' Background colours for the row-number block. The Mod 5 in PaintIntroColumn only reaches
	''' indexes 0 to 4.
	''' </summary>
	Private m_clrBlock(5) As System.Drawing.Color
	''' <summary>
	''' Shared by the painted label and the edit box in BeforeCellEdit, so edited text matches the
	''' painted text.
	''' </summary>
	Private m_fntText As Font = Nothing

	''' <summary>
	''' Hot regions from the last paint, each built from a rectangle, an enumItemType and its node.
	''' </summary>
	Private m_arrMyItems As New List(Of MyListItems.CMyListItems)


	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim int As Int32

		' EditAutoSize is off so that BeforeCellEdit can size and place the edit box itself.
		Me.dbiSchedule1.FocusBorder = False
		Me.dbiSchedule1.DisplayTitle = True
		Me.dbiSchedule1.DisplayHeader = True
		Me.dbiSchedule1.TreeLevelIndent = 20
		Me.dbiSchedule1.ListWidth = 500
		Me.dbiSchedule1.EditAutoSize = False
		Me.dbiSchedule1.TitleText = "DBI Logistics"
		Me.dbiSchedule1.FillList = True

		Me.m_clrBlock(0) = System.Drawing.Color.Khaki
		Me.m_clrBlock(1) = System.Drawing.Color.Ivory
		Me.m_clrBlock(2) = System.Drawing.Color.Cornsilk
		Me.m_clrBlock(3) = System.Drawing.Color.BlanchedAlmond
		Me.m_clrBlock(4) = System.Drawing.Color.Bisque

		Me.m_fntText = New Font("Calibri", 11)

		' Starts with no hot regions; they are added only while rows are painted.
		Me.m_arrMyItems.Clear()


		'Column Definitions

		Dim objCol As New dbiColumnItem("Column #1", 180)
		Me.dbiSchedule1.Columns.Add(objCol)

		' Column index 1 is the one the UserDrawnCell and UserDrawnColumnHeader handlers draw as a
		' percent bar.
		objCol = New dbiColumnItem("Percent" & vbCrLf & "Complete", 100)
		Me.dbiSchedule1.Columns.Add(objCol)

		objCol = New dbiColumnItem("Column #3", 120)
		Me.dbiSchedule1.Columns.Add(objCol)

		Dim objNode1 As dbiScheduleItem
		Dim objNode2 As dbiScheduleItem

		Dim objRand As New Random
		Dim objSched As dbiScheduleObject

		For int = 1 To 20
			objNode1 = New dbiScheduleItem("User Drawn Node " & int.ToString)
			objNode1.Header = True
			' Data 0 clears both button bits, so both buttons start in the off state.
			objNode1.Data = 0
			objNode1.Expand()

			Dim int1 As Int32
			Dim int2 As Int32
			Dim iTotal As Int32
			Dim dbl As Double

			For int1 = 1 To 2
				int2 = objRand.Next(0, 100)

				objNode2 = New dbiScheduleItem("Child Item " & int1.ToString & ";;More")
				objNode2.Data = 6 + (int1 * 6)

				Dim objNode3 As dbiScheduleItem

				iTotal = 0
				int2 = objRand.Next(0, 100)

				' The grandchild's text carries its percent in the same "n%" form that
				' UserDrawnCell later parses from column 1.
				objNode3 = New dbiScheduleItem("Grand Child Item " & int1.ToString & ";" & int2.ToString & "%;More")
				objNode3.Data = 8 + (int1 * 5)
				iTotal += int2

				objNode2.Items.Add(objNode3)

				int2 = objRand.Next(0, 100)

				objNode3 = New dbiScheduleItem("Grand Child Item " & int1.ToString & ";" & int2.ToString & "%;More")
				objNode3.Data = 8 + (int1 * 5)
				iTotal += int2

				objNode2.Items.Add(objNode3)

				' The child's percent is the mean of its two grandchildren, e.g. 37 and 50 give 87
				' / 2 = 43.5 and the cell text "43.5%".
				dbl = iTotal / objNode2.Items.Count
				objNode2.SetCellText(1, dbl.ToString & "%")

				objNode1.Items.Add(objNode2)
			Next

			Me.dbiSchedule1.Items.Add(objNode1)
		Next

		objSched = New dbiScheduleObject()
		' The timeline runs from 08:00 today for 16 hours, ending at midnight.
		objSched.Start = Date.Today.AddHours(8)
		objSched.End = objSched.Start.AddHours(16)

		objSched.RulerBackColor = System.Drawing.Color.White

		Me.dbiSchedule1.Schedules.Add(objSched)

	End Sub

	Private Sub dbiSchedule1_BeforePaint(ByVal sender As System.Object, ByVal e As Dbi.WinControl.BeforePaintEventArgs) Handles dbiSchedule1.BeforePaint
		' Clears the hot regions before each paint; without this, regions from earlier paints at
		' old scroll positions would pile up and keep catching clicks.
		Me.m_arrMyItems.Clear()

	End Sub

	Private Sub dbiSchedule1_UserDrawnNode(ByVal sender As System.Object, ByVal e As Dbi.WinControl.UserDrawnNodeEventArgs) Handles dbiSchedule1.UserDrawnNode

		If Me.checkBoxUDNodes.Checked Then

			' Only parent rows are custom drawn. PaintNode = False suppresses the default drawing,
			' and the three helpers paint left to right: number block, buttons, label.
			If e.Item.Header Then
				e.PaintNode = False
				Me.PaintIntroColumn(e.Graphics, e.Rect, e.NodeItem)
				Me.PaintLineButtons(e.Graphics, e.Rect, e.NodeItem)
				Me.PaintItemText(e.Graphics, e.Rect, e.NodeItem)
			End If

		End If

	End Sub

	Private Sub dbiSchedule1_UserDrawnCell(ByVal sender As System.Object, ByVal e As Dbi.WinControl.UserDrawnCellEventArgs) Handles dbiSchedule1.UserDrawnCell

		If Me.checkBoxUDCells.Checked Then

			If e.ColumnIndex = 1 Then
				Dim pen As System.Drawing.Pen
				Dim rect As System.Drawing.Rectangle
				Dim rectF As System.Drawing.Rectangle
				Dim sBrush As System.Drawing.Brush
				Dim rectClip1 As System.Drawing.Rectangle
				Dim rectClip2 As System.Drawing.Rectangle

				e.PaintCell = False

				' White text only when the row is selected and the control has focus; otherwise
				' black.
				If e.NodeItem.Selected And Me.dbiSchedule1.Focused Then
					sBrush = New SolidBrush(System.Drawing.Color.White)
				Else
					sBrush = New SolidBrush(System.Drawing.Color.Black)
				End If

				rectClip2 = e.Rect

				' The outline box covers the middle half of the cell's height, e.g. height 30
				' gives top Y+8 and height 15.
				rect = New System.Drawing.Rectangle(rectClip2.X, CInt(e.Rect.Y + (e.Rect.Height / 4)), _
				   e.Rect.Width, CInt(e.Rect.Height / 2))

				rectClip1 = e.Rect
				rectClip2 = e.Rect

				Dim percent1 As Integer

				' Bar length is the cell width scaled by the percent, e.g. width 100 and "45.5%"
				' give 45.5, which Convert.ToInt32 rounds to 46.
				percent1 = System.Convert.ToInt32((e.Rect.Width * (Convert.ToDecimal(e.NodeItem.GetCellText(e.ColumnIndex).Replace("%", "")) / 100)))

				rectClip1 = New System.Drawing.Rectangle(rectClip1.X, CInt(e.Rect.Y + (e.Rect.Height / 4)), _
				   percent1, CInt(e.Rect.Height / 2))

				Using selBrush As New SolidBrush(Me.dbiSchedule1.RulerSelectColor)
					e.Graphics.FillRectangle(selBrush, rectClip1)
				End Using

				Dim tSize As System.Drawing.SizeF
				tSize = e.Graphics.MeasureString(e.NodeItem.GetCellText(e.ColumnIndex), CType(Me.dbiSchedule1.ListFont, System.Drawing.Font))

				' Centres the text horizontally on its measured width, a third of the way down.
				rectF = New System.Drawing.Rectangle(CInt(e.Rect.X + (e.Rect.Width / 2) - (tSize.Width / 2)), CInt(e.Rect.Y + (e.Rect.Height / 3)), _
				   rectClip2.Width - 2, e.Rect.Height)

				' Keeps text wider than the cell pinned to the cell's left edge instead of
				' starting left of it.
				If rectF.X < e.Rect.X Then
					rectF.X = e.Rect.X
				End If

				Using sfCell As New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.NoWrap)
					e.Graphics.DrawString(e.NodeItem.GetCellText(e.ColumnIndex), CType(Me.dbiSchedule1.ListFont, System.Drawing.Font), sBrush, rectF, sfCell)
				End Using
				pen = New System.Drawing.Pen(sBrush)
				e.Graphics.DrawRectangle(pen, rect)
				pen.Dispose()
				sBrush.Dispose()

			End If

		End If

	End Sub


	Private Sub dbiSchedule1_UserDrawnColumnHeader(ByVal sender As System.Object, ByVal e As Dbi.WinControl.UserDrawnColumnHeaderEventArgs) Handles dbiSchedule1.UserDrawnColumnHeader

		If Me.checkBoxUDColumnHeaders.Checked Then

			' Every header gets a white background while the option is on, but only column 1 turns
			' off default painting.
			e.Graphics.FillRectangle(System.Drawing.Brushes.White, e.Rect)

			If e.ColumnIndex = 1 Then
				Dim rect As System.Drawing.Rectangle
				Dim rectClip2 As System.Drawing.Rectangle
				Dim tSize As System.Drawing.SizeF

				e.PaintHeader = False

				' The bar is half the column wide, starts a quarter of the way in, and is 14
				' pixels tall.
				rectClip2 = New System.Drawing.Rectangle(CInt(e.Rect.X + (e.ColumnItem.Width / 4)), CInt(e.Rect.Y + (e.Rect.Height / 3)), CInt(e.ColumnItem.Width / 2), 14)

				Using selBrush As New SolidBrush(Me.dbiSchedule1.RulerSelectColor)
					e.Graphics.FillRectangle(selBrush, rectClip2)
				End Using

				Using pctFont As New System.Drawing.Font("Calibri", 8)
					tSize = e.Graphics.MeasureString("%", pctFont)
					rect = New System.Drawing.Rectangle(CInt((e.Rect.X + (e.Rect.Width / 2)) - (tSize.Width / 2)), CInt(e.Rect.Y + (e.Rect.Height / 3)), CInt(tSize.Width), rectClip2.Height - 2)

					' The "%" sign is drawn only if its measured width fits inside the bar.
					If rect.Width <= rectClip2.Width Then
						e.Graphics.DrawString("%", pctFont, System.Drawing.Brushes.Black, rect)
					End If
				End Using

				e.Graphics.DrawRectangle(Pens.Black, New Rectangle(CInt(e.Rect.X + (e.ColumnItem.Width / 4)), CInt(e.Rect.Y + (e.Rect.Height / 3)), CInt(e.ColumnItem.Width / 2), 14))

			End If

		End If

	End Sub

	Private Sub dbiSchedule1_UserDrawnTitle(ByVal sender As System.Object, ByVal e As Dbi.WinControl.UserDrawnTitleEventArgs) Handles dbiSchedule1.UserDrawnTitle

		If Me.checkBoxUDTitle.Checked Then
			Dim stream As System.IO.Stream
			Dim bmp As Bitmap

			stream = Nothing
			bmp = Nothing

			stream = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnList.LogisticsGlobeBlueBack36h.png")

			If stream IsNot Nothing Then

				Dim iAttr As ImageAttributes

				iAttr = New System.Drawing.Imaging.ImageAttributes()
				' Using the same colour as both ends of the key range makes only the title's exact
				' background colour transparent in the image.
				iAttr.SetColorKey(Me.dbiSchedule1.TitleBackColor, Me.dbiSchedule1.TitleBackColor)

				bmp = New Bitmap(stream)

				e.Graphics.DrawImage(bmp, New System.Drawing.Rectangle(e.Rect.X + 5, e.Rect.Y + 1, bmp.Width, bmp.Height), 0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel, iAttr)

				bmp.Dispose()
				iAttr.Dispose()
			End If

			' Default title painting is suppressed whether or not the image was found.
			e.PaintTitle = False

			Dim str1, str2, str3, str4 As String
			Dim X1, X3, X4 As Int32

			Dim textsize As SizeF

			str3 = "D"
			str1 = "B"
			str4 = "I"
			str2 = "Logistics"

			Dim font = New Font("Calibri", 18, FontStyle.Regular)
			Dim font2 = New Font("Calibri", 18, FontStyle.Bold)

			textsize = e.Graphics.MeasureString(str3, font)

			X4 = CInt(textsize.Width)

			textsize = e.Graphics.MeasureString(str1, font)

			X1 = CInt(textsize.Width)

			textsize = e.Graphics.MeasureString(str4, font)

			X3 = CInt(textsize.Width)
			Dim sz As System.Drawing.SizeF = e.Graphics.MeasureString(str2, font2)
			Dim grayBrush As New SolidBrush(System.Drawing.Color.Gainsboro)
			Dim whiteBrush As New SolidBrush(System.Drawing.Color.White)

			' The letters start 76 pixels in, right of the image. Each next letter begins 5 pixels
			' before the end of the previous one's width and sits 5 pixels lower, giving a stepped
			' line from Y-5 to Y+5. "Logistics" follows the last letter.
			Dim PTw As Point = New Point(e.Rect.X + 10 + 66, e.Rect.Y - 5)
			Dim PTl As Point = New Point(PTw.X + X4 - 5, e.Rect.Y)
			Dim PTu As Point = New Point(PTl.X + X1 - 5, e.Rect.Y + 5)
			Dim PTLogistics As Point = New Point(PTu.X + X3, CInt(e.Rect.Y + (e.Rect.Height / 8)))

			e.Graphics.DrawString(str3, font, grayBrush, PTw)
			e.Graphics.DrawString(str1, font, grayBrush, PTl)
			e.Graphics.DrawString(str4, font, grayBrush, PTu)
			e.Graphics.DrawString(str2, font2, whiteBrush, PTLogistics)

			font.Dispose()
			font2.Dispose()
			grayBrush.Dispose()
			whiteBrush.Dispose()

			stream = Nothing
			bmp = Nothing

			stream = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnList.Truck_dbilogisticsBlueBackShort.bmp")

			If stream IsNot Nothing Then

				Dim iAttr As ImageAttributes
				Dim rectBMP As System.Drawing.Rectangle

				iAttr = New System.Drawing.Imaging.ImageAttributes()
				iAttr.SetColorKey(Me.dbiSchedule1.TitleBackColor, Me.dbiSchedule1.TitleBackColor)

				bmp = New Bitmap(stream)

				' The truck is right-aligned with a 3-pixel margin only when that leaves it at
				' X+225 or beyond. Otherwise it is pinned at X+224. With a 100-pixel bitmap,
				' widths of 328 or more right-align it, so it never starts left of the lettering
				' area.
				If e.Rect.Width >= 228 + bmp.Width Then
					rectBMP = New System.Drawing.Rectangle((e.Rect.X + e.Rect.Width) - (bmp.Width + 3), CInt(e.Rect.Y + (e.Rect.Height / 4)), bmp.Width, bmp.Height)

				Else
					rectBMP = New System.Drawing.Rectangle(e.Rect.X + 224, CInt(e.Rect.Y + (e.Rect.Height / 4)), bmp.Width, bmp.Height)

				End If

				e.Graphics.DrawImage(bmp, rectBMP, 0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel, iAttr)

				bmp.Dispose()
				iAttr.Dispose()

			End If

		End If

	End Sub

	Private Sub dbiSchedule1_NodeClick(ByVal sender As System.Object, ByVal e As Dbi.WinControl.NodeClickEventArgs) Handles dbiSchedule1.NodeClick
		Dim int As Int32

		' Tests the click point against the regions registered by the last paint.
		For int = 0 To Me.m_arrMyItems.Count - 1 And Not e.Handled
			With Me.m_arrMyItems(int)
				If .PtInItem(New System.Drawing.Point(e.X, e.Y)) Then
					Select Case m_arrMyItems(int).Type
						Case enumItemType.Button1
							' Button1 flips only bit &H1: clearing keeps just bit &H2, setting ORs
							' in &H1. Button2 below is the mirror image for bit &H2.
							If (e.NodeItem.Data And &H1) = &H1 Then
								e.NodeItem.Data = e.NodeItem.Data And &H2
							Else
								e.NodeItem.Data = e.NodeItem.Data Or &H1
							End If
							' Marking the click handled keeps it from acting as a normal node
							' click.
							e.Handled = True
						Case enumItemType.Button2
							If (e.NodeItem.Data And &H2) = &H2 Then
								e.NodeItem.Data = e.NodeItem.Data And &H1
							Else
								e.NodeItem.Data = e.NodeItem.Data Or &H2
							End If
							e.Handled = True
						Case enumItemType.Editbox
							' Opens the editor on this row, which raises BeforeCellEdit to size
							' and place it.
							Me.dbiSchedule1.EditCell(e.NodeItem)
							e.Handled = True
					End Select
				End If
			End With
		Next

	End Sub

	Private Sub dbiSchedule1_BeforeNodeSelect(ByVal sender As System.Object, ByVal e As Dbi.WinControl.BeforeNodeSelectEventArgs) Handles dbiSchedule1.BeforeNodeSelect
		Dim int As Int32

		' Blocks selection when the press lands on any painted button or label.
		For int = 0 To Me.m_arrMyItems.Count - 1 And e.AllowSelect
			With Me.m_arrMyItems(int)
				If .PtInItem(New System.Drawing.Point(e.X, e.Y)) Then
					e.AllowSelect = False
				End If
			End With
		Next

	End Sub

	Private Sub dbiSchedule1_BeforeCellEdit(ByVal sender As System.Object, ByVal e As Dbi.WinControl.BeforeCellEditEventArgs) Handles dbiSchedule1.BeforeCellEdit
		Dim int As Int32
		Dim iWidth As Int32 = 0

		' Finds the label region painted for this node; its width plus 4 becomes the edit box
		' width.
		For int = 0 To Me.m_arrMyItems.Count - 1 And (iWidth = 0)
			If (Me.m_arrMyItems(int).NodeItem Is e.NodeItem) And (Me.m_arrMyItems(int).Type = enumItemType.Editbox) Then
				iWidth = Me.m_arrMyItems(int).Width + 4
			End If
		Next

		' iWidth stays 0 when no label was registered for the node, for example on child rows or
		' when the list was too narrow, and editing is refused. A registered label is over 5 wide,
		' so iWidth is then at least 10.
		If iWidth > 8 Then
			e.TextBox.Font = Me.m_fntText
			' X 92 puts the box 2 pixels left of the label at 94, and the extra 4 of width covers
			' 2 more on the right.
			e.X = 92
			e.Y = e.Y + 3
			e.Height = 23
			e.Width = iWidth
		Else
			e.AllowEdit = False
		End If

	End Sub

	Private Sub checkBoxUD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxUDTitle.CheckedChanged, checkBoxUDColumnHeaders.CheckedChanged, checkBoxUDCells.CheckedChanged, checkBoxUDNodes.CheckedChanged
		' Repaints so that every handler re-reads its check box.
		Me.dbiSchedule1.Invalidate()
	End Sub

	Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
		Me.Close()
	End Sub

	Private Sub PaintIntroColumn(ByVal graphics As System.Drawing.Graphics, ByVal rcLine As Rectangle, ByVal objItem As dbiNodeItem)
		Dim rec As System.Drawing.Rectangle = rcLine
		Dim sf As New System.Drawing.StringFormat
		' The colour follows the row's top-level index, e.g. index 0 gives (0+6) Mod 5 = 1 (Ivory)
		' and index 4 gives 0 (Khaki).
		Dim iColor As Int32 = (Me.dbiSchedule1.Items.IndexOf(objItem) + 6) Mod 5

		Dim Brush As System.Drawing.Brush = New SolidBrush(Me.m_clrBlock(iColor))

		' Only the leftmost 35 pixels of the row are filled.
		rec.Width = 35

		graphics.FillRectangle(Brush, rec)
		Brush.Dispose()

		sf.Alignment = StringAlignment.Far
		sf.LineAlignment = StringAlignment.Near

		' Shrinks the rectangle so the right-aligned number sits 2 pixels in from the edges.
		rec.Inflate(-2, -2)

		Brush = New SolidBrush(System.Drawing.Color.Black)

		graphics.DrawString((Me.dbiSchedule1.Items.IndexOf(objItem) + 1).ToString, Me.dbiSchedule1.Font, Brush, rec, sf)

		Brush.Dispose()

	End Sub

	Private Sub PaintItemText(ByVal graphics As System.Drawing.Graphics, ByVal rcLine As Rectangle, ByVal objItem As dbiNodeItem)
		Dim rec As System.Drawing.Rectangle = rcLine
		Dim sf As New System.Drawing.StringFormat

		' The label starts at an absolute X of 94, right of the two buttons at 40 and 64.
		rec.X = 94
		rec.Y = rcLine.Y + 5
		' Width is the row width minus 100, capped at 200, e.g. 250 gives 150 and 90 gives 0.
		rec.Width = System.Math.Min(200, System.Math.Max(0, (rcLine.Width - 100)))
		rec.Height = 19

		' A label 5 pixels wide or less is neither drawn nor registered, so it cannot be clicked
		' or edited.
		If rec.Width > 5 Then
			Dim Brush As System.Drawing.Brush = New SolidBrush(System.Drawing.Color.Wheat)
			graphics.FillRectangle(Brush, rec)
			Brush.Dispose()

			sf.Alignment = StringAlignment.Near
			sf.LineAlignment = StringAlignment.Center

			Brush = New SolidBrush(System.Drawing.Color.Black)

			graphics.DrawString(objItem.Text, Me.m_fntText, Brush, rec, sf)

			Brush.Dispose()

			' Registers the label as the Editbox region that NodeClick and BeforeCellEdit look up.
			Dim objMy As New MyListItems.CMyListItems(rec, enumItemType.Editbox, objItem)

			Me.m_arrMyItems.Add(objMy)
		End If

	End Sub

	Private Sub PaintLineButtons(ByVal graphics As System.Drawing.Graphics, ByVal rcLine As Rectangle, ByVal objItem As dbiNodeItem)
		Dim stream As System.IO.Stream
		Dim bmp As Bitmap

		stream = Nothing

		' Bit &H1 of Data picks the on or off bitmap for the first button; blue pixels are made
		' transparent.
		If (objItem.Data And &H1) = &H1 Then
			stream = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnList.M_Button_On.bmp")
		Else
			stream = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnList.M_Button_Off.bmp")
		End If

		If stream IsNot Nothing Then
			bmp = New Bitmap(stream)
			bmp.MakeTransparent(System.Drawing.Color.Blue)
			graphics.DrawImageUnscaled(bmp, 40, rcLine.Y + 5)
			bmp.Dispose()
		End If

		' The 23-by-15 hit region is registered even when no bitmap stream was found.
		Dim rec As New System.Drawing.Rectangle(40, rcLine.Y + 5, 15 + 8, 15)

		Dim objMy As New MyListItems.CMyListItems(rec, enumItemType.Button1, objItem)

		Me.m_arrMyItems.Add(objMy)

		stream = Nothing

		' The second button at X 64 repeats this for bit &H2.
		If (objItem.Data And &H2) = &H2 Then
			stream = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnList.W_Button_On.bmp")
		Else
			stream = Me.GetType().Assembly.GetManifestResourceStream("dbiScheduleUserDrawnList.W_Button_Off.bmp")
		End If

		If stream IsNot Nothing Then
			bmp = New Bitmap(stream)
			bmp.MakeTransparent(System.Drawing.Color.Blue)
			graphics.DrawImageUnscaled(bmp, 64, rcLine.Y + 5)
			bmp.Dispose()
		End If

		rec = New System.Drawing.Rectangle(64, rcLine.Y + 5, 15 + 8, 15)

		objMy = New MyListItems.CMyListItems(rec, enumItemType.Button2, objItem)

		Me.m_arrMyItems.Add(objMy)

	End Sub

End Class
