#Region " Imports "

Imports Dbi.WinControl
Imports Dbi.WinControl.Schedule
Imports System.Resources

#End Region

''' <summary>
''' Shows a dbiSchedule grid and lets the user choose how its list, schedule and vertical
''' scrollbars are drawn. Form1_Load fills the grid with 20 resource rows and one two-day
''' schedule, and reserves 100 pixels inside the schedule's horizontal and vertical scrollbars.
''' Whenever the grid reports those reserved areas, the offset-area handler moves the form's own
''' hScrollBar1 and vScrollBar1 on top of them, or hides them. Those two scrollbars run from 0
''' to 4, and each step picks a time scale or a row height. The check boxes switch the reserved
''' areas on and off, and the radio buttons set the scrollbar view types.
''' </summary>
Public Class Form1

#Region " Constructor "

	Public Sub New()

		InitializeComponent()

	End Sub

#End Region

#Region " Members "

	''' <summary>
	''' BLUE_LIGHT shades odd rows of the schedule object, BLUE_MEDIUM shades odd list rows, and
	''' BLUE_DARK fills all three scrollbar backgrounds.
	''' </summary>
	Private BLUE_LIGHT As Color = Color.FromArgb(205, 230, 247)
	Private BLUE_MEDIUM As Color = Color.FromArgb(102, 172, 222)
	Private BLUE_DARK As Color = Color.FromArgb(0, 114, 198)

#End Region

#Region " Form Events "

	Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

		' Midnight of today, so the schedule below covers exactly two whole days.
		Dim dToday As New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day, 0, 0, 0)
		' 48 is the value hScrollBar1_Scroll gives for step 2, which matches hScrollBar1's
		' starting Value of 2.
		dbiSchedule1.TimeDistance = 48
		' Both offsets start at 100 because chkVert and chkHorz start checked; a zero offset
		' leaves no reserved area to cover.
		dbiSchedule1.VertScrollOffset = 100
		dbiSchedule1.HorzScheduleScrollOffset = 100

		dbiSchedule1.TextAntiAlias = True
		dbiSchedule1.AlternateColor = True
		dbiSchedule1.AltColorOdd = BLUE_MEDIUM

		Dim i As Integer = 1

		' The Do...Loop Until test comes after the body, so rows "Item 1" to "Item 20" are
		' added.
		Do

			Dim oItem As New dbiNodeItem("Item " & i.ToString)
			dbiSchedule1.Items.Add(oItem)

			i = i + 1

		Loop Until i > 20

		Dim oSched As New dbiScheduleObject(dToday, dToday.AddDays(2))
		oSched.AlternateColor = True
		oSched.AltColorOdd = BLUE_LIGHT
		dbiSchedule1.Schedules.Add(oSched)

		dbiSchedule1.ListScrollBackColor = BLUE_DARK
		dbiSchedule1.SchedScrollBackColor = BLUE_DARK
		dbiSchedule1.VertScrollBackColor = BLUE_DARK

	End Sub

#End Region

#Region " Form Control Events "

	#Region " List (Horizontal) "

	Private Sub radioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton1.CheckedChanged

		dbiSchedule1.ListScrollViewType = enumListScrollViewType.Regular

	End Sub

	Private Sub radioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton2.CheckedChanged

		dbiSchedule1.ListScrollViewType = enumListScrollViewType.Block

	End Sub

	Private Sub radioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButton3.CheckedChanged

		dbiSchedule1.ListScrollViewType = enumListScrollViewType.None

	End Sub

	''' <summary>
	''' The offset is set to 0 when unchecked, so no reserved area remains for hScrollBar1.
	''' Invalidate makes the grid repaint with the new offset.
	''' </summary>
	Private Sub chkHorz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHorz.CheckedChanged

		If chkHorz.Checked = True Then
			dbiSchedule1.HorzScheduleScrollOffset = 100
		Else
			dbiSchedule1.HorzScheduleScrollOffset = 0
		End If

		dbiSchedule1.Invalidate()

	End Sub

	#End Region

	#Region " Schedule (Horizontal) "


	#End Region

	#Region " Schedule (Vertical) "

	Private Sub chkVert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVert.CheckedChanged

		If chkVert.Checked = True Then
			dbiSchedule1.VertScrollOffset = 100
		Else
			dbiSchedule1.VertScrollOffset = 0
		End If

		dbiSchedule1.Invalidate()

	End Sub

	#End Region

	#Region " Form Commands "

	Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click

		Me.Close()

	End Sub

	#End Region

	#Region " dbiSchedule Events "

	''' <summary>
	''' e.Area is given relative to the grid, so the grid's Location is added to get form
	''' coordinates. For example, an area at (1037, 451) inside a grid at (31, 101) puts the bar
	''' at (1068, 552). An area 50 pixels long or shorter is judged too small, and the bar is
	''' hidden. Any value other than Horizontal is handled as the vertical bar.
	''' </summary>
	Private Sub dbiSchedule1_ScheduleScrollBarsOffsetArea(ByVal sender As Object, ByVal e As Dbi.WinControl.Schedule.ScheduleScrollBarsOffsetAreaEventArgs) Handles dbiSchedule1.ScheduleScrollBarsOffsetArea

		If e.ScrollBar = enumScrollBarType.Horizontal Then                                       ' Horizontal ScrollBar

			If chkHorz.Checked = True Then                                                          ' Show Horizontal Range
				If e.Length > 50 Then

					hScrollBar1.Visible = True
					hScrollBar1.Location = New Point(dbiSchedule1.Location.X + e.Area.X, dbiSchedule1.Location.Y + e.Area.Y)
					hScrollBar1.Size = New Size(e.Area.Width, e.Area.Height)

				Else

					hScrollBar1.Visible = False

				End If

			Else                                                                                    ' Don't Show Horizontal Range

				hScrollBar1.Visible = False

			End If

		Else                                                                                    ' Vertical ScrollBar

			If chkVert.Checked = True Then                                                          ' Show Vertical Range
				If e.Length > 50 Then

					vScrollBar1.Visible = True
					vScrollBar1.Location = New Point(dbiSchedule1.Location.X + e.Area.X, dbiSchedule1.Location.Y + e.Area.Y)
					vScrollBar1.Size = New Size(e.Area.Width, e.Area.Height)
				Else

					vScrollBar1.Visible = False

				End If

			Else                                                                                    ' Don't Show Vertical Range

				vScrollBar1.Visible = False

			End If

		End If

	End Sub

	''' <summary>
	''' Each step adds 12 to a base of 24: TimeDistance = 24 + 12 × NewValue, so step 3 gives
	''' 60. Maximum 4 and LargeChange 1 keep NewValue in the range 0 to 4. Any other value
	''' leaves TimeDistance unchanged.
	''' </summary>
	Private Sub hScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hScrollBar1.Scroll

		If e.NewValue = 0 Then          ' TimeDistance = 24

			dbiSchedule1.TimeDistance = 24

		ElseIf e.NewValue = 1 Then      ' TimeDistance = 36

			dbiSchedule1.TimeDistance = 36

		ElseIf e.NewValue = 2 Then      ' TimeDistance = 48

			dbiSchedule1.TimeDistance = 48

		ElseIf e.NewValue = 3 Then      ' TimeDistance = 60

			dbiSchedule1.TimeDistance = 60

		ElseIf e.NewValue = 4 Then      ' TimeDistance = 72

			dbiSchedule1.TimeDistance = 72

		End If

	End Sub

	''' <summary>
	''' Each step adds 5 to a base of 20: ItemHeightOffset = 20 + 5 × NewValue. Step 2 gives 30,
	''' which matches the grid's starting ItemHeightOffset and vScrollBar1's starting Value.
	''' </summary>
	Private Sub vScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vScrollBar1.Scroll

		If e.NewValue = 0 Then          ' ItemHeightOffset = 20

			dbiSchedule1.ItemHeightOffset = 20

		ElseIf e.NewValue = 1 Then      ' ItemHeightOffset = 25

			dbiSchedule1.ItemHeightOffset = 25

		ElseIf e.NewValue = 2 Then      ' ItemHeightOffset = 30

			dbiSchedule1.ItemHeightOffset = 30

		ElseIf e.NewValue = 3 Then      ' ItemHeightOffset = 35

			dbiSchedule1.ItemHeightOffset = 35

		ElseIf e.NewValue = 4 Then      ' ItemHeightOffset = 40

			dbiSchedule1.ItemHeightOffset = 40

		End If

	End Sub

	#End Region

	#End Region

#Region " dbiSchedule Scrollbar Controls "

	#Region " List Scrollbar (Horizontal) "

	#End Region

	#Region " Schedule Scrollbar (Horizontal) "

	''' <summary>
	''' Regular does not show hScrollBar1 again itself. Its visibility is left to the
	''' offset-area handler.
	''' </summary>
	Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged

		dbiSchedule1.SchedScrollViewType = enumSchedScrollViewType.Regular

	End Sub

	Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

		' The Block view hides the overlay bar at once, so it does not stay over a scrollbar
		' that is drawn differently.
		dbiSchedule1.SchedScrollViewType = enumSchedScrollViewType.Block
		hScrollBar1.Visible = False

	End Sub

	Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

		dbiSchedule1.SchedScrollViewType = enumSchedScrollViewType.None
		hScrollBar1.Visible = False

	End Sub

	#End Region

	#Region " Schedule Scrollbar (Vertical) "

	Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged

		dbiSchedule1.VertScrollViewType = enumVertScrollViewType.Regular

	End Sub

	''' <summary>
	''' Block and None hide vScrollBar1 for the same reason as the horizontal case. Regular
	''' leaves visibility to the offset-area handler.
	''' </summary>
	Private Sub RadioButton8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged

		dbiSchedule1.VertScrollViewType = enumVertScrollViewType.Block
		vScrollBar1.Visible = False

	End Sub

	Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged

		dbiSchedule1.VertScrollViewType = enumVertScrollViewType.None
		vScrollBar1.Visible = False

	End Sub

	#End Region

#End Region

End Class
