<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.groupBox6 = New System.Windows.Forms.GroupBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.button1 = New System.Windows.Forms.Button()
        Me.groupBox5 = New System.Windows.Forms.GroupBox()
        Me.checkBox1 = New System.Windows.Forms.CheckBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.radioButton14 = New System.Windows.Forms.RadioButton()
        Me.radioButton13 = New System.Windows.Forms.RadioButton()
        Me.radioButton12 = New System.Windows.Forms.RadioButton()
        Me.label6 = New System.Windows.Forms.Label()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.radioButton11 = New System.Windows.Forms.RadioButton()
        Me.radioButton10 = New System.Windows.Forms.RadioButton()
        Me.radioButton9 = New System.Windows.Forms.RadioButton()
        Me.radioButton8 = New System.Windows.Forms.RadioButton()
        Me.label5 = New System.Windows.Forms.Label()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.radioButton7 = New System.Windows.Forms.RadioButton()
        Me.radioButton6 = New System.Windows.Forms.RadioButton()
        Me.radioButton5 = New System.Windows.Forms.RadioButton()
        Me.label4 = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.radioButton4 = New System.Windows.Forms.RadioButton()
        Me.radioButton3 = New System.Windows.Forms.RadioButton()
        Me.radioButton2 = New System.Windows.Forms.RadioButton()
        Me.radioButton1 = New System.Windows.Forms.RadioButton()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.dbiSchedule1 = New Dbi.WinControl.Schedule.dbiSchedule()
        Me.groupBox6.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBox6
        '
        Me.groupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupBox6.Controls.Add(Me.label1)
        Me.groupBox6.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.groupBox6.Location = New System.Drawing.Point(16, 10)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(976, 98)
        Me.groupBox6.TabIndex = 24
        Me.groupBox6.TabStop = False
        Me.groupBox6.Text = "List Guide Demo"
        '
        'label1
        '
        Me.label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.Black
        Me.label1.Location = New System.Drawing.Point(5, 22)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(955, 73)
        Me.label1.TabIndex = 1
        Me.label1.Text = resources.GetString("label1.Text")
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'button1
        '
        Me.button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.button1.Location = New System.Drawing.Point(914, 698)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(78, 24)
        Me.button1.TabIndex = 23
        Me.button1.Text = "E&xit"
        Me.button1.UseVisualStyleBackColor = False
        '
        'groupBox5
        '
        Me.groupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox5.Controls.Add(Me.checkBox1)
        Me.groupBox5.Controls.Add(Me.label7)
        Me.groupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.groupBox5.Location = New System.Drawing.Point(720, 514)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(272, 157)
        Me.groupBox5.TabIndex = 22
        Me.groupBox5.TabStop = False
        Me.groupBox5.Text = "Fixed Position"
        '
        'checkBox1
        '
        Me.checkBox1.AutoSize = True
        Me.checkBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.checkBox1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkBox1.ForeColor = System.Drawing.Color.Black
        Me.checkBox1.Location = New System.Drawing.Point(15, 119)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(234, 22)
        Me.checkBox1.TabIndex = 12
        Me.checkBox1.Text = "Set List Guide Position to 60 Pixels"
        Me.checkBox1.UseVisualStyleBackColor = True
        '
        'label7
        '
        Me.label7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.ForeColor = System.Drawing.Color.Black
        Me.label7.Location = New System.Drawing.Point(12, 23)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(249, 90)
        Me.label7.TabIndex = 11
        Me.label7.Text = "By default, the horizontal position of the List Guide is based on the position of" & _
            " the mouse click (it floats). Alternatively the developer can set a fixed positio" & _
            "n for it."
        '
        'groupBox4
        '
        Me.groupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox4.Controls.Add(Me.radioButton14)
        Me.groupBox4.Controls.Add(Me.radioButton13)
        Me.groupBox4.Controls.Add(Me.radioButton12)
        Me.groupBox4.Controls.Add(Me.label6)
        Me.groupBox4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.groupBox4.Location = New System.Drawing.Point(354, 612)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(359, 109)
        Me.groupBox4.TabIndex = 21
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "List Guide Interval"
        '
        'radioButton14
        '
        Me.radioButton14.AutoSize = True
        Me.radioButton14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton14.ForeColor = System.Drawing.Color.Black
        Me.radioButton14.Location = New System.Drawing.Point(22, 75)
        Me.radioButton14.Name = "radioButton14"
        Me.radioButton14.Size = New System.Drawing.Size(39, 22)
        Me.radioButton14.TabIndex = 2
        Me.radioButton14.Text = "20"
        Me.radioButton14.UseVisualStyleBackColor = True
        '
        'radioButton13
        '
        Me.radioButton13.AutoSize = True
        Me.radioButton13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton13.ForeColor = System.Drawing.Color.Black
        Me.radioButton13.Location = New System.Drawing.Point(22, 49)
        Me.radioButton13.Name = "radioButton13"
        Me.radioButton13.Size = New System.Drawing.Size(39, 22)
        Me.radioButton13.TabIndex = 1
        Me.radioButton13.Text = "10"
        Me.radioButton13.UseVisualStyleBackColor = True
        '
        'radioButton12
        '
        Me.radioButton12.AutoSize = True
        Me.radioButton12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton12.ForeColor = System.Drawing.Color.Black
        Me.radioButton12.Location = New System.Drawing.Point(22, 23)
        Me.radioButton12.Name = "radioButton12"
        Me.radioButton12.Size = New System.Drawing.Size(32, 22)
        Me.radioButton12.TabIndex = 0
        Me.radioButton12.Text = "0"
        Me.radioButton12.UseVisualStyleBackColor = True
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.Location = New System.Drawing.Point(83, 22)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(270, 76)
        Me.label6.TabIndex = 9
        Me.label6.Text = "The List Guide can be made to appear immediatly or at a set time to fade it in."
        '
        'groupBox3
        '
        Me.groupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox3.Controls.Add(Me.radioButton11)
        Me.groupBox3.Controls.Add(Me.radioButton10)
        Me.groupBox3.Controls.Add(Me.radioButton9)
        Me.groupBox3.Controls.Add(Me.radioButton8)
        Me.groupBox3.Controls.Add(Me.label5)
        Me.groupBox3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.groupBox3.Location = New System.Drawing.Point(440, 514)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(273, 92)
        Me.groupBox3.TabIndex = 20
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "List Guide Opacity"
        '
        'radioButton11
        '
        Me.radioButton11.AutoSize = True
        Me.radioButton11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton11.ForeColor = System.Drawing.Color.Black
        Me.radioButton11.Location = New System.Drawing.Point(190, 21)
        Me.radioButton11.Name = "radioButton11"
        Me.radioButton11.Size = New System.Drawing.Size(57, 22)
        Me.radioButton11.TabIndex = 3
        Me.radioButton11.Text = "100%"
        Me.radioButton11.UseVisualStyleBackColor = True
        '
        'radioButton10
        '
        Me.radioButton10.AutoSize = True
        Me.radioButton10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton10.ForeColor = System.Drawing.Color.Black
        Me.radioButton10.Location = New System.Drawing.Point(133, 21)
        Me.radioButton10.Name = "radioButton10"
        Me.radioButton10.Size = New System.Drawing.Size(50, 22)
        Me.radioButton10.TabIndex = 2
        Me.radioButton10.Text = "75%"
        Me.radioButton10.UseVisualStyleBackColor = True
        '
        'radioButton9
        '
        Me.radioButton9.AutoSize = True
        Me.radioButton9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton9.ForeColor = System.Drawing.Color.Black
        Me.radioButton9.Location = New System.Drawing.Point(76, 21)
        Me.radioButton9.Name = "radioButton9"
        Me.radioButton9.Size = New System.Drawing.Size(50, 22)
        Me.radioButton9.TabIndex = 1
        Me.radioButton9.Text = "50%"
        Me.radioButton9.UseVisualStyleBackColor = True
        '
        'radioButton8
        '
        Me.radioButton8.AutoSize = True
        Me.radioButton8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton8.ForeColor = System.Drawing.Color.Black
        Me.radioButton8.Location = New System.Drawing.Point(19, 21)
        Me.radioButton8.Name = "radioButton8"
        Me.radioButton8.Size = New System.Drawing.Size(50, 22)
        Me.radioButton8.TabIndex = 0
        Me.radioButton8.Text = "25%"
        Me.radioButton8.UseVisualStyleBackColor = True
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.ForeColor = System.Drawing.Color.Black
        Me.label5.Location = New System.Drawing.Point(6, 46)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(261, 43)
        Me.label5.TabIndex = 7
        Me.label5.Text = "The opacity of the List Guide can also be changed from 0-100%."
        '
        'groupBox2
        '
        Me.groupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox2.Controls.Add(Me.radioButton7)
        Me.groupBox2.Controls.Add(Me.radioButton6)
        Me.groupBox2.Controls.Add(Me.radioButton5)
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.groupBox2.Location = New System.Drawing.Point(16, 612)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(332, 109)
        Me.groupBox2.TabIndex = 19
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "List Guide Column"
        '
        'radioButton7
        '
        Me.radioButton7.AutoSize = True
        Me.radioButton7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton7.ForeColor = System.Drawing.Color.Black
        Me.radioButton7.Location = New System.Drawing.Point(18, 77)
        Me.radioButton7.Name = "radioButton7"
        Me.radioButton7.Size = New System.Drawing.Size(32, 22)
        Me.radioButton7.TabIndex = 2
        Me.radioButton7.Text = "3"
        Me.radioButton7.UseVisualStyleBackColor = True
        '
        'radioButton6
        '
        Me.radioButton6.AutoSize = True
        Me.radioButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton6.ForeColor = System.Drawing.Color.Black
        Me.radioButton6.Location = New System.Drawing.Point(18, 49)
        Me.radioButton6.Name = "radioButton6"
        Me.radioButton6.Size = New System.Drawing.Size(32, 22)
        Me.radioButton6.TabIndex = 1
        Me.radioButton6.Text = "2"
        Me.radioButton6.UseVisualStyleBackColor = True
        '
        'radioButton5
        '
        Me.radioButton5.AutoSize = True
        Me.radioButton5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton5.ForeColor = System.Drawing.Color.Black
        Me.radioButton5.Location = New System.Drawing.Point(18, 24)
        Me.radioButton5.Name = "radioButton5"
        Me.radioButton5.Size = New System.Drawing.Size(32, 22)
        Me.radioButton5.TabIndex = 0
        Me.radioButton5.Text = "1"
        Me.radioButton5.UseVisualStyleBackColor = True
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(57, 22)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(266, 82)
        Me.label4.TabIndex = 5
        Me.label4.Text = "By default, the List Guide will paint itself based on the first column in the list" & _
            ". But that can be changed to any column in the list."
        '
        'groupBox1
        '
        Me.groupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox1.Controls.Add(Me.radioButton4)
        Me.groupBox1.Controls.Add(Me.radioButton3)
        Me.groupBox1.Controls.Add(Me.radioButton2)
        Me.groupBox1.Controls.Add(Me.radioButton1)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.groupBox1.Location = New System.Drawing.Point(16, 514)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(418, 92)
        Me.groupBox1.TabIndex = 18
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "List Guide Distance"
        '
        'radioButton4
        '
        Me.radioButton4.AutoSize = True
        Me.radioButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton4.ForeColor = System.Drawing.Color.Black
        Me.radioButton4.Location = New System.Drawing.Point(164, 21)
        Me.radioButton4.Name = "radioButton4"
        Me.radioButton4.Size = New System.Drawing.Size(46, 22)
        Me.radioButton4.TabIndex = 3
        Me.radioButton4.Text = "600"
        Me.radioButton4.UseVisualStyleBackColor = True
        '
        'radioButton3
        '
        Me.radioButton3.AutoSize = True
        Me.radioButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton3.ForeColor = System.Drawing.Color.Black
        Me.radioButton3.Location = New System.Drawing.Point(111, 21)
        Me.radioButton3.Name = "radioButton3"
        Me.radioButton3.Size = New System.Drawing.Size(46, 22)
        Me.radioButton3.TabIndex = 2
        Me.radioButton3.Text = "300"
        Me.radioButton3.UseVisualStyleBackColor = True
        '
        'radioButton2
        '
        Me.radioButton2.AutoSize = True
        Me.radioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton2.ForeColor = System.Drawing.Color.Black
        Me.radioButton2.Location = New System.Drawing.Point(58, 21)
        Me.radioButton2.Name = "radioButton2"
        Me.radioButton2.Size = New System.Drawing.Size(46, 22)
        Me.radioButton2.TabIndex = 1
        Me.radioButton2.Text = "150"
        Me.radioButton2.UseVisualStyleBackColor = True
        '
        'radioButton1
        '
        Me.radioButton1.AutoSize = True
        Me.radioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radioButton1.ForeColor = System.Drawing.Color.Black
        Me.radioButton1.Location = New System.Drawing.Point(19, 21)
        Me.radioButton1.Name = "radioButton1"
        Me.radioButton1.Size = New System.Drawing.Size(32, 22)
        Me.radioButton1.TabIndex = 0
        Me.radioButton1.Text = "0"
        Me.radioButton1.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 47)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(395, 42)
        Me.label3.TabIndex = 3
        Me.label3.Text = "The List Guide only appears if the click took place at a minimum distance from the" & _
            " list. This distance can be changed."
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label2.AutoSize = True
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(12, 492)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(756, 18)
        Me.label2.TabIndex = 17
        Me.label2.Text = "To see the List Guide, click the time bar in the schedule, or click and create a " & _
            "new time bar on the right side of the red line."
        '
        'dbiSchedule1
        '
        Me.dbiSchedule1.AltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.AltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbiSchedule1.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.BarSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.dbiSchedule1.BarSelectBackColorTo = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.dbiSchedule1.BarSelectBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.BarSelectFillType = Dbi.enumFillType.Gradient
        Me.dbiSchedule1.BarSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.BodyFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule1.BodyForeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.BorderType = Dbi.enumBorderType.FlatBottom
        Me.dbiSchedule1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dbiSchedule1.CurrentTimeColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.CurrentTimeColorTo = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.dbiSchedule1.DateFormat = "d"
        Me.dbiSchedule1.DragLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.FillList = False
        Me.dbiSchedule1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule1.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.ForeColor = System.Drawing.Color.White
        Me.dbiSchedule1.GuideLineColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule1.GuideSelectColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.HeaderBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.HeaderBorder = Dbi.enumBorderType.Flat
        Me.dbiSchedule1.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.dbiSchedule1.HeaderFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.HeaderLineHeight = 56
        Me.dbiSchedule1.HeaderTextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.dbiSchedule1.HorzGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule1.InactiveBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.InactiveForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.ItemBorder = Dbi.enumBorderType.Flat
        Me.dbiSchedule1.ItemDragColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.ItemHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.dbiSchedule1.ItemHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.ItemHeightOffset = 30
        Me.dbiSchedule1.LineArrowColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule1.LinkLineColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.ListBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.ListFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.ListForeColor = System.Drawing.Color.White
        Me.dbiSchedule1.Location = New System.Drawing.Point(16, 114)
        Me.dbiSchedule1.MapBorder = Dbi.enumBorderType.Flat
        Me.dbiSchedule1.MapLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.MaskColor = System.Drawing.Color.Empty
        Me.dbiSchedule1.Name = "dbiSchedule1"
        Me.dbiSchedule1.PercentColor = System.Drawing.Color.Black
        Me.dbiSchedule1.PreColumnBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.dbiSchedule1.PreColumnBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.PreColumnBorder = Dbi.enumBorderType.Flat
        Me.dbiSchedule1.PreColumnFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.dbiSchedule1.PreColumnForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.PreSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.PreSelectBorder = Dbi.enumBorderType.Flat
        Me.dbiSchedule1.PreSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.PrintFont = New System.Drawing.Font("Calibri", 14.0!)
        Me.dbiSchedule1.PrintFooterAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.dbiSchedule1.PrintHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.PrintHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.PrintItemBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.PrintItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.PrintTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.PrintTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.RulerBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.RulerBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.dbiSchedule1.RulerFillType = Dbi.enumFillType.Gradient
        Me.dbiSchedule1.RulerForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.RulerLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.RulerSelectColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.dbiSchedule1.RulerSelectOffset = 70
        Me.dbiSchedule1.RulerTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.RulerTitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.RulerTitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.RulerTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.SchedAltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.SchedAltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.dbiSchedule1.ScheduleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.ScheduleLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.dbiSchedule1.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.SelectedFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.Size = New System.Drawing.Size(976, 376)
        Me.dbiSchedule1.SplitterBarColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.dbiSchedule1.SplitterBarWidth = 4
        Me.dbiSchedule1.TabIndex = 16
        Me.dbiSchedule1.Text = "DbiSchedule1"
        Me.dbiSchedule1.TextAntiAlias = True
        Me.dbiSchedule1.TimeBarBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.TimeBarBackColorTo = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.TimeBarBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.TimeBarFillType = Dbi.enumFillType.Gradient
        Me.dbiSchedule1.TimeBarFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.TimeBarForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.TimeBarWordWrap = True
        Me.dbiSchedule1.TimeLineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.dbiSchedule1.TipsBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.dbiSchedule1.TipsFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.TipsForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.dbiSchedule1.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.dbiSchedule1.TitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.TitleBorder = Dbi.enumBorderType.Flat
        Me.dbiSchedule1.TitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dbiSchedule1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dbiSchedule1.ToolbarBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.dbiSchedule1.VertGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.dbiSchedule1.VertThumbTrack = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1004, 732)
        Me.Controls.Add(Me.groupBox6)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.groupBox5)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.dbiSchedule1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1020, 770)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dbiSchedule List Guide Demo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.groupBox6.ResumeLayout(False)
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox5.PerformLayout()
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox3.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents groupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents groupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents checkBox1 As System.Windows.Forms.CheckBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents radioButton14 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton13 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton12 As System.Windows.Forms.RadioButton
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents radioButton11 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton10 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton9 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton8 As System.Windows.Forms.RadioButton
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents radioButton7 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton6 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton5 As System.Windows.Forms.RadioButton
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents radioButton4 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton3 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton2 As System.Windows.Forms.RadioButton
    Private WithEvents radioButton1 As System.Windows.Forms.RadioButton
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents dbiSchedule1 As Dbi.WinControl.Schedule.dbiSchedule

End Class
