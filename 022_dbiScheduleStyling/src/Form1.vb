Imports Dbi.PIM
Imports Dbi.WinControl.Schedule

''' <summary>
''' Form1 builds a sample chart in its Load handler and then reskins it from six style methods, one
''' per option button. The schedule object in objSchedule is shared by Load, which adds it to the
''' control, and by every style method, which sets its HeaderColor. Each style method assigns
''' control properties directly. Any property a method leaves out keeps whatever value the previous
''' style or the designer gave it.
''' </summary>
Public Class Form1

	''' <summary>
	''' Created with the form, before Load runs, so the style methods can always set its
	''' HeaderColor. It only appears in the chart after Load adds it to dbiSchedule1.Schedules.
	''' </summary>
	Public objSchedule As New Dbi.WinControl.Schedule.dbiScheduleObject

	''' <summary>
	''' Runs in a fixed order: control defaults, then columns, then rows, then the schedule range,
	''' then time bars and selection. The style is applied last so it matches radioButton1, which
	''' the designer leaves checked. The time bars are placed by row index, so they need the rows to
	''' exist first.
	''' </summary>
	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' This one bold Font object is shared by both parent rows and both header rows.
		Dim FONT_SMALL As New Font("Calibri", 11, FontStyle.Bold)
		'Default parameter settings 
		dbiSchedule1.FocusBorder = False
		dbiSchedule1.TextBox.BorderStyle = BorderStyle.FixedSingle
		dbiSchedule1.ListWidth = 400
		dbiSchedule1.ListType = Dbi.WinControl.enumListType.NoBullet
		dbiSchedule1.DisplayHeader = True
		dbiSchedule1.DisplayTitle = True
		dbiSchedule1.ToolbarOnRightClick = True
		' Every style method sets SelectedFont back to Nothing as well, so a style switch never
		' brings back the designer's SelectedFont.
		dbiSchedule1.SelectedFont = Nothing
		dbiSchedule1.TitleText = "Title Text"
		dbiSchedule1.TitleBorder = Dbi.enumBorderType.Customize
		dbiSchedule1.TitleAlign = ContentAlignment.MiddleLeft
		' Each style method assigns the same 32 again, so changing the indent here alone has no
		' lasting effect once a style runs.
		dbiSchedule1.BodyIndent = 32

		'Add columns 
		For i As Integer = 1 To 4
			' Produces the captions "Column 1" through "Column 4", each 100 wide.
			Dim objColumn As New Dbi.WinControl.dbiColumnItem("Column " & i.ToString)
			objColumn.Width = 100
			dbiSchedule1.Columns.Add(objColumn)     'add columns to control
		Next

		'Build list of items
		For i As Integer = 1 To 20
			' The value of i picks the row kind: 1 and 11 become parents with two children, 6 and
			' 16 become headers, and the other sixteen become plain rows. Together they give 20
			' top-level rows.
			Dim objDbiScheduleItem As New Dbi.WinControl.Schedule.dbiScheduleItem
			' Only assigned in the parent branch, and a new child is created for each j.
			Dim objDbiScheduleChildItem As Dbi.WinControl.Schedule.dbiScheduleItem
			' Only filled in the plain-row branch.
			Dim strColDelim As String
			If i = 1 Or i = 11 Then
				'Create a parent/child structure
				objDbiScheduleItem.Text = "Parent Text"
				' Expanded at creation so the two children below it are visible at once.
				objDbiScheduleItem.Expand()
				objDbiScheduleItem.Font = FONT_SMALL
				For j As Integer = 1 To 2    'Add two child items. Parameters: FirstCol;Width;OtherCol;ImageIndex
					' For j = 1 the text is "Child 1;563;My Item 1;0".
					objDbiScheduleChildItem = New Dbi.WinControl.Schedule.dbiScheduleItem("Child " & j.ToString & ";563" & ";My Item " & j.ToString & ";0")
					' The grid colour is set on each child as well as on the parent at the end of
					' the loop, so children and top-level rows share the same gray.
					objDbiScheduleChildItem.HorzGridColor = Color.FromArgb(169, 169, 169)
					objDbiScheduleChildItem.Body = "This is a very long text string to examine some color options for the theme."
					' The long Body text is shown under the child. BodyIndent, BodyFont and
					' BodyForeColor from the style methods govern how it looks.
					objDbiScheduleChildItem.BodyVisible = True
					objDbiScheduleChildItem.HeightOffset = 36
					objDbiScheduleItem.Items.Add(objDbiScheduleChildItem)
				Next
			ElseIf i = 6 Or i = 16 Then
				objDbiScheduleItem.Header = True          'This is a header
				objDbiScheduleItem.Text = "Header text"
				objDbiScheduleItem.Font = FONT_SMALL
			Else
				' Worked example for i = 7: 7 Mod 5 = 2, plus 1 gives 3, so the text is "Item
				' 7;55;Item #3;true". The third field cycles from 1 to 5 as i rises.
				strColDelim = "Item " & i.ToString & ";55" & ";Item #" & ((i Mod 5) + 1).ToString & ";" & "true"
				objDbiScheduleItem.Text = strColDelim
			End If
			' Applied to every top-level row, whatever its kind.
			objDbiScheduleItem.HorzGridColor = Color.FromArgb(169, 169, 169)
			dbiSchedule1.Items.Add(objDbiScheduleItem) 'Add items below this one.
		Next
		' The range starts on the Monday that getFirstMonday picks for today.
		objSchedule.Start = getFirstMonday(Today)
		' Adding 27 days to a Monday ends on the Sunday of the fourth week, so the range covers
		' exactly four whole weeks.
		objSchedule.End = objSchedule.Start.AddDays(27)
		' assign a time type to the schedule
		objSchedule.TimeType = Dbi.WinControl.Schedule.enumTimeType.Weeks
		' add the schedule to the dbiSchedule
		dbiSchedule1.Schedules.Add(objSchedule)

		'Add time bars to the item collections
		Dim objTimeBar As Dbi.WinControl.Schedule.dbiTimeBarItem = New Dbi.WinControl.Schedule.dbiTimeBarItem( _
			  objSchedule.Start.AddDays(1), objSchedule.Start.AddDays(3))
		objTimeBar.Text = "Time Bar"       ' add a short description
		' The bar runs from Start + 1 to Start + 3, which is Tuesday to Thursday of the first
		' week. It goes on the top-level row at index 2; changing the row loop changes which row
		' that is.
		dbiSchedule1.Items(2).TimeBars.Add(objTimeBar)

		' create another time bar
		objTimeBar = New Dbi.WinControl.Schedule.dbiTimeBarItem( _
			  objSchedule.Start.AddDays(3), objSchedule.Start.AddDays(6))
		objTimeBar.Text = "Time Bar"       ' add a short description
		' This bar is flagged selected, unlike the first one, so both the normal and the selected
		' time-bar styling show at once.
		objTimeBar.IsSelected = True
		dbiSchedule1.Items(4).TimeBars.Add(objTimeBar)
		' Gives the row at index 1 the selected state, which the SelectedBackColor and
		' SelectedForeColor of each style then paint.
		dbiSchedule1.Items(1).Selected = True

		' Called directly because Load must not depend on a CheckedChanged event to give the first
		' look.
		SetOfficeBlueStyle()
	End Sub

	''' <summary>
	''' Builds three shades of blue and two Calibri sizes, then passes them to SetTheStyle. Only the
	''' colours differ from SetOfficeGreenStyle.
	''' </summary>
	Private Sub SetOfficeBlueStyle()
		Dim DARK_BLUE As System.Drawing.Color = Color.FromArgb(0, 114, 198)
		Dim LIGHT_BLUE As System.Drawing.Color = Color.FromArgb(205, 230, 247)
		Dim MEDIUM_BLUE As System.Drawing.Color = Color.FromArgb(102, 172, 222)
		Dim FONT_SMALL As Font = New Font("Calibri", 11, FontStyle.Regular)
		Dim FONT_LARGE As Font = New Font("Calibri", 14, FontStyle.Regular)

		dbiSchedule1.TextAntiAlias = True
		Call SetTheStyle(DARK_BLUE, LIGHT_BLUE, MEDIUM_BLUE, FONT_SMALL, FONT_LARGE)
	End Sub

	Private Sub SetOfficeGreenStyle()
		Dim DARK_GREEN As System.Drawing.Color = Color.FromArgb(33, 115, 70)
		Dim LIGHT_GREEN As System.Drawing.Color = Color.FromArgb(159, 213, 183)
		Dim MEDIUM_GREEN As System.Drawing.Color = Color.FromArgb(96, 192, 126)
		Dim FONT_SMALL As Font = New Font("Calibri", 11, FontStyle.Regular)
		Dim FONT_LARGE As Font = New Font("Calibri", 14, FontStyle.Regular)

		dbiSchedule1.TextAntiAlias = True
		Call SetTheStyle(DARK_GREEN, LIGHT_GREEN, MEDIUM_GREEN, FONT_SMALL, FONT_LARGE)
	End Sub

	''' <summary>
	''' Shared by the two Office styles. COLOR_DARK goes to the title, ruler title, selected bar,
	''' selected row, time-bar border and body text. COLOR_LIGHT goes to item headers, the schedule
	''' header and the time-bar fill. COLOR_MEDIUM is used only for the ruler selection. List,
	''' header and ruler backgrounds are fixed grays. No ColorTo property, TitleBorder or AltColor
	''' pair is set here, so those keep the values of the style shown before.
	''' </summary>
	Private Sub SetTheStyle(ByVal COLOR_DARK As System.Drawing.Color, _
							ByVal COLOR_LIGHT As System.Drawing.Color, _
							ByVal COLOR_MEDIUM As System.Drawing.Color, _
							ByVal FONT_SMALL As System.Drawing.Font, _
							ByVal FONT_LARGE As System.Drawing.Font)

		dbiSchedule1.ListBackColor = Color.FromArgb(245, 245, 245)
		dbiSchedule1.ListForeColor = Color.Black
		dbiSchedule1.Font = FONT_SMALL
		dbiSchedule1.ListFont = FONT_SMALL
		dbiSchedule1.TextAntiAlias = True
		' Nothing clears SelectedFont.
		dbiSchedule1.SelectedFont = Nothing

		dbiSchedule1.TitleForeColor = Color.White
		dbiSchedule1.TitleBackColor = COLOR_DARK
		dbiSchedule1.TitleFont = FONT_LARGE
		dbiSchedule1.TitleFillType = Dbi.enumFillType.LeftToRight

		dbiSchedule1.HeaderBackColor = Color.FromArgb(220, 220, 220)
		dbiSchedule1.HeaderFont = FONT_SMALL
		dbiSchedule1.HeaderOverColor = Color.FromArgb(235, 235, 235)
		dbiSchedule1.HeaderFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.HeaderForeColor = Color.Black

		dbiSchedule1.ItemHeaderForeColor = Color.Black
		dbiSchedule1.ItemHeaderBackColor = COLOR_LIGHT

		' HeaderColor belongs to the schedule object, not the control. Every style gives it the
		' same colour as ItemHeaderBackColor.
		objSchedule.HeaderColor = COLOR_LIGHT

		dbiSchedule1.RulerBackColor = Color.FromArgb(220, 220, 220)
		dbiSchedule1.RulerForeColor = Color.Black
		dbiSchedule1.RulerFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.RulerLineColor = Color.FromArgb(169, 169, 169)
		dbiSchedule1.RulerSelectColor = COLOR_MEDIUM
		' All six styles use 68 here, while the designer sets 70.
		dbiSchedule1.RulerSelectOffset = 68
		dbiSchedule1.RulerFont = FONT_SMALL
		dbiSchedule1.RulerTitleFont = FONT_LARGE
		dbiSchedule1.RulerTitleForeColor = Color.White
		dbiSchedule1.RulerTitleBackColor = COLOR_DARK
		dbiSchedule1.RulerTitleFillType = Dbi.enumFillType.LeftToRight

		dbiSchedule1.TimeBarBackColor = COLOR_LIGHT
		dbiSchedule1.TimeBarForeColor = Color.Black
		dbiSchedule1.TimeBarBorderColor = COLOR_DARK
		dbiSchedule1.TimeBarFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.TimeBarFont = FONT_SMALL

		dbiSchedule1.BarSelectBackColor = COLOR_DARK
		dbiSchedule1.BarSelectForeColor = Color.White
		dbiSchedule1.BarSelectFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.BarSelectBorderColor = Color.Black

		dbiSchedule1.BorderColor = Color.FromArgb(200, 200, 200)
		dbiSchedule1.SplitterBarColor = Color.FromArgb(220, 220, 220)
		dbiSchedule1.SelectedBackColor = COLOR_DARK
		dbiSchedule1.SelectedForeColor = Color.White
		dbiSchedule1.ScheduleLineColor = Color.FromArgb(169, 169, 169)
		dbiSchedule1.InactiveBackColor = SystemColors.ScrollBar
		dbiSchedule1.InactiveForeColor = Color.Black
		dbiSchedule1.BodyFont = FONT_SMALL
		dbiSchedule1.BodyIndent = 32
		dbiSchedule1.BodyForeColor = COLOR_DARK
		dbiSchedule1.ScheduleBackColor = Color.White

		' Only the Zune Black style turns alternating row colours on, so every other style must
		' switch them off again.
		dbiSchedule1.AlternateColor = False
	End Sub

	''' <summary>
	''' Creates its gradients by pairing each BackColor with a BackColorTo and using TopToBottom
	''' fills, with Arial 10 and 12 fonts. Unlike the Office styles, it sets the title border and
	''' the ColorTo properties itself.
	''' </summary>
	Private Sub SetVistaBlueStyle()
		Dim FONT_SMALL As Font = New Font("Arial", 10, FontStyle.Regular)
		Dim FONT_LARGE As Font = New Font("Arial", 12, FontStyle.Regular)

		dbiSchedule1.BorderColor = Color.FromArgb(101, 147, 207)
		dbiSchedule1.Font = FONT_SMALL
		dbiSchedule1.ListFont = FONT_SMALL

		dbiSchedule1.TextAntiAlias = True
		dbiSchedule1.SelectedFont = Nothing

		dbiSchedule1.TitleForeColor = Color.FromArgb(0, 21, 110)
		dbiSchedule1.TitleBackColor = Color.FromArgb(227, 239, 255)
		dbiSchedule1.TitleBackColorTo = Color.FromArgb(173, 209, 255)
		dbiSchedule1.TitleFont = FONT_LARGE
		dbiSchedule1.TitleFillType = Dbi.enumFillType.TopToBottom
		dbiSchedule1.TitleBorder = Dbi.enumBorderType.Customize

		dbiSchedule1.HeaderBackColor = Color.FromArgb(220, 220, 220)
		dbiSchedule1.HeaderBackColorTo = Color.FromArgb(220, 220, 220)
		dbiSchedule1.HeaderFont = FONT_SMALL
		dbiSchedule1.HeaderOverColor = Color.FromArgb(235, 235, 235)
		dbiSchedule1.HeaderFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.HeaderForeColor = Color.Black

		dbiSchedule1.ItemHeaderForeColor = Color.Black
		dbiSchedule1.ItemHeaderBackColor = Color.FromArgb(220, 220, 220)

		objSchedule.HeaderColor = Color.FromArgb(220, 220, 220)

		dbiSchedule1.RulerBackColor = Color.FromArgb(227, 239, 255)
		dbiSchedule1.RulerBackColorTo = Color.FromArgb(173, 209, 255)
		dbiSchedule1.RulerForeColor = Color.FromArgb(0, 21, 110)
		dbiSchedule1.RulerFillType = Dbi.enumFillType.TopToBottom
		dbiSchedule1.RulerLineColor = Color.FromArgb(101, 147, 207)
		dbiSchedule1.RulerSelectColor = Color.FromArgb(227, 239, 255)
		dbiSchedule1.RulerSelectOffset = 68
		dbiSchedule1.RulerFont = FONT_SMALL
		dbiSchedule1.RulerTitleFont = FONT_LARGE
		' Color is a structure, so Nothing here is the default Color, which equals Color.Empty.
		dbiSchedule1.RulerTitleForeColor = Nothing
		dbiSchedule1.RulerTitleBackColor = Color.FromArgb(227, 239, 255)
		dbiSchedule1.RulerTitleBackColorTo = Color.FromArgb(173, 209, 255)
		dbiSchedule1.RulerTitleFillType = Dbi.enumFillType.TopToBottom

		dbiSchedule1.TimeBarBackColor = Color.FromArgb(227, 239, 255)
		dbiSchedule1.TimeBarBackColorTo = Color.FromArgb(173, 209, 255)
		dbiSchedule1.TimeBarForeColor = Color.FromArgb(0, 21, 110)
		dbiSchedule1.TimeBarBorderColor = Color.FromArgb(173, 209, 255)
		dbiSchedule1.TimeBarFillType = Dbi.enumFillType.Element
		dbiSchedule1.TimeBarFont = FONT_SMALL

		dbiSchedule1.BarSelectBackColor = Color.FromArgb(249, 217, 159)
		dbiSchedule1.BarSelectBackColorTo = Color.FromArgb(241, 193, 96)
		dbiSchedule1.BarSelectForeColor = Color.Black
		dbiSchedule1.BarSelectFillType = Dbi.enumFillType.TopToBottom
		dbiSchedule1.BarSelectBorderColor = Color.FromArgb(242, 149, 54)

		dbiSchedule1.SplitterBarColor = Color.White
		' The system colours follow the user's Windows colour settings rather than fixed values.
		dbiSchedule1.SelectedBackColor = SystemColors.Highlight
		dbiSchedule1.SelectedForeColor = SystemColors.HighlightText
		dbiSchedule1.ScheduleLineColor = Color.FromArgb(101, 147, 207)
		dbiSchedule1.ListBackColor = Color.FromArgb(228, 236, 247)
		dbiSchedule1.ListForeColor = Color.FromArgb(0, 21, 110)
		dbiSchedule1.InactiveBackColor = SystemColors.ScrollBar
		dbiSchedule1.InactiveForeColor = Color.White
		dbiSchedule1.BodyFont = FONT_SMALL
		dbiSchedule1.BodyIndent = 32
		dbiSchedule1.BodyForeColor = Color.Blue
		dbiSchedule1.ScheduleBackColor = Color.White
		dbiSchedule1.AlternateColor = False

	End Sub

	''' <summary>
	''' A dark theme with gray-to-charcoal gradients on the title, headers and ruler, blue time bars
	''' and orange selected bars. It is the only style with alternating row colours.
	''' </summary>
	Private Sub SetZuneBlackStyle()
		Dim FONT_SMALL As Font = New Font("Arial", 10, FontStyle.Regular)
		Dim FONT_LARGE As Font = New Font("Arial", 12, FontStyle.Regular)
		dbiSchedule1.BorderColor = Color.White
		dbiSchedule1.Font = FONT_SMALL
		dbiSchedule1.ListFont = FONT_SMALL

		dbiSchedule1.TextAntiAlias = True
		dbiSchedule1.SelectedFont = Nothing

		dbiSchedule1.TitleForeColor = Color.White
		dbiSchedule1.TitleBackColor = Color.FromArgb(111, 111, 111)
		dbiSchedule1.TitleBackColorTo = Color.FromArgb(41, 41, 41)
		dbiSchedule1.TitleFont = FONT_LARGE
		dbiSchedule1.TitleFillType = Dbi.enumFillType.Element
		dbiSchedule1.TitleBorder = Dbi.enumBorderType.Customize

		dbiSchedule1.HeaderBackColor = Color.FromArgb(111, 111, 111)
		dbiSchedule1.HeaderBackColorTo = Color.FromArgb(41, 41, 41)
		dbiSchedule1.HeaderForeColor = Color.White
		dbiSchedule1.HeaderFillType = Dbi.enumFillType.Element
		dbiSchedule1.HeaderFont = FONT_SMALL
		' Color.Empty sets no explicit hover colour for the header.
		dbiSchedule1.HeaderOverColor = Color.Empty
		dbiSchedule1.ItemHeaderForeColor = Color.White
		dbiSchedule1.ItemHeaderBackColor = Color.FromArgb(47, 47, 47)

		objSchedule.HeaderColor = Color.FromArgb(47, 47, 47)

		dbiSchedule1.RulerBackColor = Color.FromArgb(111, 111, 111)
		dbiSchedule1.RulerBackColorTo = Color.FromArgb(41, 41, 41)
		dbiSchedule1.RulerForeColor = Color.White
		dbiSchedule1.RulerFillType = Dbi.enumFillType.Element
		dbiSchedule1.RulerLineColor = Color.White
		dbiSchedule1.RulerSelectColor = Color.FromArgb(131, 131, 131)
		dbiSchedule1.RulerSelectOffset = 68
		dbiSchedule1.RulerFont = FONT_SMALL
		dbiSchedule1.RulerTitleFont = FONT_LARGE
		dbiSchedule1.RulerTitleForeColor = Color.White
		dbiSchedule1.RulerTitleBackColor = Color.FromArgb(111, 111, 111)
		dbiSchedule1.RulerTitleBackColorTo = Color.FromArgb(41, 41, 41)
		dbiSchedule1.RulerTitleFillType = Dbi.enumFillType.Element

		dbiSchedule1.TimeBarBackColor = Color.FromArgb(166, 214, 249)
		dbiSchedule1.TimeBarBackColorTo = Color.FromArgb(0, 109, 211)
		dbiSchedule1.TimeBarForeColor = Color.Black
		dbiSchedule1.TimeBarBorderColor = Color.FromArgb(4, 89, 169)
		dbiSchedule1.TimeBarFillType = Dbi.enumFillType.TopToBottom
		dbiSchedule1.TimeBarFont = FONT_SMALL

		dbiSchedule1.BarSelectBackColor = Color.FromArgb(255, 177, 100)
		dbiSchedule1.BarSelectBackColorTo = Color.FromArgb(255, 134, 10)
		dbiSchedule1.BarSelectForeColor = Color.Black
		dbiSchedule1.BarSelectFillType = Dbi.enumFillType.TopToBottom
		dbiSchedule1.BarSelectBorderColor = Color.FromArgb(255, 134, 10)

		dbiSchedule1.SplitterBarColor = Color.White
		' The list, the schedule area and the odd alternate rows below all use 47 gray, so the two
		' panes join without a visible seam.
		dbiSchedule1.ListBackColor = Color.FromArgb(47, 47, 47)
		dbiSchedule1.ListForeColor = Color.White
		dbiSchedule1.SelectedBackColor = Color.FromArgb(222, 222, 222)
		dbiSchedule1.SelectedForeColor = Color.Black
		dbiSchedule1.ScheduleLineColor = Color.FromArgb(141, 141, 141)
		dbiSchedule1.InactiveBackColor = SystemColors.ScrollBar
		dbiSchedule1.InactiveForeColor = Color.FromArgb(41, 41, 41)
		dbiSchedule1.BodyFont = FONT_SMALL
		dbiSchedule1.BodyIndent = 32
		dbiSchedule1.BodyForeColor = Color.FromArgb(0, 109, 211)
		dbiSchedule1.ScheduleBackColor = Color.FromArgb(47, 47, 47)

		' With alternation on, even rows get 60 gray and odd rows 47 gray.
		dbiSchedule1.AlternateColor = True
		dbiSchedule1.AltColorEven = Color.FromArgb(60, 60, 60)
		dbiSchedule1.AltColorOdd = Color.FromArgb(47, 47, 47)
	End Sub

	''' <summary>
	''' Uses four local colours: clrLightStyle for backgrounds, clrDarkStyle for text and lines,
	''' clrAccentStyle for hover and selection, and clrBodyFont for the item-header fill.
	''' SetWindows11BlackStyle repeats these same assignments with light and dark
	''' swapped.
	''' </summary>
	Private Sub SetWindows11Style()
		Dim FONT_SMALL As Font = New Font("Arial", 10, FontStyle.Regular)
		Dim FONT_LARGE As Font = New Font("Arial", 12, FontStyle.Regular)
		Dim clrLightStyle As System.Drawing.Color = Color.White
		Dim clrDarkStyle As System.Drawing.Color = Color.Black
		Dim clrAccentStyle As System.Drawing.Color = Color.FromArgb(0, 95, 184)
		Dim clrBodyFont As System.Drawing.Color = Color.FromArgb(249, 249, 249)

		dbiSchedule1.BorderColor = Color.FromArgb(101, 147, 207)
		dbiSchedule1.Font = FONT_SMALL
		dbiSchedule1.ListFont = FONT_SMALL

		dbiSchedule1.TextAntiAlias = True
		dbiSchedule1.SelectedFont = Nothing

		dbiSchedule1.TitleForeColor = clrDarkStyle
		dbiSchedule1.TitleBackColor = clrLightStyle
		dbiSchedule1.TitleFont = FONT_LARGE
		dbiSchedule1.TitleFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.TitleBorder = Dbi.enumBorderType.Customize

		dbiSchedule1.HeaderBackColor = clrLightStyle
		dbiSchedule1.HeaderFont = FONT_SMALL
		dbiSchedule1.HeaderOverColor = clrAccentStyle
		dbiSchedule1.HeaderFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.HeaderForeColor = clrDarkStyle
		dbiSchedule1.ItemHeaderForeColor = clrAccentStyle
		dbiSchedule1.ItemHeaderBackColor = clrBodyFont

		objSchedule.HeaderColor = clrBodyFont

		dbiSchedule1.RulerBackColor = clrLightStyle
		dbiSchedule1.RulerForeColor = clrDarkStyle
		dbiSchedule1.RulerLineColor = clrDarkStyle
		dbiSchedule1.RulerSelectColor = clrAccentStyle
		dbiSchedule1.RulerFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.RulerSelectOffset = 68
		dbiSchedule1.RulerFont = FONT_SMALL
		dbiSchedule1.RulerTitleFont = FONT_LARGE
		dbiSchedule1.RulerTitleForeColor = Nothing
		dbiSchedule1.RulerTitleBackColor = clrLightStyle
		dbiSchedule1.RulerTitleFillType = Dbi.enumFillType.LeftToRight

		dbiSchedule1.TimeBarBackColor = clrLightStyle
		dbiSchedule1.TimeBarForeColor = clrDarkStyle
		dbiSchedule1.TimeBarBorderColor = clrDarkStyle
		dbiSchedule1.TimeBarFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.TimeBarFont = FONT_SMALL

		dbiSchedule1.BarSelectBackColor = clrAccentStyle
		dbiSchedule1.BarSelectForeColor = clrDarkStyle
		dbiSchedule1.BarSelectFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.BarSelectBorderColor = clrDarkStyle

		dbiSchedule1.SplitterBarColor = clrLightStyle
		dbiSchedule1.SelectedBackColor = clrAccentStyle
		' InactiveBackColor is assigned again further down, and that later value, clrLightStyle,
		' is the one that stays.
		dbiSchedule1.InactiveBackColor = clrAccentStyle
		dbiSchedule1.SelectedForeColor = clrDarkStyle
		dbiSchedule1.ScheduleLineColor = clrDarkStyle
		dbiSchedule1.ListBackColor = clrLightStyle
		dbiSchedule1.ListForeColor = clrDarkStyle
		dbiSchedule1.InactiveBackColor = clrLightStyle
		dbiSchedule1.InactiveForeColor = clrDarkStyle
		dbiSchedule1.BodyFont = FONT_SMALL
		dbiSchedule1.BodyIndent = 32
		dbiSchedule1.BodyForeColor = clrDarkStyle
		dbiSchedule1.ScheduleBackColor = clrLightStyle
		dbiSchedule1.AlternateColor = False
	End Sub

	''' <summary>
	''' Same assignments as SetWindows11Style with light and dark swapped, so backgrounds become
	''' black and text white. Item headers and the schedule header use Color.Black directly instead
	''' of clrBodyFont.
	''' </summary>
	Private Sub SetWindows11BlackStyle()
		Dim FONT_SMALL As Font = New Font("Arial", 10, FontStyle.Regular)
		Dim FONT_LARGE As Font = New Font("Arial", 12, FontStyle.Regular)
		' The names keep their roles from SetWindows11Style rather than their colours: "light" is
		' the background colour, here black, and "dark" is the text colour, here white.
		Dim clrLightStyle As System.Drawing.Color = Color.Black
		Dim clrDarkStyle As System.Drawing.Color = Color.White
		Dim clrAccentStyle As System.Drawing.Color = Color.FromArgb(0, 95, 184)
		Dim clrBodyFont As System.Drawing.Color = Color.FromArgb(249, 249, 249)

		dbiSchedule1.BorderColor = Color.FromArgb(101, 147, 207)
		dbiSchedule1.Font = FONT_SMALL
		dbiSchedule1.ListFont = FONT_SMALL

		dbiSchedule1.TextAntiAlias = True
		dbiSchedule1.SelectedFont = Nothing

		dbiSchedule1.TitleForeColor = clrDarkStyle
		dbiSchedule1.TitleBackColor = clrLightStyle
		dbiSchedule1.TitleFont = FONT_LARGE
		dbiSchedule1.TitleFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.TitleBorder = Dbi.enumBorderType.Customize

		dbiSchedule1.HeaderBackColor = clrLightStyle
		dbiSchedule1.HeaderFont = FONT_SMALL
		dbiSchedule1.HeaderOverColor = clrAccentStyle
		dbiSchedule1.HeaderFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.HeaderForeColor = clrDarkStyle
		dbiSchedule1.ItemHeaderForeColor = clrAccentStyle
		dbiSchedule1.ItemHeaderBackColor = Color.Black

		objSchedule.HeaderColor = Color.Black

		dbiSchedule1.RulerBackColor = clrLightStyle
		dbiSchedule1.RulerForeColor = clrDarkStyle
		dbiSchedule1.RulerLineColor = clrDarkStyle
		dbiSchedule1.RulerSelectColor = clrAccentStyle
		dbiSchedule1.RulerFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.RulerSelectOffset = 68
		dbiSchedule1.RulerFont = FONT_SMALL
		dbiSchedule1.RulerTitleFont = FONT_LARGE
		dbiSchedule1.RulerTitleForeColor = Nothing
		dbiSchedule1.RulerTitleBackColor = clrLightStyle
		dbiSchedule1.RulerTitleFillType = Dbi.enumFillType.LeftToRight

		dbiSchedule1.TimeBarBackColor = clrLightStyle
		dbiSchedule1.TimeBarForeColor = clrDarkStyle
		dbiSchedule1.TimeBarBorderColor = clrDarkStyle
		dbiSchedule1.TimeBarFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.TimeBarFont = FONT_SMALL

		dbiSchedule1.BarSelectBackColor = clrAccentStyle
		dbiSchedule1.BarSelectForeColor = clrDarkStyle
		dbiSchedule1.BarSelectFillType = Dbi.enumFillType.LeftToRight
		dbiSchedule1.BarSelectBorderColor = clrDarkStyle

		dbiSchedule1.SplitterBarColor = clrLightStyle
		dbiSchedule1.SelectedBackColor = clrAccentStyle
		' As in SetWindows11Style, the later InactiveBackColor assignment, clrLightStyle, is the
		' value that stays.
		dbiSchedule1.InactiveBackColor = clrAccentStyle
		dbiSchedule1.SelectedForeColor = clrDarkStyle
		dbiSchedule1.ScheduleLineColor = clrDarkStyle
		dbiSchedule1.ListBackColor = clrLightStyle
		dbiSchedule1.ListForeColor = clrDarkStyle
		dbiSchedule1.InactiveBackColor = clrLightStyle
		dbiSchedule1.InactiveForeColor = clrBodyFont
		dbiSchedule1.BodyFont = FONT_SMALL
		dbiSchedule1.BodyIndent = 32
		dbiSchedule1.BodyForeColor = clrDarkStyle
		dbiSchedule1.ScheduleBackColor = clrLightStyle
		dbiSchedule1.AlternateColor = False
	End Sub

	''' <summary>
	''' Ignores whether the button was checked or unchecked, so it also runs when the user moves
	''' from this button to another one.
	''' </summary>
	Private Sub radioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton1.CheckedChanged
		SetOfficeBlueStyle()
	End Sub

	Private Sub radioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton2.CheckedChanged
		SetOfficeGreenStyle()
	End Sub

	Private Sub radioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton3.CheckedChanged
		SetVistaBlueStyle()
	End Sub

	Private Sub radioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton4.CheckedChanged
		SetZuneBlackStyle()
	End Sub

	Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
		SetWindows11Style()
	End Sub

	''' <summary>
	''' Closing the main form ends the demo.
	''' </summary>
	Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Returns the Monday of the week containing the date, treating Sunday as the day before the
	''' next week. Thursday steps back 3 days to Monday, Monday is returned unchanged, and Sunday
	''' moves forward 1 day to the following Monday. The time of day is kept as given.
	''' </summary>
	Public Function getFirstMonday(ByVal dateInWeek As DateTime) As DateTime
		Dim ReturnDate As DateTime = dateInWeek
		Dim DayOfTheWeek As DayOfWeek = ReturnDate.DayOfWeek
		' Sunday is the one case that moves forward; every other day moves back.
		If DayOfTheWeek = DayOfWeek.Sunday Then
			ReturnDate = dateInWeek.AddDays(1)
		Else
			' Saturday needs the most steps, 5, so the loop always ends.
			While DayOfTheWeek <> DayOfWeek.Monday
				ReturnDate = ReturnDate.AddDays(-1)
				DayOfTheWeek = ReturnDate.DayOfWeek
			End While
		End If
		Return ReturnDate
	End Function

	''' <summary>
	''' Like the other option handlers, it runs on uncheck as well as on check.
	''' </summary>
	Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
		SetWindows11BlackStyle()
	End Sub
End Class
