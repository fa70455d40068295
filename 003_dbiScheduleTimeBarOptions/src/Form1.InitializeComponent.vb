Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.groupBox12 = New System.Windows.Forms.GroupBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.button1 = New System.Windows.Forms.Button()
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.lblTBEnterLeave = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.groupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblDupl = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblImage = New System.Windows.Forms.Label()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.checkBoxCustomDateText = New System.Windows.Forms.CheckBox()
        Me.chkBody = New System.Windows.Forms.CheckBox()
        Me.chkWordWrap = New System.Windows.Forms.CheckBox()
        Me.chkDates = New System.Windows.Forms.CheckBox()
        Me.chkText = New System.Windows.Forms.CheckBox()
        Me.checkBoxImageView = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optRight = New System.Windows.Forms.RadioButton()
        Me.optLeft = New System.Windows.Forms.RadioButton()
        Me.optRightBar = New System.Windows.Forms.RadioButton()
        Me.optLeftBar = New System.Windows.Forms.RadioButton()
        Me.optCenter = New System.Windows.Forms.RadioButton()
        Me.dbiSchedule1 = New Dbi.WinControl.Schedule.dbiSchedule()
        Me.groupBox6 = New System.Windows.Forms.GroupBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.tabPage2 = New System.Windows.Forms.TabPage()
        Me.labelUDLinkLineStyle = New System.Windows.Forms.Label()
        Me.numericUpDownUDLinkLineThickness = New System.Windows.Forms.NumericUpDown()
        Me.groupBoxLinkLineStyle = New System.Windows.Forms.GroupBox()
        Me.radioButtonUserDrawn = New System.Windows.Forms.RadioButton()
        Me.radioButtonDashed = New System.Windows.Forms.RadioButton()
        Me.radioButtonSolid = New System.Windows.Forms.RadioButton()
        Me.btnLinkColor = New System.Windows.Forms.Button()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.optDirEE = New System.Windows.Forms.RadioButton()
        Me.optDirES = New System.Windows.Forms.RadioButton()
        Me.optDirSS = New System.Windows.Forms.RadioButton()
        Me.optDirSE = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optDirect = New System.Windows.Forms.RadioButton()
        Me.optReciprocal = New System.Windows.Forms.RadioButton()
        Me.optStandard = New System.Windows.Forms.RadioButton()
        Me.dbiSchedule2 = New Dbi.WinControl.Schedule.dbiSchedule()
        Me.groupBox7 = New System.Windows.Forms.GroupBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.tabPage3 = New System.Windows.Forms.TabPage()
        Me.chkVisible = New System.Windows.Forms.CheckBox()
        Me.dbiSchedule3 = New Dbi.WinControl.Schedule.dbiSchedule()
        Me.groupBox8 = New System.Windows.Forms.GroupBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.tabPage4 = New System.Windows.Forms.TabPage()
        Me.lblTimeBarsAt = New System.Windows.Forms.Label()
        Me.btnToBack = New System.Windows.Forms.Button()
        Me.dbiSchedule4 = New Dbi.WinControl.Schedule.dbiSchedule()
        Me.groupBox9 = New System.Windows.Forms.GroupBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.tabPage5 = New System.Windows.Forms.TabPage()
        Me.dbiSchedule5 = New Dbi.WinControl.Schedule.dbiSchedule()
        Me.groupBox10 = New System.Windows.Forms.GroupBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.labelLinkLineThickness = New System.Windows.Forms.Label()
        Me.numericUpDownLinkLineThickness = New System.Windows.Forms.NumericUpDown()
        Me.groupBox12.SuspendLayout()
        Me.tabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.groupBox6.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        CType(Me.numericUpDownUDLinkLineThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxLinkLineStyle.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.groupBox7.SuspendLayout()
        Me.tabPage3.SuspendLayout()
        Me.groupBox8.SuspendLayout()
        Me.tabPage4.SuspendLayout()
        Me.groupBox9.SuspendLayout()
        Me.tabPage5.SuspendLayout()
        Me.groupBox10.SuspendLayout()
        CType(Me.numericUpDownLinkLineThickness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'groupBox12
        '
        Me.groupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox12.Controls.Add(Me.label8)
        Me.groupBox12.Controls.Add(Me.label1)
        Me.groupBox12.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox12.Location = New System.Drawing.Point(15, 2)
        Me.groupBox12.Name = "groupBox12"
        Me.groupBox12.Size = New System.Drawing.Size(1004, 103)
        Me.groupBox12.TabIndex = 34
        Me.groupBox12.TabStop = False
        Me.groupBox12.Text = "Time Bar Options"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label8.Location = New System.Drawing.Point(15, 74)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(0, 16)
        Me.label8.TabIndex = 12
        '
        'label1
        '
        Me.label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.Black
        Me.label1.Location = New System.Drawing.Point(8, 21)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(986, 73)
        Me.label1.TabIndex = 0
        Me.label1.Text = resources.GetString("label1.Text")
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'button1
        '
        Me.button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.button1.ForeColor = System.Drawing.Color.Black
        Me.button1.Location = New System.Drawing.Point(947, 726)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(72, 24)
        Me.button1.TabIndex = 33
        Me.button1.Text = "E&xit"
        Me.button1.UseVisualStyleBackColor = False
        '
        'tabControl1
        '
        Me.tabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Controls.Add(Me.tabPage3)
        Me.tabControl1.Controls.Add(Me.tabPage4)
        Me.tabControl1.Controls.Add(Me.tabPage5)
        Me.tabControl1.Location = New System.Drawing.Point(15, 110)
        Me.tabControl1.MinimumSize = New System.Drawing.Size(1000, 570)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(1000, 610)
        Me.tabControl1.TabIndex = 32
        '
        'tabPage1
        '
        Me.tabPage1.BackColor = System.Drawing.Color.White
        Me.tabPage1.Controls.Add(Me.GroupBox11)
        Me.tabPage1.Controls.Add(Me.groupBox5)
        Me.tabPage1.Controls.Add(Me.groupBox4)
        Me.tabPage1.Controls.Add(Me.GroupBox1)
        Me.tabPage1.Controls.Add(Me.dbiSchedule1)
        Me.tabPage1.Controls.Add(Me.groupBox6)
        Me.tabPage1.Location = New System.Drawing.Point(4, 27)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage1.Size = New System.Drawing.Size(992, 579)
        Me.tabPage1.TabIndex = 0
        Me.tabPage1.Text = "Time Bars"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.lblTBEnterLeave)
        Me.GroupBox11.Controls.Add(Me.Label6)
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(660, 417)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(323, 118)
        Me.GroupBox11.TabIndex = 30
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "TimeBarMouseEnter and TimeBarMouseLeave"
        '
        'lblTBEnterLeave
        '
        Me.lblTBEnterLeave.AutoSize = True
        Me.lblTBEnterLeave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTBEnterLeave.Location = New System.Drawing.Point(15, 74)
        Me.lblTBEnterLeave.Name = "lblTBEnterLeave"
        Me.lblTBEnterLeave.Size = New System.Drawing.Size(0, 16)
        Me.lblTBEnterLeave.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(308, 50)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "These events will fire as the user moves their cursor in and out of the various Ti" & _
            "me Bars located inside the control."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'groupBox5
        '
        Me.groupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox5.Controls.Add(Me.lblDupl)
        Me.groupBox5.Controls.Add(Me.lblText)
        Me.groupBox5.Controls.Add(Me.lblImage)
        Me.groupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox5.Location = New System.Drawing.Point(458, 417)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(188, 156)
        Me.groupBox5.TabIndex = 29
        Me.groupBox5.TabStop = False
        Me.groupBox5.Text = "Note:"
        '
        'lblDupl
        '
        Me.lblDupl.ForeColor = System.Drawing.Color.Black
        Me.lblDupl.Location = New System.Drawing.Point(6, 16)
        Me.lblDupl.Name = "lblDupl"
        Me.lblDupl.Size = New System.Drawing.Size(174, 94)
        Me.lblDupl.TabIndex = 10
        Me.lblDupl.Text = "To quickly duplicate a time bar, hold the <Shift> key and click and move the time" & _
            " bar. A new time bar will be created."
        Me.lblDupl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.Black
        Me.lblText.Location = New System.Drawing.Point(6, 18)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(155, 96)
        Me.lblText.TabIndex = 8
        Me.lblText.Text = "Move the horizontal scroll bar so that the time bar starts to go outside the view" & _
            "ing area. The text will be moved into the visible area."
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblText.Visible = False
        '
        'lblImage
        '
        Me.lblImage.ForeColor = System.Drawing.Color.Black
        Me.lblImage.Location = New System.Drawing.Point(6, 16)
        Me.lblImage.Name = "lblImage"
        Me.lblImage.Size = New System.Drawing.Size(174, 137)
        Me.lblImage.TabIndex = 11
        Me.lblImage.Text = "Move the time bar or horizontal scroll bar so that the time bar starts to go outs" & _
            "ide the viewing area. The images will be moved into the visible area." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblImage.Visible = False
        '
        'groupBox4
        '
        Me.groupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox4.Controls.Add(Me.checkBoxCustomDateText)
        Me.groupBox4.Controls.Add(Me.chkBody)
        Me.groupBox4.Controls.Add(Me.chkWordWrap)
        Me.groupBox4.Controls.Add(Me.chkDates)
        Me.groupBox4.Controls.Add(Me.chkText)
        Me.groupBox4.Controls.Add(Me.checkBoxImageView)
        Me.groupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox4.Location = New System.Drawing.Point(270, 417)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(174, 138)
        Me.groupBox4.TabIndex = 28
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "Options"
        '
        'checkBoxCustomDateText
        '
        Me.checkBoxCustomDateText.AutoSize = True
        Me.checkBoxCustomDateText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkBoxCustomDateText.ForeColor = System.Drawing.Color.Black
        Me.checkBoxCustomDateText.Location = New System.Drawing.Point(6, 110)
        Me.checkBoxCustomDateText.Name = "checkBoxCustomDateText"
        Me.checkBoxCustomDateText.Size = New System.Drawing.Size(132, 22)
        Me.checkBoxCustomDateText.TabIndex = 9
        Me.checkBoxCustomDateText.Text = "Custom Date Text"
        '
        'chkBody
        '
        Me.chkBody.AutoSize = True
        Me.chkBody.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBody.ForeColor = System.Drawing.Color.Black
        Me.chkBody.Location = New System.Drawing.Point(6, 39)
        Me.chkBody.Name = "chkBody"
        Me.chkBody.Size = New System.Drawing.Size(103, 22)
        Me.chkBody.TabIndex = 4
        Me.chkBody.Text = "Display Body"
        '
        'chkWordWrap
        '
        Me.chkWordWrap.AutoSize = True
        Me.chkWordWrap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkWordWrap.ForeColor = System.Drawing.Color.Black
        Me.chkWordWrap.Location = New System.Drawing.Point(6, 23)
        Me.chkWordWrap.Name = "chkWordWrap"
        Me.chkWordWrap.Size = New System.Drawing.Size(150, 22)
        Me.chkWordWrap.TabIndex = 3
        Me.chkWordWrap.Text = "Time Bar Word Wrap"
        '
        'chkDates
        '
        Me.chkDates.AutoSize = True
        Me.chkDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDates.ForeColor = System.Drawing.Color.Black
        Me.chkDates.Location = New System.Drawing.Point(6, 56)
        Me.chkDates.Name = "chkDates"
        Me.chkDates.Size = New System.Drawing.Size(164, 22)
        Me.chkDates.TabIndex = 5
        Me.chkDates.Text = "Display Time Bar Dates"
        '
        'chkText
        '
        Me.chkText.AutoSize = True
        Me.chkText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkText.ForeColor = System.Drawing.Color.Black
        Me.chkText.Location = New System.Drawing.Point(6, 73)
        Me.chkText.Name = "chkText"
        Me.chkText.Size = New System.Drawing.Size(113, 22)
        Me.chkText.TabIndex = 7
        Me.chkText.Text = "Text Into View"
        '
        'checkBoxImageView
        '
        Me.checkBoxImageView.AutoSize = True
        Me.checkBoxImageView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkBoxImageView.ForeColor = System.Drawing.Color.Black
        Me.checkBoxImageView.Location = New System.Drawing.Point(6, 91)
        Me.checkBoxImageView.Name = "checkBoxImageView"
        Me.checkBoxImageView.Size = New System.Drawing.Size(125, 22)
        Me.checkBoxImageView.TabIndex = 10
        Me.checkBoxImageView.Text = "Image Into View"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optRight)
        Me.GroupBox1.Controls.Add(Me.optLeft)
        Me.GroupBox1.Controls.Add(Me.optRightBar)
        Me.GroupBox1.Controls.Add(Me.optLeftBar)
        Me.GroupBox1.Controls.Add(Me.optCenter)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 417)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 118)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Text Align"
        '
        'optRight
        '
        Me.optRight.AutoSize = True
        Me.optRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optRight.ForeColor = System.Drawing.Color.Black
        Me.optRight.Location = New System.Drawing.Point(141, 28)
        Me.optRight.Name = "optRight"
        Me.optRight.Size = New System.Drawing.Size(57, 22)
        Me.optRight.TabIndex = 6
        Me.optRight.Text = "Right"
        '
        'optLeft
        '
        Me.optLeft.AutoSize = True
        Me.optLeft.Checked = True
        Me.optLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optLeft.ForeColor = System.Drawing.Color.Black
        Me.optLeft.Location = New System.Drawing.Point(17, 28)
        Me.optLeft.Name = "optLeft"
        Me.optLeft.Size = New System.Drawing.Size(48, 22)
        Me.optLeft.TabIndex = 5
        Me.optLeft.TabStop = True
        Me.optLeft.Text = "Left"
        '
        'optRightBar
        '
        Me.optRightBar.AutoSize = True
        Me.optRightBar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optRightBar.ForeColor = System.Drawing.Color.Black
        Me.optRightBar.Location = New System.Drawing.Point(141, 86)
        Me.optRightBar.Name = "optRightBar"
        Me.optRightBar.Size = New System.Drawing.Size(98, 22)
        Me.optRightBar.TabIndex = 4
        Me.optRightBar.Text = "Right Of Bar"
        '
        'optLeftBar
        '
        Me.optLeftBar.AutoSize = True
        Me.optLeftBar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optLeftBar.ForeColor = System.Drawing.Color.Black
        Me.optLeftBar.Location = New System.Drawing.Point(17, 86)
        Me.optLeftBar.Name = "optLeftBar"
        Me.optLeftBar.Size = New System.Drawing.Size(89, 22)
        Me.optLeftBar.TabIndex = 3
        Me.optLeftBar.Text = "Left Of Bar"
        '
        'optCenter
        '
        Me.optCenter.AutoSize = True
        Me.optCenter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCenter.ForeColor = System.Drawing.Color.Black
        Me.optCenter.Location = New System.Drawing.Point(78, 56)
        Me.optCenter.Name = "optCenter"
        Me.optCenter.Size = New System.Drawing.Size(67, 22)
        Me.optCenter.TabIndex = 2
        Me.optCenter.Text = "Center"
        '
        'dbiSchedule1
        '
        Me.dbiSchedule1.AltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.AltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbiSchedule1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.BarSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule1.BarSelectBackColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule1.BarSelectBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.BarSelectFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule1.BarSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.BodyFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule1.BodyForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.BorderType = Dbi.enumBorderType.Flat
        Me.dbiSchedule1.CornerColor = System.Drawing.Color.Empty
        Me.dbiSchedule1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dbiSchedule1.CurrentTimeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.CurrentTimeColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule1.DateFormat = "d"
        Me.dbiSchedule1.DisplayHeader = False
        Me.dbiSchedule1.DisplayTitle = True
        Me.dbiSchedule1.DragLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.FillList = False
        Me.dbiSchedule1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule1.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.GuideLineColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule1.GuideSelectColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.HeaderBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.HeaderBorder = Dbi.enumBorderType.None
        Me.dbiSchedule1.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule1.HeaderFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.HeaderLineHeight = 56
        Me.dbiSchedule1.HeaderTextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.dbiSchedule1.HorzGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule1.InactiveBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.InactiveForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.ItemBorder = Dbi.enumBorderType.None
        Me.dbiSchedule1.ItemDragColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.ItemHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule1.ItemHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.ItemHeightOffset = 30
        Me.dbiSchedule1.LineArrowColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule1.LinkLineColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.ListBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.ListFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.ListForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.ListWidth = 120
        Me.dbiSchedule1.Location = New System.Drawing.Point(6, 89)
        Me.dbiSchedule1.MapBorder = Dbi.enumBorderType.None
        Me.dbiSchedule1.MapLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.MaskColor = System.Drawing.Color.Empty
        Me.dbiSchedule1.Name = "dbiSchedule1"
        Me.dbiSchedule1.PercentColor = System.Drawing.Color.Black
        Me.dbiSchedule1.PreColumnBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dbiSchedule1.PreColumnBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.PreColumnBorder = Dbi.enumBorderType.None
        Me.dbiSchedule1.PreColumnFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule1.PreColumnForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.PreSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.PreSelectBorder = Dbi.enumBorderType.None
        Me.dbiSchedule1.PreSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.PrintFont = New System.Drawing.Font("Calibri", 14.0!)
        Me.dbiSchedule1.PrintFooterAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dbiSchedule1.PrintHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.PrintHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.PrintItemBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.PrintItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.PrintTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.PrintTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.RulerBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.RulerBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.RulerFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule1.RulerForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.RulerLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.RulerSelectColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule1.RulerSelectOffset = 70
        Me.dbiSchedule1.RulerTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.RulerTitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.RulerTitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.RulerTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.SchedAltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.SchedAltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.ScheduleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.ScheduleLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.SelectedFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.Size = New System.Drawing.Size(974, 306)
        Me.dbiSchedule1.SplitterBarColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule1.SplitterBarWidth = 4
        Me.dbiSchedule1.TabIndex = 27
        Me.dbiSchedule1.Text = "DbiSchedule1"
        Me.dbiSchedule1.TextAntiAlias = True
        Me.dbiSchedule1.TimeBarBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.TimeBarBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.TimeBarBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.TimeBarFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule1.TimeBarFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.TimeBarForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.TimeBarWordWrap = True
        Me.dbiSchedule1.TimeLineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule1.TipsBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule1.TipsFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.TipsForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule1.TitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.TitleBorder = Dbi.enumBorderType.None
        Me.dbiSchedule1.TitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.TitleHeight = 60
        Me.dbiSchedule1.TitleText = "Resources"
        Me.dbiSchedule1.ToolbarBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule1.VertGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule1.VertThumbTrack = True
        '
        'groupBox6
        '
        Me.groupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox6.Controls.Add(Me.label5)
        Me.groupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox6.Location = New System.Drawing.Point(6, 6)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(974, 80)
        Me.groupBox6.TabIndex = 26
        Me.groupBox6.TabStop = False
        Me.groupBox6.Text = "Time Bar Functionality"
        '
        'label5
        '
        Me.label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label5.ForeColor = System.Drawing.Color.Black
        Me.label5.Location = New System.Drawing.Point(3, 22)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(968, 55)
        Me.label5.TabIndex = 16
        Me.label5.Text = resources.GetString("label5.Text")
        '
        'tabPage2
        '
        Me.tabPage2.BackColor = System.Drawing.Color.White
        Me.tabPage2.Controls.Add(Me.labelLinkLineThickness)
        Me.tabPage2.Controls.Add(Me.numericUpDownLinkLineThickness)
        Me.tabPage2.Controls.Add(Me.labelUDLinkLineStyle)
        Me.tabPage2.Controls.Add(Me.numericUpDownUDLinkLineThickness)
        Me.tabPage2.Controls.Add(Me.groupBoxLinkLineStyle)
        Me.tabPage2.Controls.Add(Me.btnLinkColor)
        Me.tabPage2.Controls.Add(Me.groupBox3)
        Me.tabPage2.Controls.Add(Me.GroupBox2)
        Me.tabPage2.Controls.Add(Me.dbiSchedule2)
        Me.tabPage2.Controls.Add(Me.groupBox7)
        Me.tabPage2.Location = New System.Drawing.Point(4, 27)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage2.Size = New System.Drawing.Size(992, 579)
        Me.tabPage2.TabIndex = 1
        Me.tabPage2.Text = "Links"
        '
        'labelUDLinkLineStyle
        '
        Me.labelUDLinkLineStyle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelUDLinkLineStyle.AutoSize = True
        Me.labelUDLinkLineStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.labelUDLinkLineStyle.Location = New System.Drawing.Point(316, 536)
        Me.labelUDLinkLineStyle.Name = "labelUDLinkLineStyle"
        Me.labelUDLinkLineStyle.Size = New System.Drawing.Size(203, 18)
        Me.labelUDLinkLineStyle.TabIndex = 41
        Me.labelUDLinkLineStyle.Text = "User Drawn Link Line Thickness:"
        Me.labelUDLinkLineStyle.Visible = False
        '
        'numericUpDownUDLinkLineThickness
        '
        Me.numericUpDownUDLinkLineThickness.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numericUpDownUDLinkLineThickness.Location = New System.Drawing.Point(519, 535)
        Me.numericUpDownUDLinkLineThickness.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numericUpDownUDLinkLineThickness.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numericUpDownUDLinkLineThickness.Name = "numericUpDownUDLinkLineThickness"
        Me.numericUpDownUDLinkLineThickness.Size = New System.Drawing.Size(38, 26)
        Me.numericUpDownUDLinkLineThickness.TabIndex = 40
        Me.numericUpDownUDLinkLineThickness.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numericUpDownUDLinkLineThickness.Visible = False
        '
        'groupBoxLinkLineStyle
        '
        Me.groupBoxLinkLineStyle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBoxLinkLineStyle.Controls.Add(Me.radioButtonUserDrawn)
        Me.groupBoxLinkLineStyle.Controls.Add(Me.radioButtonDashed)
        Me.groupBoxLinkLineStyle.Controls.Add(Me.radioButtonSolid)
        Me.groupBoxLinkLineStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBoxLinkLineStyle.Location = New System.Drawing.Point(14, 512)
        Me.groupBoxLinkLineStyle.Name = "groupBoxLinkLineStyle"
        Me.groupBoxLinkLineStyle.Size = New System.Drawing.Size(263, 48)
        Me.groupBoxLinkLineStyle.TabIndex = 39
        Me.groupBoxLinkLineStyle.TabStop = False
        Me.groupBoxLinkLineStyle.Text = "Link Line Style"
        '
        'radioButtonUserDrawn
        '
        Me.radioButtonUserDrawn.AutoSize = True
        Me.radioButtonUserDrawn.ForeColor = System.Drawing.Color.Black
        Me.radioButtonUserDrawn.Location = New System.Drawing.Point(162, 20)
        Me.radioButtonUserDrawn.Name = "radioButtonUserDrawn"
        Me.radioButtonUserDrawn.Size = New System.Drawing.Size(97, 22)
        Me.radioButtonUserDrawn.TabIndex = 2
        Me.radioButtonUserDrawn.Text = "User Drawn"
        Me.radioButtonUserDrawn.UseVisualStyleBackColor = True
        '
        'radioButtonDashed
        '
        Me.radioButtonDashed.AutoSize = True
        Me.radioButtonDashed.ForeColor = System.Drawing.Color.Black
        Me.radioButtonDashed.Location = New System.Drawing.Point(81, 21)
        Me.radioButtonDashed.Name = "radioButtonDashed"
        Me.radioButtonDashed.Size = New System.Drawing.Size(72, 22)
        Me.radioButtonDashed.TabIndex = 1
        Me.radioButtonDashed.Text = "Dashed"
        Me.radioButtonDashed.UseVisualStyleBackColor = True
        '
        'radioButtonSolid
        '
        Me.radioButtonSolid.AutoSize = True
        Me.radioButtonSolid.Checked = True
        Me.radioButtonSolid.ForeColor = System.Drawing.Color.Black
        Me.radioButtonSolid.Location = New System.Drawing.Point(12, 20)
        Me.radioButtonSolid.Name = "radioButtonSolid"
        Me.radioButtonSolid.Size = New System.Drawing.Size(57, 22)
        Me.radioButtonSolid.TabIndex = 0
        Me.radioButtonSolid.TabStop = True
        Me.radioButtonSolid.Text = "Solid"
        Me.radioButtonSolid.UseVisualStyleBackColor = True
        '
        'btnLinkColor
        '
        Me.btnLinkColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLinkColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.btnLinkColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLinkColor.ForeColor = System.Drawing.Color.Black
        Me.btnLinkColor.Location = New System.Drawing.Point(579, 458)
        Me.btnLinkColor.Name = "btnLinkColor"
        Me.btnLinkColor.Size = New System.Drawing.Size(88, 24)
        Me.btnLinkColor.TabIndex = 31
        Me.btnLinkColor.Text = "Link Color"
        Me.btnLinkColor.UseVisualStyleBackColor = False
        '
        'groupBox3
        '
        Me.groupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox3.BackColor = System.Drawing.Color.White
        Me.groupBox3.Controls.Add(Me.optDirEE)
        Me.groupBox3.Controls.Add(Me.optDirES)
        Me.groupBox3.Controls.Add(Me.optDirSS)
        Me.groupBox3.Controls.Add(Me.optDirSE)
        Me.groupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox3.Location = New System.Drawing.Point(319, 449)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(236, 80)
        Me.groupBox3.TabIndex = 30
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Link Direction"
        '
        'optDirEE
        '
        Me.optDirEE.AutoSize = True
        Me.optDirEE.BackColor = System.Drawing.Color.White
        Me.optDirEE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optDirEE.ForeColor = System.Drawing.Color.Black
        Me.optDirEE.Location = New System.Drawing.Point(120, 51)
        Me.optDirEE.Name = "optDirEE"
        Me.optDirEE.Size = New System.Drawing.Size(90, 22)
        Me.optDirEE.TabIndex = 3
        Me.optDirEE.TabStop = True
        Me.optDirEE.Text = "End to End"
        Me.optDirEE.UseVisualStyleBackColor = False
        '
        'optDirES
        '
        Me.optDirES.AutoSize = True
        Me.optDirES.BackColor = System.Drawing.Color.White
        Me.optDirES.Checked = True
        Me.optDirES.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optDirES.ForeColor = System.Drawing.Color.Black
        Me.optDirES.Location = New System.Drawing.Point(15, 51)
        Me.optDirES.Name = "optDirES"
        Me.optDirES.Size = New System.Drawing.Size(96, 22)
        Me.optDirES.TabIndex = 2
        Me.optDirES.TabStop = True
        Me.optDirES.Text = "End to Start"
        Me.optDirES.UseVisualStyleBackColor = False
        '
        'optDirSS
        '
        Me.optDirSS.AutoSize = True
        Me.optDirSS.BackColor = System.Drawing.Color.White
        Me.optDirSS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optDirSS.ForeColor = System.Drawing.Color.Black
        Me.optDirSS.Location = New System.Drawing.Point(120, 21)
        Me.optDirSS.Name = "optDirSS"
        Me.optDirSS.Size = New System.Drawing.Size(102, 22)
        Me.optDirSS.TabIndex = 1
        Me.optDirSS.Text = "Start to Start"
        Me.optDirSS.UseVisualStyleBackColor = False
        '
        'optDirSE
        '
        Me.optDirSE.AutoSize = True
        Me.optDirSE.BackColor = System.Drawing.Color.White
        Me.optDirSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optDirSE.ForeColor = System.Drawing.Color.Black
        Me.optDirSE.Location = New System.Drawing.Point(15, 21)
        Me.optDirSE.Name = "optDirSE"
        Me.optDirSE.Size = New System.Drawing.Size(96, 22)
        Me.optDirSE.TabIndex = 0
        Me.optDirSE.Text = "Start to End"
        Me.optDirSE.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.optDirect)
        Me.GroupBox2.Controls.Add(Me.optReciprocal)
        Me.GroupBox2.Controls.Add(Me.optStandard)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 449)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(262, 57)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Link Type"
        '
        'optDirect
        '
        Me.optDirect.AutoSize = True
        Me.optDirect.BackColor = System.Drawing.Color.White
        Me.optDirect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optDirect.ForeColor = System.Drawing.Color.Black
        Me.optDirect.Location = New System.Drawing.Point(192, 26)
        Me.optDirect.Name = "optDirect"
        Me.optDirect.Size = New System.Drawing.Size(62, 22)
        Me.optDirect.TabIndex = 2
        Me.optDirect.Text = "Direct"
        Me.optDirect.UseVisualStyleBackColor = False
        '
        'optReciprocal
        '
        Me.optReciprocal.AutoSize = True
        Me.optReciprocal.BackColor = System.Drawing.Color.White
        Me.optReciprocal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optReciprocal.ForeColor = System.Drawing.Color.Black
        Me.optReciprocal.Location = New System.Drawing.Point(98, 26)
        Me.optReciprocal.Name = "optReciprocal"
        Me.optReciprocal.Size = New System.Drawing.Size(89, 22)
        Me.optReciprocal.TabIndex = 1
        Me.optReciprocal.Text = "Reciprocal"
        Me.optReciprocal.UseVisualStyleBackColor = False
        '
        'optStandard
        '
        Me.optStandard.AutoSize = True
        Me.optStandard.BackColor = System.Drawing.Color.White
        Me.optStandard.Checked = True
        Me.optStandard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optStandard.ForeColor = System.Drawing.Color.Black
        Me.optStandard.Location = New System.Drawing.Point(12, 26)
        Me.optStandard.Name = "optStandard"
        Me.optStandard.Size = New System.Drawing.Size(80, 22)
        Me.optStandard.TabIndex = 0
        Me.optStandard.TabStop = True
        Me.optStandard.Text = "Standard"
        Me.optStandard.UseVisualStyleBackColor = False
        '
        'dbiSchedule2
        '
        Me.dbiSchedule2.AllowVertMoves = True
        Me.dbiSchedule2.AltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.AltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbiSchedule2.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule2.BarSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule2.BarSelectBackColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule2.BarSelectBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.BarSelectFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule2.BarSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.BodyFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule2.BodyForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule2.BorderType = Dbi.enumBorderType.Flat
        Me.dbiSchedule2.CornerColor = System.Drawing.Color.Empty
        Me.dbiSchedule2.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dbiSchedule2.CurrentTimeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.CurrentTimeColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule2.DateFormat = "d"
        Me.dbiSchedule2.DayNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
        Me.dbiSchedule2.DisplayHeader = False
        Me.dbiSchedule2.DisplayTitle = True
        Me.dbiSchedule2.DragLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.FillList = False
        Me.dbiSchedule2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule2.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.GuideLineColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule2.GuideSelectColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule2.HeaderBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule2.HeaderBorder = Dbi.enumBorderType.None
        Me.dbiSchedule2.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule2.HeaderFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.HeaderLineHeight = 56
        Me.dbiSchedule2.HeaderTextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.dbiSchedule2.HorzGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule2.InactiveBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule2.InactiveForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.ItemBorder = Dbi.enumBorderType.None
        Me.dbiSchedule2.ItemDragColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.ItemHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule2.ItemHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.ItemHeightOffset = 30
        Me.dbiSchedule2.LineArrowColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.LineArrowDisplay = Dbi.WinControl.Schedule.enumLineArrowDisplay.Always
        Me.dbiSchedule2.LineArrowPosition = Dbi.WinControl.Schedule.enumLineArrowPosition.Bottom
        Me.dbiSchedule2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule2.LinkLineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule2.ListBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule2.ListFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.ListForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.ListWidth = 120
        Me.dbiSchedule2.Location = New System.Drawing.Point(6, 78)
        Me.dbiSchedule2.MapBorder = Dbi.enumBorderType.None
        Me.dbiSchedule2.MapLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule2.MaskColor = System.Drawing.Color.Empty
        Me.dbiSchedule2.MonthNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Me.dbiSchedule2.Name = "dbiSchedule2"
        Me.dbiSchedule2.PercentColor = System.Drawing.Color.Black
        Me.dbiSchedule2.PreColumnBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dbiSchedule2.PreColumnBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.PreColumnBorder = Dbi.enumBorderType.None
        Me.dbiSchedule2.PreColumnFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule2.PreColumnForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.PreSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.PreSelectBorder = Dbi.enumBorderType.None
        Me.dbiSchedule2.PreSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.PrintFont = New System.Drawing.Font("Calibri", 14.0!)
        Me.dbiSchedule2.PrintFooterAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dbiSchedule2.PrintHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule2.PrintHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.PrintItemBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule2.PrintItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.PrintTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.PrintTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.RulerBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule2.RulerBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule2.RulerFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule2.RulerForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.RulerLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule2.RulerSelectColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule2.RulerSelectOffset = 70
        Me.dbiSchedule2.RulerTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.RulerTitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.RulerTitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.RulerTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.SchedAltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.SchedAltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule2.ScheduleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.ScheduleLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule2.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.SelectedFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.Size = New System.Drawing.Size(974, 360)
        Me.dbiSchedule2.SplitterBarColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule2.SplitterBarWidth = 4
        Me.dbiSchedule2.TabIndex = 28
        Me.dbiSchedule2.Text = "DbiSchedule1"
        Me.dbiSchedule2.TextAntiAlias = True
        Me.dbiSchedule2.TimeBarBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.TimeBarBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.TimeBarBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.TimeBarFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule2.TimeBarFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.TimeBarForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.TimeBarWordWrap = True
        Me.dbiSchedule2.TimeLineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule2.TipsBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule2.TipsFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.TipsForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule2.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule2.TitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.TitleBorder = Dbi.enumBorderType.None
        Me.dbiSchedule2.TitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule2.TitleHeight = 60
        Me.dbiSchedule2.TitleText = "Resources"
        Me.dbiSchedule2.ToolbarBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule2.VertGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule2.VertThumbTrack = True
        '
        'groupBox7
        '
        Me.groupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox7.BackColor = System.Drawing.Color.White
        Me.groupBox7.Controls.Add(Me.label2)
        Me.groupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox7.Location = New System.Drawing.Point(6, 6)
        Me.groupBox7.Name = "groupBox7"
        Me.groupBox7.Size = New System.Drawing.Size(974, 66)
        Me.groupBox7.TabIndex = 27
        Me.groupBox7.TabStop = False
        Me.groupBox7.Text = "Linking Functionality"
        '
        'label2
        '
        Me.label2.BackColor = System.Drawing.Color.White
        Me.label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(3, 22)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(968, 41)
        Me.label2.TabIndex = 16
        Me.label2.Text = resources.GetString("label2.Text")
        '
        'tabPage3
        '
        Me.tabPage3.BackColor = System.Drawing.Color.White
        Me.tabPage3.Controls.Add(Me.chkVisible)
        Me.tabPage3.Controls.Add(Me.dbiSchedule3)
        Me.tabPage3.Controls.Add(Me.groupBox8)
        Me.tabPage3.Location = New System.Drawing.Point(4, 27)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage3.Size = New System.Drawing.Size(992, 579)
        Me.tabPage3.TabIndex = 2
        Me.tabPage3.Text = "Styles"
        '
        'chkVisible
        '
        Me.chkVisible.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkVisible.AutoSize = True
        Me.chkVisible.Location = New System.Drawing.Point(6, 554)
        Me.chkVisible.Name = "chkVisible"
        Me.chkVisible.Size = New System.Drawing.Size(201, 22)
        Me.chkVisible.TabIndex = 31
        Me.chkVisible.Text = "Make Blue Time Bars Visible"
        Me.chkVisible.UseVisualStyleBackColor = True
        '
        'dbiSchedule3
        '
        Me.dbiSchedule3.AllowVertMoves = True
        Me.dbiSchedule3.AltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.AltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbiSchedule3.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule3.BarSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule3.BarSelectBackColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule3.BarSelectBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.BarSelectFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule3.BarSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.BodyFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule3.BodyForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule3.BorderType = Dbi.enumBorderType.Flat
        Me.dbiSchedule3.CornerColor = System.Drawing.Color.Empty
        Me.dbiSchedule3.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dbiSchedule3.CurrentTimeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.CurrentTimeColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule3.DateFormat = "d"
        Me.dbiSchedule3.DayNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
        Me.dbiSchedule3.DisplayHeader = False
        Me.dbiSchedule3.DisplayTitle = True
        Me.dbiSchedule3.DragLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.FillList = False
        Me.dbiSchedule3.FocusColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule3.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.GuideLineColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule3.GuideSelectColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule3.HeaderBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule3.HeaderBorder = Dbi.enumBorderType.None
        Me.dbiSchedule3.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule3.HeaderFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.HeaderLineHeight = 56
        Me.dbiSchedule3.HeaderTextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.dbiSchedule3.HorzGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule3.ImageList = Me.ImageList1
        Me.dbiSchedule3.InactiveBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule3.InactiveForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.ItemBorder = Dbi.enumBorderType.None
        Me.dbiSchedule3.ItemDragColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.ItemHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule3.ItemHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.ItemHeightOffset = 30
        Me.dbiSchedule3.LineArrowColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.LineArrowDisplay = Dbi.WinControl.Schedule.enumLineArrowDisplay.Always
        Me.dbiSchedule3.LineArrowPosition = Dbi.WinControl.Schedule.enumLineArrowPosition.Bottom
        Me.dbiSchedule3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule3.LinkLineColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.ListBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule3.ListFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.ListForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.Location = New System.Drawing.Point(7, 88)
        Me.dbiSchedule3.MapBorder = Dbi.enumBorderType.None
        Me.dbiSchedule3.MapLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule3.MaskColor = System.Drawing.Color.Empty
        Me.dbiSchedule3.MonthNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Me.dbiSchedule3.Name = "dbiSchedule3"
        Me.dbiSchedule3.PercentColor = System.Drawing.Color.Black
        Me.dbiSchedule3.PreColumnBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dbiSchedule3.PreColumnBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.PreColumnBorder = Dbi.enumBorderType.None
        Me.dbiSchedule3.PreColumnFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule3.PreColumnForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.PreSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.PreSelectBorder = Dbi.enumBorderType.None
        Me.dbiSchedule3.PreSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.PrintFont = New System.Drawing.Font("Calibri", 14.0!)
        Me.dbiSchedule3.PrintFooterAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dbiSchedule3.PrintHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule3.PrintHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.PrintItemBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule3.PrintItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.PrintTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.PrintTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.RulerBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule3.RulerBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule3.RulerFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule3.RulerForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.RulerLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule3.RulerSelectColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule3.RulerSelectOffset = 70
        Me.dbiSchedule3.RulerTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.RulerTitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.RulerTitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.RulerTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.SchedAltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.SchedAltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule3.ScheduleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.ScheduleLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule3.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.SelectedFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.Size = New System.Drawing.Size(973, 455)
        Me.dbiSchedule3.SplitterBarColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule3.SplitterBarWidth = 4
        Me.dbiSchedule3.TabIndex = 29
        Me.dbiSchedule3.Text = "DbiSchedule1"
        Me.dbiSchedule3.TextAntiAlias = True
        Me.dbiSchedule3.TimeBarBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.TimeBarBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.TimeBarBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.TimeBarFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule3.TimeBarFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.TimeBarForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.TimeBarWordWrap = True
        Me.dbiSchedule3.TimeLineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule3.TipsBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule3.TipsFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.TipsForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule3.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule3.TitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.TitleBorder = Dbi.enumBorderType.None
        Me.dbiSchedule3.TitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule3.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule3.TitleHeight = 60
        Me.dbiSchedule3.TitleText = "Resources"
        Me.dbiSchedule3.ToolbarBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule3.VertGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule3.VertThumbTrack = True
        '
        'groupBox8
        '
        Me.groupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox8.Controls.Add(Me.label3)
        Me.groupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox8.Location = New System.Drawing.Point(6, 6)
        Me.groupBox8.Name = "groupBox8"
        Me.groupBox8.Size = New System.Drawing.Size(974, 79)
        Me.groupBox8.TabIndex = 28
        Me.groupBox8.TabStop = False
        Me.groupBox8.Text = "Styles Functionality"
        '
        'label3
        '
        Me.label3.BackColor = System.Drawing.Color.White
        Me.label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(3, 22)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(968, 54)
        Me.label3.TabIndex = 16
        Me.label3.Text = resources.GetString("label3.Text")
        '
        'tabPage4
        '
        Me.tabPage4.BackColor = System.Drawing.Color.White
        Me.tabPage4.Controls.Add(Me.lblTimeBarsAt)
        Me.tabPage4.Controls.Add(Me.btnToBack)
        Me.tabPage4.Controls.Add(Me.dbiSchedule4)
        Me.tabPage4.Controls.Add(Me.groupBox9)
        Me.tabPage4.Location = New System.Drawing.Point(4, 27)
        Me.tabPage4.Name = "tabPage4"
        Me.tabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage4.Size = New System.Drawing.Size(992, 579)
        Me.tabPage4.TabIndex = 3
        Me.tabPage4.Text = "Overlap"
        '
        'lblTimeBarsAt
        '
        Me.lblTimeBarsAt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTimeBarsAt.AutoSize = True
        Me.lblTimeBarsAt.Location = New System.Drawing.Point(9, 551)
        Me.lblTimeBarsAt.Name = "lblTimeBarsAt"
        Me.lblTimeBarsAt.Size = New System.Drawing.Size(227, 18)
        Me.lblTimeBarsAt.TabIndex = 32
        Me.lblTimeBarsAt.Text = "Number of TimeBars under mouse: "
        '
        'btnToBack
        '
        Me.btnToBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnToBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.btnToBack.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnToBack.ForeColor = System.Drawing.Color.Black
        Me.btnToBack.Location = New System.Drawing.Point(12, 514)
        Me.btnToBack.Name = "btnToBack"
        Me.btnToBack.Size = New System.Drawing.Size(152, 25)
        Me.btnToBack.TabIndex = 31
        Me.btnToBack.Text = "Toggle Time Bar Order"
        Me.btnToBack.UseVisualStyleBackColor = False
        '
        'dbiSchedule4
        '
        Me.dbiSchedule4.AllowVertMoves = True
        Me.dbiSchedule4.AltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.AltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbiSchedule4.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule4.BarSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule4.BarSelectBackColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule4.BarSelectBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.BarSelectFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule4.BarSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.BodyFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule4.BodyForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule4.BorderType = Dbi.enumBorderType.Flat
        Me.dbiSchedule4.CornerColor = System.Drawing.Color.Empty
        Me.dbiSchedule4.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dbiSchedule4.CurrentTimeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.CurrentTimeColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule4.DateFormat = "d"
        Me.dbiSchedule4.DayNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
        Me.dbiSchedule4.DisplayHeader = False
        Me.dbiSchedule4.DisplayTitle = True
        Me.dbiSchedule4.DragLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.FillList = False
        Me.dbiSchedule4.FocusColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule4.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.GuideLineColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule4.GuideSelectColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule4.HeaderBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule4.HeaderBorder = Dbi.enumBorderType.None
        Me.dbiSchedule4.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule4.HeaderFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.HeaderLineHeight = 56
        Me.dbiSchedule4.HeaderTextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.dbiSchedule4.HorzGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule4.InactiveBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule4.InactiveForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.ItemBorder = Dbi.enumBorderType.None
        Me.dbiSchedule4.ItemDragColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.ItemHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule4.ItemHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.ItemHeightOffset = 30
        Me.dbiSchedule4.LineArrowColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.LineArrowDisplay = Dbi.WinControl.Schedule.enumLineArrowDisplay.Always
        Me.dbiSchedule4.LineArrowPosition = Dbi.WinControl.Schedule.enumLineArrowPosition.Bottom
        Me.dbiSchedule4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule4.LinkLineColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.ListBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule4.ListFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.ListForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.ListWidth = 120
        Me.dbiSchedule4.Location = New System.Drawing.Point(6, 108)
        Me.dbiSchedule4.MapBorder = Dbi.enumBorderType.None
        Me.dbiSchedule4.MapLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule4.MaskColor = System.Drawing.Color.Empty
        Me.dbiSchedule4.MonthNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Me.dbiSchedule4.Name = "dbiSchedule4"
        Me.dbiSchedule4.PercentColor = System.Drawing.Color.Black
        Me.dbiSchedule4.PreColumnBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dbiSchedule4.PreColumnBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.PreColumnBorder = Dbi.enumBorderType.None
        Me.dbiSchedule4.PreColumnFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule4.PreColumnForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.PreSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.PreSelectBorder = Dbi.enumBorderType.None
        Me.dbiSchedule4.PreSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.PrintFont = New System.Drawing.Font("Calibri", 14.0!)
        Me.dbiSchedule4.PrintFooterAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dbiSchedule4.PrintHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule4.PrintHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.PrintItemBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule4.PrintItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.PrintTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.PrintTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.RulerBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule4.RulerBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule4.RulerFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule4.RulerForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.RulerLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule4.RulerSelectColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule4.RulerSelectOffset = 70
        Me.dbiSchedule4.RulerTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.RulerTitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.RulerTitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.RulerTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.SchedAltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.SchedAltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule4.ScheduleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.ScheduleLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule4.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.SelectedFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.Size = New System.Drawing.Size(974, 389)
        Me.dbiSchedule4.SplitterBarColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule4.SplitterBarWidth = 4
        Me.dbiSchedule4.TabIndex = 30
        Me.dbiSchedule4.Text = "DbiSchedule1"
        Me.dbiSchedule4.TextAntiAlias = True
        Me.dbiSchedule4.TimeBarBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.TimeBarBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.TimeBarBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.TimeBarFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule4.TimeBarFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.TimeBarForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.TimeBarWordWrap = True
        Me.dbiSchedule4.TimeLineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule4.TipsBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule4.TipsFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.TipsForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule4.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule4.TitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.TitleBorder = Dbi.enumBorderType.None
        Me.dbiSchedule4.TitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule4.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule4.TitleHeight = 60
        Me.dbiSchedule4.TitleText = "Resources"
        Me.dbiSchedule4.ToolbarBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule4.VertGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule4.VertThumbTrack = True
        '
        'groupBox9
        '
        Me.groupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox9.Controls.Add(Me.label4)
        Me.groupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox9.Location = New System.Drawing.Point(6, 5)
        Me.groupBox9.Name = "groupBox9"
        Me.groupBox9.Size = New System.Drawing.Size(974, 97)
        Me.groupBox9.TabIndex = 29
        Me.groupBox9.TabStop = False
        Me.groupBox9.Text = "Overlap and TimeBarsAt Functionality"
        '
        'label4
        '
        Me.label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(3, 22)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(968, 72)
        Me.label4.TabIndex = 16
        Me.label4.Text = resources.GetString("label4.Text")
        '
        'tabPage5
        '
        Me.tabPage5.BackColor = System.Drawing.Color.White
        Me.tabPage5.Controls.Add(Me.dbiSchedule5)
        Me.tabPage5.Controls.Add(Me.groupBox10)
        Me.tabPage5.Location = New System.Drawing.Point(4, 27)
        Me.tabPage5.Name = "tabPage5"
        Me.tabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage5.Size = New System.Drawing.Size(992, 579)
        Me.tabPage5.TabIndex = 4
        Me.tabPage5.Text = "Alignment Lines"
        '
        'dbiSchedule5
        '
        Me.dbiSchedule5.AllowVertMoves = True
        Me.dbiSchedule5.AltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.AltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbiSchedule5.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule5.BarSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule5.BarSelectBackColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule5.BarSelectBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.BarSelectFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule5.BarSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.BodyFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule5.BodyForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule5.BorderType = Dbi.enumBorderType.Flat
        Me.dbiSchedule5.CornerColor = System.Drawing.Color.Empty
        Me.dbiSchedule5.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dbiSchedule5.CurrentTimeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.CurrentTimeColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule5.DateFormat = "d"
        Me.dbiSchedule5.DayNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
        Me.dbiSchedule5.DisplayHeader = False
        Me.dbiSchedule5.DisplayTitle = True
        Me.dbiSchedule5.DragLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.FillList = False
        Me.dbiSchedule5.FocusColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule5.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.GuideLineColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule5.GuideSelectColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule5.HeaderBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule5.HeaderBorder = Dbi.enumBorderType.None
        Me.dbiSchedule5.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule5.HeaderFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.HeaderLineHeight = 56
        Me.dbiSchedule5.HeaderTextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.dbiSchedule5.HorzGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule5.InactiveBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule5.InactiveForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.ItemBorder = Dbi.enumBorderType.None
        Me.dbiSchedule5.ItemDragColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.ItemHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.dbiSchedule5.ItemHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.ItemHeightOffset = 30
        Me.dbiSchedule5.LineArrowColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.LineArrowDisplay = Dbi.WinControl.Schedule.enumLineArrowDisplay.Always
        Me.dbiSchedule5.LineArrowPosition = Dbi.WinControl.Schedule.enumLineArrowPosition.Bottom
        Me.dbiSchedule5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule5.LinkLineColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.ListBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule5.ListFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.ListForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.ListWidth = 120
        Me.dbiSchedule5.Location = New System.Drawing.Point(7, 75)
        Me.dbiSchedule5.MapBorder = Dbi.enumBorderType.None
        Me.dbiSchedule5.MapLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule5.MaskColor = System.Drawing.Color.Empty
        Me.dbiSchedule5.MonthNames = New String() {Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Me.dbiSchedule5.Name = "dbiSchedule5"
        Me.dbiSchedule5.PercentColor = System.Drawing.Color.Black
        Me.dbiSchedule5.PreColumnBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dbiSchedule5.PreColumnBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.PreColumnBorder = Dbi.enumBorderType.None
        Me.dbiSchedule5.PreColumnFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule5.PreColumnForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.PreSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.PreSelectBorder = Dbi.enumBorderType.None
        Me.dbiSchedule5.PreSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.PrintFont = New System.Drawing.Font("Calibri", 14.0!)
        Me.dbiSchedule5.PrintFooterAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dbiSchedule5.PrintHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule5.PrintHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.PrintItemBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule5.PrintItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.PrintTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.PrintTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.RulerBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule5.RulerBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule5.RulerFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule5.RulerForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.RulerLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule5.RulerSelectColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule5.RulerSelectOffset = 20
        Me.dbiSchedule5.RulerTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.RulerTitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.RulerTitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.RulerTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.SchedAltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.SchedAltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule5.ScheduleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.ScheduleLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule5.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.SelectedFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.Size = New System.Drawing.Size(979, 489)
        Me.dbiSchedule5.SplitterBarColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule5.SplitterBarWidth = 4
        Me.dbiSchedule5.TabIndex = 1
        Me.dbiSchedule5.Text = "DbiSchedule1"
        Me.dbiSchedule5.TextAntiAlias = True
        Me.dbiSchedule5.TimeBarBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.TimeBarBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.TimeBarBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.TimeBarFillType = Dbi.enumFillType.Fill
        Me.dbiSchedule5.TimeBarFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.TimeBarForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.TimeBarWordWrap = True
        Me.dbiSchedule5.TimeLineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule5.TipsBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule5.TipsFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.TipsForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule5.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.dbiSchedule5.TitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.TitleBorder = Dbi.enumBorderType.None
        Me.dbiSchedule5.TitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule5.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule5.TitleHeight = 60
        Me.dbiSchedule5.TitleText = "Resources"
        Me.dbiSchedule5.ToolbarBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.dbiSchedule5.VertGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule5.VertThumbTrack = True
        '
        'groupBox10
        '
        Me.groupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox10.Controls.Add(Me.label7)
        Me.groupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox10.Location = New System.Drawing.Point(6, 6)
        Me.groupBox10.Name = "groupBox10"
        Me.groupBox10.Size = New System.Drawing.Size(980, 63)
        Me.groupBox10.TabIndex = 0
        Me.groupBox10.TabStop = False
        Me.groupBox10.Text = "Alignment Lines"
        '
        'label7
        '
        Me.label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label7.Location = New System.Drawing.Point(3, 22)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(974, 38)
        Me.label7.TabIndex = 0
        Me.label7.Text = resources.GetString("label7.Text")
        '
        'labelLinkLineThickness
        '
        Me.labelLinkLineThickness.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labelLinkLineThickness.AutoSize = True
        Me.labelLinkLineThickness.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.labelLinkLineThickness.Location = New System.Drawing.Point(412, 536)
        Me.labelLinkLineThickness.Name = "labelLinkLineThickness"
        Me.labelLinkLineThickness.Size = New System.Drawing.Size(101, 18)
        Me.labelLinkLineThickness.TabIndex = 43
        Me.labelLinkLineThickness.Text = "Line Thickness:"
        '
        'numericUpDownLinkLineThickness
        '
        Me.numericUpDownLinkLineThickness.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numericUpDownLinkLineThickness.Location = New System.Drawing.Point(519, 534)
        Me.numericUpDownLinkLineThickness.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numericUpDownLinkLineThickness.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numericUpDownLinkLineThickness.Name = "numericUpDownLinkLineThickness"
        Me.numericUpDownLinkLineThickness.Size = New System.Drawing.Size(38, 26)
        Me.numericUpDownLinkLineThickness.TabIndex = 42
        Me.numericUpDownLinkLineThickness.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1042, 756)
        Me.Controls.Add(Me.groupBox12)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.tabControl1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1050, 750)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dbiSchedule Time Bar Options Demo"
        Me.groupBox12.ResumeLayout(False)
        Me.groupBox12.PerformLayout()
        Me.tabControl1.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.groupBox6.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage2.PerformLayout()
        CType(Me.numericUpDownUDLinkLineThickness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxLinkLineStyle.ResumeLayout(False)
        Me.groupBoxLinkLineStyle.PerformLayout()
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.groupBox7.ResumeLayout(False)
        Me.tabPage3.ResumeLayout(False)
        Me.tabPage3.PerformLayout()
        Me.groupBox8.ResumeLayout(False)
        Me.tabPage4.ResumeLayout(False)
        Me.tabPage4.PerformLayout()
        Me.groupBox9.ResumeLayout(False)
        Me.tabPage5.ResumeLayout(False)
        Me.groupBox10.ResumeLayout(False)
        CType(Me.numericUpDownLinkLineThickness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
