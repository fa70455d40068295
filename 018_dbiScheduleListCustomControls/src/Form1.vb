Imports System.Windows.Forms

''' <summary>
''' Form that edits the third column of a dbiSchedule through one shared DateTimePicker instead of
''' the built-in edit box. The schedule's edit events place, fill and hide the picker. The picker's
''' own key events end the edit and move to another cell.
''' </summary>
Public Class Form1

#Region "Create DateTimePicker"

    ''' <summary>
    ''' One picker instance serves every row of the date column. It is created in the constructor so
    ''' its key handlers exist before Form1_Load makes it a child of the schedule.
    ''' </summary>
    Public dateTimePicker1 As DateTimePicker

#End Region

    Public Sub New()
        InitializeComponent()
        dateTimePicker1 = New DateTimePicker
        ' AddHandler is needed because the field is not declared WithEvents, so Handles clauses
        ' cannot bind to it.
        AddHandler dateTimePicker1.PreviewKeyDown, AddressOf DateTimePicker1_PreviewKeyDown
        AddHandler dateTimePicker1.KeyDown, AddressOf DateTimePicker1_KeyDown
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set the format of the EditBox to show edit text instead of list text.
        dbiSchedule1.LabelEdit = True

        ' Set Line so that default behaviour of EditNextCell occurs.
        dbiSchedule1.EditAutoNavigate = True

        ' turn off the focus border
        dbiSchedule1.FocusBorder = False

        ' set editBox border style
        dbiSchedule1.TextBox.BorderStyle = BorderStyle.FixedSingle
        dbiSchedule1.ListWidth = 500

        ' define header and details
        dbiSchedule1.ListType = Dbi.WinControl.enumListType.Details
        dbiSchedule1.DisplayHeader = True
        dbiSchedule1.DisplayTitle = False

        ' set DateTimePicker parent and properties
        dateTimePicker1.Parent = dbiSchedule1
        ' The picker stays hidden until DisplayUserControl shows it for a date cell.
        dateTimePicker1.Visible = False

        ' create 5 columns
        For i As Integer = 1 To 5
            Dim col As New Dbi.WinControl.dbiColumnItem("Column " & i.ToString())

            ' set column 3 to DateTimePicker
            If i = 3 Then
                col.EditType = Dbi.WinControl.enumEditType.dbiDateTimePicker
                col.Width = 150
                col.Text = "Date Time Picker"
            End If
            dbiSchedule1.Columns.Add(col)
        Next

        ' create 20 items with its properties
        For i As Integer = 1 To 20
            Dim itm As New Dbi.WinControl.Schedule.dbiScheduleItem()
            ' The five semicolon-separated parts line up with the five columns. For i = 2 the text
            ' is "Item 2;1;<long date ten days ahead>;4;5", so index 2 holds a date string.
            Dim sTxt As String = "Item " & i.ToString() & ";1;"
            sTxt += DateTime.Now.AddDays(i * 5).ToLongDateString() & ";4;5"
            itm.Text = sTxt
            dbiSchedule1.Items.Add(itm)
        Next

        ' add Schedule with a default start end time
        Dim sch As New Dbi.WinControl.Schedule.dbiScheduleObject()
        sch.Start = DateTime.Today
        ' The timeline schedule spans exactly one day, from today's midnight to the next.
        sch.End = sch.Start.AddHours(24)
        dbiSchedule1.Schedules.Add(sch)

    End Sub

    Private Sub dbiSchedule1_BeforeCellEdit(ByVal sender As Object, ByVal e As Dbi.WinControl.BeforeCellEditEventArgs) _
     Handles dbiSchedule1.BeforeCellEdit

        ' enter screen variables for editBox and custom controls
        e.Y += 13

        ' create defaults for the datetimepicker
        If e.ColumnIndex = 2 Then
            Dim s As String = e.NodeItem.GetCellText(e.ColumnIndex)
            ' The cell text must parse as a date. It does for the long date strings written by
            ' Form1_Load and WriteDateTimeBack.
            dateTimePicker1.Value = Convert.ToDateTime(s)
        Else
            e.Height = 23
        End If

    End Sub

    Private Sub dbiSchedule1_DisplayUserControl(ByVal sender As Object, ByVal e As Dbi.WinControl.DisplayUserControlEventArgs) _
    Handles dbiSchedule1.DisplayUserControl

        ' The picker is hidden while it moves so it does not flash at its old spot. It takes the
        ' column width given by the event.
        If e.ColumnIndex = 2 Then
            dateTimePicker1.SuspendLayout()
            dateTimePicker1.Visible = False

            ' set the position and size of the DateTimePicker
            dateTimePicker1.Location = New Point(e.X, e.Y)
            dateTimePicker1.Width = e.Width
            dateTimePicker1.Visible = True
            dateTimePicker1.ResumeLayout()
            ' Focus routes keystrokes to the picker, so DateTimePicker1_KeyDown can end the edit.
            dateTimePicker1.Focus()
        End If

    End Sub

    Private Sub dbiSchedule1_RemoveUserControls(ByVal sender As Object, ByVal e As Dbi.WinControl.RemoveUserControlsEventArgs) _
     Handles dbiSchedule1.RemoveUserControls

        ' write the value of the custom control back
        If e.ColumnIndex = 2 Then
            ' The picked date is committed before the picker is hidden, so closing the editor this
            ' way keeps the new value.
            WriteDateTimeBack(e.ColumnIndex)
        End If

        ' hide the control
        dateTimePicker1.Visible = False

    End Sub

    ''' <summary>
    ''' Tab normally moves focus to the next control and never reaches KeyDown. Marking it as an
    ''' input key lets DateTimePicker1_KeyDown handle it.
    ''' </summary>
    Private Sub DateTimePicker1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)

        ' Manages the PreviewKeyDown on DateTimePicker
        ' We want to capture the tab key...
        If e.KeyCode = Keys.Tab Then

            ' Set IsInputKey to true to capture the tab key...
            e.IsInputKey = True
        End If

    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Test if there's an Edit in progress...
        If dbiSchedule1.EditNode IsNot Nothing And dbiSchedule1.EditColumn IsNot Nothing Then

            ' term edit on tab key...
            If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then

                ' Escape puts the cell back without writing. Tab and Enter store the picker value
                ' in the column being edited.
                If e.KeyCode = Keys.Escape Then
                    ' Hide the edit box...
                    dbiSchedule1.RestoreCell()
                Else
                    ' Update the value on the edit box...
                    WriteDateTimeBack(dbiSchedule1.Columns.IndexOf(dbiSchedule1.EditColumn))
                End If
                ' The picker is hidden for all three keys before any navigation starts a new edit.
                dateTimePicker1.Visible = False
            End If

            ' Go to next when Enter key is pressed...
            If e.KeyCode = Keys.Enter Then
                ' Enter moves forward, and Tab moves forward or, with Shift, back. Escape does not
                ' navigate.
                dbiSchedule1.EditNextCell()
            End If

            ' Go to next or previous when Tab key is pressed...
            If e.KeyCode = Keys.Tab Then
                If e.Shift = True Then
                    dbiSchedule1.EditPrevCell()
                Else
                    dbiSchedule1.EditNextCell()

                End If
            End If
        End If

    End Sub

    Private Sub dbiSchedule1_NodeDoubleClick(ByVal sender As Object, ByVal e As Dbi.WinControl.NodeDoubleClickEventArgs) Handles dbiSchedule1.NodeDoubleClick
        ' Double-clicking starts an edit on the clicked cell, which goes on to the edit events
        ' above.
        dbiSchedule1.EditCell(e.NodeItem, e.ColumnItem)
    End Sub


    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Me.Close()
    End Sub

    '------------------------------------------------
    ' Write back to the list node
    '------------------------------------------------
    Private Sub WriteDateTimeBack(ByVal nColumn As Integer)

        ' The value is written as a long date string, the same format Form1_Load uses, so the next
        ' edit can parse it back. The time of day is not kept.
        Dim sVal1 As String = dateTimePicker1.Value.ToLongDateString()

        ' Update the value on the edit box...
        If dbiSchedule1.EditNode IsNot Nothing And dbiSchedule1.EditColumn IsNot Nothing Then
            ' Nothing is written when no edit is in progress.
            dbiSchedule1.EditNode.SetCellText(nColumn, sVal1)
        End If

    End Sub

End Class
