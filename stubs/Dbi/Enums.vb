' Stand-in for the schedule control the parts are written against: its enums, holding only
' the members the parts name. Names that mean one thing share one value.
Namespace Dbi
    Public Enum enumBorderType
        None
        Flat
        Raised
        enumBorderRaised = Raised
        Lowered
        Rectangle
        Rectangle3DLowered
        Rounded
        RoundedCorner = Rounded
        RoundCorner4 = Rounded
        All
        Bottom
        Bottomleftright
        BottomRight
        Customize
        CustomXX
        Discrete
        enumBorderSingle
        FillRectangleFlat
        FlatBottom
        LeftBottom
        LeftRight
        Popup
        Resource
        Right_Top_Left_Bottom
        ShadowAll
        ShadowLineFillTitleAll
        ThinLoweredFlat
        ThinSquare
        TopBottom
    End Enum

    Public Enum enumFillType
        None
        Solid
        Solid1 = Solid
        SolidFill = Solid
        Fill = Solid
        Gradient
        enumFillGradient = Gradient
        BackGradient
        Blend
        Directional
        Element
        ForwardDiagonal
        GradientHorz
        GradientVert
        HatchBrush
        Leftright
        LeftRightBar
        LeftToRight
        SolidHorz
        TopToBottom
        Vertical
        VerticalGradient
    End Enum

    Public Enum enumCheckBox
        CheckBox
        Show
        Flat
        Dual
    End Enum
End Namespace

Namespace Dbi.WinControl
    Public Enum enumAlignment
        MiddleLeft
        MiddleCenter
        MiddleRight
    End Enum

    Public Enum enumDataType
        Text
        Empty
        Bool
        [Boolean] = Bool
        [Date]
    End Enum

    Public Enum enumEditType
        TextBox
        ComboBox
        dbiDateTimePicker
    End Enum

    Public Enum enumListType
        Standard
        Tree
        TreeList = Tree
        Details
        FixedWidth
        NoBullet
    End Enum

    Public Enum enumPlusMinusStyle
        Standard
        ButtonFlat
        ButtonVista
        Triangle
    End Enum

    Public Enum enumStyle
        Flat
        Raised
    End Enum
End Namespace

Namespace Dbi.WinControl.Schedule
    Public Enum enumTipsType
        create
        change
        over
        scroll
    End Enum

    Public Enum enumTimeType
        Hour
        Day
        Days = Day
        Week
        Weeks = Week
        Month
        enumTimeMonth = Month
        Year
        Day_TimeBar
        Horizontal
        Minutes
        Standard
        TimeZone
    End Enum

    Public Enum enumLineArrowDisplay
        None
        All
        Always
        enumLineArrowToolTip
        Move
        NotFinishedOnly
        Show
        StartEnd
        Top
    End Enum

    Public Enum enumLineArrowPosition
        [End]
        Before
        Bottom
        Cell
        DateCell
        Right
        enumLineArrowRight = Right
        HalfCell
        Left
        Rounded
        TimeBarEnd
        Top
        Toward_Start
        Under
    End Enum

    Public Enum enumImageIntoView
        None
        Both
    End Enum

    Public Enum enumEditMode
        Edit
        [Erase]
        Erase1 = [Erase]
        [Select]
        Select1 = [Select]
        Selection = [Select]
        Link
        Unlink
        Split
        Guideline
    End Enum

    Public Enum enumGuideLinePosition
        Behind
        Over
    End Enum

    Public Enum enumImageType
        BMP
        GIF
        JPG
        PNG
    End Enum

    Public Enum enumPrintReportType
        Full
        Current
    End Enum

    Public Enum enumSnapToDivisions
        Off
        Normal
    End Enum

    Public Enum enumListScrollViewType
        Normal
        Regular = Normal
        Block
        None
    End Enum

    Public Enum enumSchedScrollViewType
        Normal
        Regular = Normal
        Block
        None
    End Enum

    Public Enum enumVertScrollViewType
        Normal
        Regular = Normal
        Block
        None
    End Enum

    Public Enum enumScrollBarType
        Horizontal
        Vertical
    End Enum
End Namespace
