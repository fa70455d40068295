<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeetingRoomNoteDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MeetingRoomNoteDialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxNoteDescription = New System.Windows.Forms.TextBox()
        Me.LabelDateTimeofNote = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxLocked = New System.Windows.Forms.CheckBox()
        Me.NotesImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBoxCustomIcon = New System.Windows.Forms.GroupBox()
        Me.RadioButtonIconDefault = New System.Windows.Forms.RadioButton()
        Me.RadioButtonIconNote = New System.Windows.Forms.RadioButton()
        Me.RadioButtonIconImportant = New System.Windows.Forms.RadioButton()
        Me.RadioButtonIconWarning = New System.Windows.Forms.RadioButton()
        Me.RadioButtonIconInformation = New System.Windows.Forms.RadioButton()
        Me.ComboBoxImageAlignment = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBoxAllSchedules = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBoxCustomIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(374, 391)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(170, 33)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(78, 27)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cancel_Button.Location = New System.Drawing.Point(88, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(78, 27)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Note:"
        '
        'TextBoxNoteDescription
        '
        Me.TextBoxNoteDescription.AcceptsReturn = True
        Me.TextBoxNoteDescription.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNoteDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.TextBoxNoteDescription.Location = New System.Drawing.Point(12, 178)
        Me.TextBoxNoteDescription.MaxLength = 250
        Me.TextBoxNoteDescription.Multiline = True
        Me.TextBoxNoteDescription.Name = "TextBoxNoteDescription"
        Me.TextBoxNoteDescription.Size = New System.Drawing.Size(531, 199)
        Me.TextBoxNoteDescription.TabIndex = 3
        '
        'LabelDateTimeofNote
        '
        Me.LabelDateTimeofNote.AutoSize = True
        Me.LabelDateTimeofNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LabelDateTimeofNote.Location = New System.Drawing.Point(89, 17)
        Me.LabelDateTimeofNote.Name = "LabelDateTimeofNote"
        Me.LabelDateTimeofNote.Size = New System.Drawing.Size(190, 18)
        Me.LabelDateTimeofNote.TabIndex = 5
        Me.LabelDateTimeofNote.Text = "This is the note date and time"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Note Time:"
        '
        'CheckBoxLocked
        '
        Me.CheckBoxLocked.AutoSize = True
        Me.CheckBoxLocked.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxLocked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxLocked.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLocked.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxLocked.Location = New System.Drawing.Point(12, 43)
        Me.CheckBoxLocked.Name = "CheckBoxLocked"
        Me.CheckBoxLocked.Size = New System.Drawing.Size(139, 22)
        Me.CheckBoxLocked.TabIndex = 7
        Me.CheckBoxLocked.Text = "Lock To Schedule?:"
        Me.CheckBoxLocked.UseVisualStyleBackColor = True
        '
        'NotesImageList
        '
        Me.NotesImageList.ImageStream = CType(resources.GetObject("NotesImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.NotesImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.NotesImageList.Images.SetKeyName(0, "inote.jpg")
        Me.NotesImageList.Images.SetKeyName(1, "icon_warning.ico")
        Me.NotesImageList.Images.SetKeyName(2, "ImportantNote.gif")
        Me.NotesImageList.Images.SetKeyName(3, "icon_note_sm.png")
        Me.NotesImageList.Images.SetKeyName(4, "SchedNotes.bmp")
        '
        'GroupBoxCustomIcon
        '
        Me.GroupBoxCustomIcon.Controls.Add(Me.RadioButtonIconDefault)
        Me.GroupBoxCustomIcon.Controls.Add(Me.RadioButtonIconNote)
        Me.GroupBoxCustomIcon.Controls.Add(Me.RadioButtonIconImportant)
        Me.GroupBoxCustomIcon.Controls.Add(Me.RadioButtonIconWarning)
        Me.GroupBoxCustomIcon.Controls.Add(Me.RadioButtonIconInformation)
        Me.GroupBoxCustomIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBoxCustomIcon.Location = New System.Drawing.Point(12, 103)
        Me.GroupBoxCustomIcon.Name = "GroupBoxCustomIcon"
        Me.GroupBoxCustomIcon.Size = New System.Drawing.Size(534, 45)
        Me.GroupBoxCustomIcon.TabIndex = 10
        Me.GroupBoxCustomIcon.TabStop = False
        Me.GroupBoxCustomIcon.Text = "Custom Icon"
        '
        'RadioButtonIconDefault
        '
        Me.RadioButtonIconDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButtonIconDefault.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonIconDefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButtonIconDefault.ImageIndex = 4
        Me.RadioButtonIconDefault.ImageList = Me.NotesImageList
        Me.RadioButtonIconDefault.Location = New System.Drawing.Point(439, 15)
        Me.RadioButtonIconDefault.Name = "RadioButtonIconDefault"
        Me.RadioButtonIconDefault.Size = New System.Drawing.Size(91, 25)
        Me.RadioButtonIconDefault.TabIndex = 4
        Me.RadioButtonIconDefault.TabStop = True
        Me.RadioButtonIconDefault.Text = "Default"
        Me.RadioButtonIconDefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonIconDefault.UseVisualStyleBackColor = True
        '
        'RadioButtonIconNote
        '
        Me.RadioButtonIconNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButtonIconNote.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonIconNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButtonIconNote.ImageIndex = 3
        Me.RadioButtonIconNote.ImageList = Me.NotesImageList
        Me.RadioButtonIconNote.Location = New System.Drawing.Point(355, 15)
        Me.RadioButtonIconNote.Name = "RadioButtonIconNote"
        Me.RadioButtonIconNote.Size = New System.Drawing.Size(76, 25)
        Me.RadioButtonIconNote.TabIndex = 3
        Me.RadioButtonIconNote.TabStop = True
        Me.RadioButtonIconNote.Text = "Note"
        Me.RadioButtonIconNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonIconNote.UseVisualStyleBackColor = True
        '
        'RadioButtonIconImportant
        '
        Me.RadioButtonIconImportant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButtonIconImportant.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonIconImportant.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButtonIconImportant.ImageIndex = 2
        Me.RadioButtonIconImportant.ImageList = Me.NotesImageList
        Me.RadioButtonIconImportant.Location = New System.Drawing.Point(241, 15)
        Me.RadioButtonIconImportant.Name = "RadioButtonIconImportant"
        Me.RadioButtonIconImportant.Size = New System.Drawing.Size(105, 25)
        Me.RadioButtonIconImportant.TabIndex = 2
        Me.RadioButtonIconImportant.TabStop = True
        Me.RadioButtonIconImportant.Text = "Important"
        Me.RadioButtonIconImportant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonIconImportant.UseVisualStyleBackColor = True
        '
        'RadioButtonIconWarning
        '
        Me.RadioButtonIconWarning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButtonIconWarning.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonIconWarning.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButtonIconWarning.ImageIndex = 1
        Me.RadioButtonIconWarning.ImageList = Me.NotesImageList
        Me.RadioButtonIconWarning.Location = New System.Drawing.Point(136, 15)
        Me.RadioButtonIconWarning.Name = "RadioButtonIconWarning"
        Me.RadioButtonIconWarning.Size = New System.Drawing.Size(97, 25)
        Me.RadioButtonIconWarning.TabIndex = 1
        Me.RadioButtonIconWarning.TabStop = True
        Me.RadioButtonIconWarning.Text = "Warning"
        Me.RadioButtonIconWarning.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonIconWarning.UseVisualStyleBackColor = True
        '
        'RadioButtonIconInformation
        '
        Me.RadioButtonIconInformation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButtonIconInformation.ForeColor = System.Drawing.Color.Black
        Me.RadioButtonIconInformation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadioButtonIconInformation.ImageIndex = 0
        Me.RadioButtonIconInformation.ImageList = Me.NotesImageList
        Me.RadioButtonIconInformation.Location = New System.Drawing.Point(12, 15)
        Me.RadioButtonIconInformation.Name = "RadioButtonIconInformation"
        Me.RadioButtonIconInformation.Size = New System.Drawing.Size(117, 25)
        Me.RadioButtonIconInformation.TabIndex = 0
        Me.RadioButtonIconInformation.TabStop = True
        Me.RadioButtonIconInformation.Text = "Information"
        Me.RadioButtonIconInformation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonIconInformation.UseVisualStyleBackColor = True
        '
        'ComboBoxImageAlignment
        '
        Me.ComboBoxImageAlignment.Enabled = False
        Me.ComboBoxImageAlignment.FormattingEnabled = True
        Me.ComboBoxImageAlignment.Location = New System.Drawing.Point(286, 40)
        Me.ComboBoxImageAlignment.Name = "ComboBoxImageAlignment"
        Me.ComboBoxImageAlignment.Size = New System.Drawing.Size(264, 26)
        Me.ComboBoxImageAlignment.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(177, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Locked Position:"
        '
        'CheckBoxAllSchedules
        '
        Me.CheckBoxAllSchedules.AutoSize = True
        Me.CheckBoxAllSchedules.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxAllSchedules.Enabled = False
        Me.CheckBoxAllSchedules.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxAllSchedules.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAllSchedules.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxAllSchedules.Location = New System.Drawing.Point(12, 73)
        Me.CheckBoxAllSchedules.Name = "CheckBoxAllSchedules"
        Me.CheckBoxAllSchedules.Size = New System.Drawing.Size(165, 22)
        Me.CheckBoxAllSchedules.TabIndex = 13
        Me.CheckBoxAllSchedules.Text = "Lock To All Schedules?:"
        Me.CheckBoxAllSchedules.UseVisualStyleBackColor = True
        '
        'MeetingRoomNoteDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(559, 438)
        Me.Controls.Add(Me.CheckBoxAllSchedules)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxImageAlignment)
        Me.Controls.Add(Me.GroupBoxCustomIcon)
        Me.Controls.Add(Me.CheckBoxLocked)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelDateTimeofNote)
        Me.Controls.Add(Me.TextBoxNoteDescription)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MeetingRoomNoteDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Meeting Room Note"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBoxCustomIcon.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNoteDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelDateTimeofNote As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxLocked As System.Windows.Forms.CheckBox
    Friend WithEvents NotesImageList As System.Windows.Forms.ImageList
    Friend WithEvents GroupBoxCustomIcon As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonIconInformation As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonIconWarning As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonIconDefault As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonIconNote As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonIconImportant As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxImageAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAllSchedules As System.Windows.Forms.CheckBox

End Class
