Public Class MeetingRoomNoteDialog

    ''' <summary>
    ''' The schedule note being edited. The constructor copies its values into the controls, and
    ''' OK_Button_Click writes them back.
    ''' </summary>
    Private _note2Edit As Dbi.WinControl.Schedule.dbiScheduleNote
    Private _callingdbiScheduleObject As Dbi.WinControl.Schedule.dbiSchedule
    ''' <summary>
    ''' Holds the NotesImageList index taken from the icon radio button that last raised
    ''' CheckedChanged. The constructor's call to setIconRadioButton sets it, so the -1 start value
    ''' is replaced before OK can be clicked.
    ''' </summary>
    Private _iconImageIndex As Object = -1

    Public Property note2Edit() As Dbi.WinControl.Schedule.dbiScheduleNote
        Get
            Return _note2Edit
        End Get
        Set(ByVal value As Dbi.WinControl.Schedule.dbiScheduleNote)
            _note2Edit = value
        End Set
    End Property

#Region " Schedule Object Property Changer "

    ''' <summary>
    ''' Setting this through the property runs propertyChange, so CheckBoxLocked is enabled only
    ''' while a schedule object is assigned.
    ''' </summary>
    Private _callingScheduleObject As Dbi.WinControl.Schedule.dbiScheduleObject = Nothing
    Property callingScheduleObject() As Dbi.WinControl.Schedule.dbiScheduleObject
        Get
            Return _callingScheduleObject
        End Get
        Set(ByVal value As Dbi.WinControl.Schedule.dbiScheduleObject)
            _callingScheduleObject = value
            propertyChange()
        End Set
    End Property

    Private Sub propertyChange()
        If callingScheduleObject Is Nothing Then
            Me.CheckBoxLocked.Enabled = False
        Else
            Me.CheckBoxLocked.Enabled = True
        End If
    End Sub
#End Region

    Public Sub New(ByVal meetingRoomNote As Dbi.WinControl.Schedule.dbiScheduleNote _
          , ByVal dbiScheduleControl As Dbi.WinControl.Schedule.dbiSchedule)

        ' This call is required by the designer.
        InitializeComponent()

        _callingdbiScheduleObject = dbiScheduleControl

        ' Add any initialization after the InitializeComponent() call.
        note2Edit = meetingRoomNote
        ' The label joins the long date and the short time of NoteTime with two spaces.
        LabelDateTimeofNote.Text = note2Edit.NoteTime.ToLongDateString & "  " & note2Edit.NoteTime.ToShortTimeString()

        CheckBoxLocked.Checked = note2Edit.Locked
        If note2Edit.Schedule Is Nothing Then
            CheckBoxAllSchedules.Checked = True
        Else
            CheckBoxAllSchedules.Checked = False
        End If

        ' The list holds the ContentAlignment values. Setting Text to the note's alignment name
        ' selects the matching item, and SelectedValue hands the enum back on OK.
        ComboBoxImageAlignment.DataSource = ([Enum].GetValues(GetType(System.Drawing.ContentAlignment)))
        ComboBoxImageAlignment.Text = note2Edit.ImageAlignment.ToString

        ' Any index other than 0-3, for example -1 or 4, selects Default. Default carries image
        ' index 4.
        setIconRadioButton(note2Edit.ImageIndex)
        TextBoxNoteDescription.Text = note2Edit.Text
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Text that is empty or only whitespace is rejected, and the dialog stays open with the
        ' note unchanged.
        If TextBoxNoteDescription.Text.Trim.Length = 0 Then
            MessageBox.Show("Please enter the text for the note ... ", Application.ProductName & " - Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        note2Edit.Locked = CheckBoxLocked.Checked
        note2Edit.Text = TextBoxNoteDescription.Text
        note2Edit.ImageIndex = _iconImageIndex
        note2Edit.ImageAlignment = ComboBoxImageAlignment.SelectedValue
        If CheckBoxAllSchedules.Checked Then
            note2Edit.Schedule = Nothing
        Else
            note2Edit.Schedule = callingScheduleObject
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' All five icon buttons share this handler. Their designer ImageIndex values are 0 to 4.
    ''' </summary>
    Private Sub RadioButtonIcon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonIconImportant.CheckedChanged, RadioButtonIconInformation.CheckedChanged, RadioButtonIconNote.CheckedChanged, RadioButtonIconWarning.CheckedChanged, RadioButtonIconDefault.CheckedChanged
        Dim checkerRadioButton As RadioButton = DirectCast(sender, RadioButton)
        _iconImageIndex = checkerRadioButton.ImageIndex
    End Sub

    Private Sub setIconRadioButton(ByVal iconImageIndex As Integer)
        Select Case iconImageIndex
            Case 0
                Me.RadioButtonIconInformation.Checked = True
            Case 1
                Me.RadioButtonIconWarning.Checked = True
            Case 2
                Me.RadioButtonIconImportant.Checked = True
            Case 3
                Me.RadioButtonIconNote.Checked = True
            Case Else
                Me.RadioButtonIconDefault.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' This runs when the constructor restores a Locked note, as well as on user clicks. The
    ''' schedule is read only when unchecking.
    ''' </summary>
    Private Sub CheckBoxLocked_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLocked.CheckedChanged
        If Not CheckBoxLocked.Checked Then
            Dim confirm As Boolean = True
            ' The range is inclusive, so a NoteTime equal to Start or End needs no prompt. For a
            ' 09:00-17:00 schedule, a note at 18:00 asks for confirmation.
            If note2Edit.NoteTime < Me.callingScheduleObject.Start Or note2Edit.NoteTime > Me.callingScheduleObject.End Then

                Dim startDate As String = Me.callingScheduleObject.Start.ToShortDateString & " - " & Me.callingScheduleObject.Start.ToShortTimeString
                Dim endDate As String = Me.callingScheduleObject.End.ToShortDateString & " - " & Me.callingScheduleObject.End.ToShortTimeString
                Dim questionAsk As String = "The Note Time is outside of the start and end of the selected schedule ... " & startDate & " to " & endDate

                confirm = (MessageBox.Show(questionAsk & vbNewLine & vbNewLine & "Continue with Action?", "Note Time out of Schedule Range", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes)
            End If

            ' Confirming unlocks the note from all schedules. Declining re-checks Locked, which
            ' re-enters this handler with Checked True and skips the prompt.
            If confirm Then
                Me.CheckBoxAllSchedules.Checked = False
            Else
                Me.CheckBoxLocked.Checked = True
            End If

        End If
        ' The position list and the all-schedules box stay usable only while the note is locked.
        Me.ComboBoxImageAlignment.Enabled = Me.CheckBoxLocked.Checked
        Me.CheckBoxAllSchedules.Enabled = Me.CheckBoxLocked.Checked
    End Sub
End Class
