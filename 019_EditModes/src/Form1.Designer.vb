<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.label2 = New System.Windows.Forms.Label
        Me.DbiSchedule1 = New Dbi.WinControl.Schedule.dbiSchedule
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optGuidelines = New System.Windows.Forms.RadioButton
        Me.optSplit = New System.Windows.Forms.RadioButton
        Me.optUnlink = New System.Windows.Forms.RadioButton
        Me.optConnect = New System.Windows.Forms.RadioButton
        Me.optSelect = New System.Windows.Forms.RadioButton
        Me.optErase = New System.Windows.Forms.RadioButton
        Me.optEdit = New System.Windows.Forms.RadioButton
        Me.button1 = New System.Windows.Forms.Button
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkNew = New System.Windows.Forms.CheckBox
        Me.ButtonRulerGuideColor = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumericUpDownRulerGuideOffset = New System.Windows.Forms.NumericUpDown
        Me.chkResize = New System.Windows.Forms.CheckBox
        Me.chkHorizontal = New System.Windows.Forms.CheckBox
        Me.chkVertical = New System.Windows.Forms.CheckBox
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.optUseCustom = New System.Windows.Forms.RadioButton
        Me.optUseDefault = New System.Windows.Forms.RadioButton
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.lblDesc = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBoxRulerGuide = New System.Windows.Forms.CheckBox
        Me.ColorDialogRulerSelectColor = New System.Windows.Forms.ColorDialog
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.groupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownRulerGuideOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.label2)
        Me.groupBox2.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox2.Location = New System.Drawing.Point(8, 0)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(976, 113)
        Me.groupBox2.TabIndex = 24
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Edit Modes Functionality"
        '
        'label2
        '
        Me.label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(4, 23)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(967, 86)
        Me.label2.TabIndex = 16
        Me.label2.Text = resources.GetString("label2.Text")
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DbiSchedule1
        '
        Me.DbiSchedule1.AltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.AltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.DbiSchedule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbiSchedule1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.DbiSchedule1.BarSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DbiSchedule1.BarSelectBackColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DbiSchedule1.BarSelectBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.BarSelectFillType = Dbi.enumFillType.Gradient
        Me.DbiSchedule1.BarSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.BodyFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.DbiSchedule1.BodyForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.DbiSchedule1.BorderType = CType(7, Dbi.enumBorderType)
        Me.DbiSchedule1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.DbiSchedule1.CurrentTimeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.CurrentTimeColorTo = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DbiSchedule1.DateFormat = "d"
        Me.DbiSchedule1.DayNames = New String() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
        Me.DbiSchedule1.DisplayHeader = False
        Me.DbiSchedule1.DisplayTitle = True
        Me.DbiSchedule1.DragLineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.FillList = False
        Me.DbiSchedule1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.DbiSchedule1.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.GuideLineColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.DbiSchedule1.GuideSelectColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DbiSchedule1.HeaderBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DbiSchedule1.HeaderBorder = Dbi.enumBorderType.FillRectangleFlat
        Me.DbiSchedule1.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DbiSchedule1.HeaderFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.HeaderLineHeight = 56
        Me.DbiSchedule1.HeaderTextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.DbiSchedule1.HorzGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.DbiSchedule1.InactiveBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DbiSchedule1.InactiveForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.ItemBorder = Dbi.enumBorderType.FillRectangleFlat
        Me.DbiSchedule1.ItemDragColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.ItemHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.DbiSchedule1.ItemHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.ItemHeightOffset = 30
        Me.DbiSchedule1.LineArrowColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.LineArrowDisplay = Dbi.WinControl.Schedule.enumLineArrowDisplay.None
        Me.DbiSchedule1.LineArrowPosition = Dbi.WinControl.Schedule.enumLineArrowPosition.TimeBarEnd
        Me.DbiSchedule1.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.DbiSchedule1.LinkLineColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.ListBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.DbiSchedule1.ListFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.ListForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.ListWidth = 200
        Me.DbiSchedule1.Location = New System.Drawing.Point(8, 118)
        Me.DbiSchedule1.MapBorder = Dbi.enumBorderType.FillRectangleFlat
        Me.DbiSchedule1.MapLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.DbiSchedule1.MaskColor = System.Drawing.Color.Empty
        Me.DbiSchedule1.MonthNames = New String() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Me.DbiSchedule1.Name = "DbiSchedule1"
        Me.DbiSchedule1.PercentColor = System.Drawing.Color.Black
        Me.DbiSchedule1.PreColumnBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.DbiSchedule1.PreColumnBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.PreColumnBorder = Dbi.enumBorderType.FillRectangleFlat
        Me.DbiSchedule1.PreColumnFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.DbiSchedule1.PreColumnForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.PreSelectBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.PreSelectBorder = Dbi.enumBorderType.FillRectangleFlat
        Me.DbiSchedule1.PreSelectForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.PrintFont = New System.Drawing.Font("Calibri", 14.0!)
        Me.DbiSchedule1.PrintFooterAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.DbiSchedule1.PrintHeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DbiSchedule1.PrintHeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.PrintItemBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.DbiSchedule1.PrintItemForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.PrintTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.PrintTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.RulerBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DbiSchedule1.RulerBackColorTo = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.DbiSchedule1.RulerFillType = Dbi.enumFillType.Gradient
        Me.DbiSchedule1.RulerForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.RulerLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.DbiSchedule1.RulerSelectColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.DbiSchedule1.RulerSelectOffset = 30
        Me.DbiSchedule1.RulerTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.RulerTitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.RulerTitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.RulerTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.SchedAltColorEven = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.SchedAltColorOdd = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.DbiSchedule1.ScheduleBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.ScheduleLineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.DbiSchedule1.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.SelectedFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.Size = New System.Drawing.Size(978, 346)
        Me.DbiSchedule1.SplitterBarColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.DbiSchedule1.SplitterBarWidth = 4
        Me.DbiSchedule1.TabIndex = 25
        Me.DbiSchedule1.Text = "DbiSchedule1"
        Me.DbiSchedule1.TextAntiAlias = True
        Me.DbiSchedule1.TimeBarBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.TimeBarBackColorTo = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.TimeBarBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.TimeBarFillType = Dbi.enumFillType.Gradient
        Me.DbiSchedule1.TimeBarFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.TimeBarForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.TimeBarWordWrap = True
        Me.DbiSchedule1.TimeLineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.DbiSchedule1.TipsBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.DbiSchedule1.TipsFont = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.TipsForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DbiSchedule1.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.DbiSchedule1.TitleBackColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.TitleBorder = Dbi.enumBorderType.FillRectangleFlat
        Me.DbiSchedule1.TitleFont = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DbiSchedule1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DbiSchedule1.TitleText = "Resources"
        Me.DbiSchedule1.ToolbarBackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.DbiSchedule1.ToolbarOnRightClick = True
        Me.DbiSchedule1.VertGridColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.DbiSchedule1.VertThumbTrack = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optGuidelines)
        Me.GroupBox1.Controls.Add(Me.optSplit)
        Me.GroupBox1.Controls.Add(Me.optUnlink)
        Me.GroupBox1.Controls.Add(Me.optConnect)
        Me.GroupBox1.Controls.Add(Me.optSelect)
        Me.GroupBox1.Controls.Add(Me.optErase)
        Me.GroupBox1.Controls.Add(Me.optEdit)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 528)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 125)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Edit Mode"
        '
        'optGuidelines
        '
        Me.optGuidelines.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optGuidelines.ForeColor = System.Drawing.Color.Black
        Me.optGuidelines.Location = New System.Drawing.Point(162, 42)
        Me.optGuidelines.Name = "optGuidelines"
        Me.optGuidelines.Size = New System.Drawing.Size(97, 25)
        Me.optGuidelines.TabIndex = 5
        Me.optGuidelines.Text = "Guideline"
        Me.optGuidelines.UseVisualStyleBackColor = True
        '
        'optSplit
        '
        Me.optSplit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optSplit.ForeColor = System.Drawing.Color.Black
        Me.optSplit.Image = My.Resources.SplitDefault
        Me.optSplit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optSplit.Location = New System.Drawing.Point(162, 16)
        Me.optSplit.Name = "optSplit"
        Me.optSplit.Size = New System.Drawing.Size(97, 25)
        Me.optSplit.TabIndex = 4
        Me.optSplit.Text = "Split"
        Me.optSplit.UseVisualStyleBackColor = True
        '
        'optUnlink
        '
        Me.optUnlink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optUnlink.ForeColor = System.Drawing.Color.Black
        Me.optUnlink.Image = My.Resources.UnLinkDefault
        Me.optUnlink.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optUnlink.Location = New System.Drawing.Point(12, 94)
        Me.optUnlink.Name = "optUnlink"
        Me.optUnlink.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.optUnlink.Size = New System.Drawing.Size(134, 25)
        Me.optUnlink.TabIndex = 3
        Me.optUnlink.Text = "Unlink"
        '
        'optConnect
        '
        Me.optConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optConnect.ForeColor = System.Drawing.Color.Black
        Me.optConnect.Image = My.Resources.LinkDefault
        Me.optConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optConnect.Location = New System.Drawing.Point(12, 68)
        Me.optConnect.Name = "optConnect"
        Me.optConnect.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.optConnect.Size = New System.Drawing.Size(134, 25)
        Me.optConnect.TabIndex = 2
        Me.optConnect.Text = "Link"
        '
        'optSelect
        '
        Me.optSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optSelect.ForeColor = System.Drawing.Color.Black
        Me.optSelect.Location = New System.Drawing.Point(162, 68)
        Me.optSelect.Name = "optSelect"
        Me.optSelect.Size = New System.Drawing.Size(97, 25)
        Me.optSelect.TabIndex = 6
        Me.optSelect.Text = "Select"
        '
        'optErase
        '
        Me.optErase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optErase.ForeColor = System.Drawing.Color.Black
        Me.optErase.Image = My.Resources.EraseDefault
        Me.optErase.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optErase.Location = New System.Drawing.Point(12, 42)
        Me.optErase.Name = "optErase"
        Me.optErase.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.optErase.Size = New System.Drawing.Size(134, 25)
        Me.optErase.TabIndex = 1
        Me.optErase.Text = "Erase"
        '
        'optEdit
        '
        Me.optEdit.Checked = True
        Me.optEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optEdit.ForeColor = System.Drawing.Color.Black
        Me.optEdit.Image = My.Resources.EditDefault
        Me.optEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optEdit.Location = New System.Drawing.Point(12, 16)
        Me.optEdit.Name = "optEdit"
        Me.optEdit.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.optEdit.Size = New System.Drawing.Size(134, 25)
        Me.optEdit.TabIndex = 0
        Me.optEdit.TabStop = True
        Me.optEdit.Text = "Edit / Create"
        '
        'button1
        '
        Me.button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.button1.Location = New System.Drawing.Point(912, 680)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(72, 24)
        Me.button1.TabIndex = 9
        Me.button1.Text = "E&xit"
        Me.button1.UseVisualStyleBackColor = False
        '
        'chkNew
        '
        Me.chkNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNew.Checked = True
        Me.chkNew.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkNew.ForeColor = System.Drawing.Color.Black
        Me.chkNew.Location = New System.Drawing.Point(410, 21)
        Me.chkNew.Name = "chkNew"
        Me.chkNew.Size = New System.Drawing.Size(90, 24)
        Me.chkNew.TabIndex = 14
        Me.chkNew.Text = "Allow new"
        Me.chkNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.toolTip1.SetToolTip(Me.chkNew, "Setting this to false, will prevent the creation of Time Bars by users, includin" & _
                "g AutoDuplication and the Split EditMode")
        '
        'ButtonRulerGuideColor
        '
        Me.ButtonRulerGuideColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRulerGuideColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ButtonRulerGuideColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonRulerGuideColor.ForeColor = System.Drawing.Color.Black
        Me.ButtonRulerGuideColor.Location = New System.Drawing.Point(210, 17)
        Me.ButtonRulerGuideColor.Name = "ButtonRulerGuideColor"
        Me.ButtonRulerGuideColor.Size = New System.Drawing.Size(49, 24)
        Me.ButtonRulerGuideColor.TabIndex = 4
        Me.ButtonRulerGuideColor.Text = "Color"
        Me.toolTip1.SetToolTip(Me.ButtonRulerGuideColor, "The color used to paint the Ruler Guide in the ruler")
        Me.ButtonRulerGuideColor.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(112, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 18)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Offset:"
        Me.toolTip1.SetToolTip(Me.Label4, "The offset value used to calculate the vertical height and position of the select" & _
                "ed area in the ruler.")
        '
        'NumericUpDownRulerGuideOffset
        '
        Me.NumericUpDownRulerGuideOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDownRulerGuideOffset.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDownRulerGuideOffset.Location = New System.Drawing.Point(162, 16)
        Me.NumericUpDownRulerGuideOffset.Name = "NumericUpDownRulerGuideOffset"
        Me.NumericUpDownRulerGuideOffset.Size = New System.Drawing.Size(40, 26)
        Me.NumericUpDownRulerGuideOffset.TabIndex = 5
        Me.toolTip1.SetToolTip(Me.NumericUpDownRulerGuideOffset, "The offset value used to calculate the vertical height and position of the select" & _
                "ed area in the ruler.")
        '
        'chkResize
        '
        Me.chkResize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkResize.Checked = True
        Me.chkResize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkResize.ForeColor = System.Drawing.Color.Black
        Me.chkResize.Location = New System.Drawing.Point(512, 21)
        Me.chkResize.Name = "chkResize"
        Me.chkResize.Size = New System.Drawing.Size(100, 24)
        Me.chkResize.TabIndex = 13
        Me.chkResize.Text = "Allow resize"
        Me.chkResize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.toolTip1.SetToolTip(Me.chkResize, "Setting this to false will prevent the resizing of Time Bars by users.")
        '
        'chkHorizontal
        '
        Me.chkHorizontal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkHorizontal.Checked = True
        Me.chkHorizontal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHorizontal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkHorizontal.ForeColor = System.Drawing.Color.Black
        Me.chkHorizontal.Location = New System.Drawing.Point(200, 21)
        Me.chkHorizontal.Name = "chkHorizontal"
        Me.chkHorizontal.Size = New System.Drawing.Size(197, 24)
        Me.chkHorizontal.TabIndex = 12
        Me.chkHorizontal.Text = "Allow horizontal movement"
        Me.chkHorizontal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.toolTip1.SetToolTip(Me.chkHorizontal, "Setting this to false prevents users from moving the time bars horizontally.")
        '
        'chkVertical
        '
        Me.chkVertical.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkVertical.Checked = True
        Me.chkVertical.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVertical.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkVertical.ForeColor = System.Drawing.Color.Black
        Me.chkVertical.Location = New System.Drawing.Point(6, 21)
        Me.chkVertical.Name = "chkVertical"
        Me.chkVertical.Size = New System.Drawing.Size(183, 24)
        Me.chkVertical.TabIndex = 11
        Me.chkVertical.Text = "Allow vertical movement"
        Me.toolTip1.SetToolTip(Me.chkVertical, "Setting this to false prevents users from moving time bars vertically between res" & _
                "ources.")
        '
        'groupBox4
        '
        Me.groupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox4.Controls.Add(Me.chkNew)
        Me.groupBox4.Controls.Add(Me.chkResize)
        Me.groupBox4.Controls.Add(Me.chkHorizontal)
        Me.groupBox4.Controls.Add(Me.chkVertical)
        Me.groupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.groupBox4.Location = New System.Drawing.Point(278, 659)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(628, 48)
        Me.groupBox4.TabIndex = 8
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "Advanced Time Bar Restrictions"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.optUseCustom)
        Me.GroupBox5.Controls.Add(Me.optUseDefault)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 659)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(265, 48)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Edit Mode Cursors"
        '
        'optUseCustom
        '
        Me.optUseCustom.AutoSize = True
        Me.optUseCustom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optUseCustom.ForeColor = System.Drawing.Color.Black
        Me.optUseCustom.Location = New System.Drawing.Point(162, 20)
        Me.optUseCustom.Name = "optUseCustom"
        Me.optUseCustom.Size = New System.Drawing.Size(81, 17)
        Me.optUseCustom.TabIndex = 4
        Me.optUseCustom.Text = "Use Custom"
        '
        'optUseDefault
        '
        Me.optUseDefault.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.optUseDefault.Checked = True
        Me.optUseDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optUseDefault.ForeColor = System.Drawing.Color.Black
        Me.optUseDefault.Location = New System.Drawing.Point(12, 20)
        Me.optUseDefault.Name = "optUseDefault"
        Me.optUseDefault.Size = New System.Drawing.Size(103, 22)
        Me.optUseDefault.TabIndex = 3
        Me.optUseDefault.TabStop = True
        Me.optUseDefault.Text = "Use Default"
        '
        'groupBox3
        '
        Me.groupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.groupBox3.Controls.Add(Me.lblDesc)
        Me.groupBox3.Location = New System.Drawing.Point(278, 529)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(707, 122)
        Me.groupBox3.TabIndex = 30
        Me.groupBox3.TabStop = False
        '
        'lblDesc
        '
        Me.lblDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDesc.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.Black
        Me.lblDesc.Location = New System.Drawing.Point(6, 14)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(695, 100)
        Me.lblDesc.TabIndex = 18
        Me.lblDesc.Text = resources.GetString("lblDesc.Text")
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(697, 55)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "To assist the user in creating and editing/moving time bars the control includes " & _
            "a Ruler Guide that highlights the time span of the selected time bar in the rule" & _
            "r area."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxRulerGuide
        '
        Me.CheckBoxRulerGuide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxRulerGuide.AutoSize = True
        Me.CheckBoxRulerGuide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxRulerGuide.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxRulerGuide.Location = New System.Drawing.Point(6, 22)
        Me.CheckBoxRulerGuide.Name = "CheckBoxRulerGuide"
        Me.CheckBoxRulerGuide.Size = New System.Drawing.Size(79, 17)
        Me.CheckBoxRulerGuide.TabIndex = 3
        Me.CheckBoxRulerGuide.Text = "Ruler Guide"
        Me.CheckBoxRulerGuide.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'ColorDialogRulerSelectColor
        '
        Me.ColorDialogRulerSelectColor.AnyColor = True
        Me.ColorDialogRulerSelectColor.FullOpen = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.CheckBoxRulerGuide)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.ButtonRulerGuideColor)
        Me.GroupBox6.Controls.Add(Me.NumericUpDownRulerGuideOffset)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 478)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(265, 48)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Ruler Guide"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Location = New System.Drawing.Point(278, 463)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(707, 70)
        Me.GroupBox7.TabIndex = 31
        Me.GroupBox7.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(992, 716)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DbiSchedule1)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.groupBox3)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "dbiSchedule Edit Mode Demo"
        Me.groupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.NumericUpDownRulerGuideOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.groupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents DbiSchedule1 As Dbi.WinControl.Schedule.dbiSchedule
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents optSplit As System.Windows.Forms.RadioButton
    Friend WithEvents optUnlink As System.Windows.Forms.RadioButton
    Friend WithEvents optConnect As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect As System.Windows.Forms.RadioButton
    Friend WithEvents optErase As System.Windows.Forms.RadioButton
    Friend WithEvents optEdit As System.Windows.Forms.RadioButton
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents toolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVertical As System.Windows.Forms.CheckBox
    Private WithEvents optGuidelines As System.Windows.Forms.RadioButton
    Private WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents optUseCustom As System.Windows.Forms.RadioButton
    Friend WithEvents optUseDefault As System.Windows.Forms.RadioButton
    Friend WithEvents chkHorizontal As System.Windows.Forms.CheckBox
    Friend WithEvents chkNew As System.Windows.Forms.CheckBox
    Friend WithEvents chkResize As System.Windows.Forms.CheckBox
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxRulerGuide As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialogRulerSelectColor As System.Windows.Forms.ColorDialog
    Friend WithEvents ButtonRulerGuideColor As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRulerGuideOffset As System.Windows.Forms.NumericUpDown
    Private WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox7 As System.Windows.Forms.GroupBox

End Class
