' Stand-in for the schedule control the parts are written against: the arguments of its events.

Namespace Dbi.WinControl
    Public Class AfterCellEditEventArgs
        Inherits EventArgs
        Public Property ColumnItem As dbiColumnItem
        Public Property Key As Keys
        Public Property NodeItem As dbiNodeItem
    End Class

    Public Class BeforeCellEditEventArgs
        Inherits EventArgs
        Public Property AllowEdit As Boolean = True
        Public Property ColumnIndex As Integer
        Public Property ColumnItem As dbiColumnItem
        Public Property ComboBox As ComboBox
        Public Property Height As Integer
        Public Property NodeItem As dbiNodeItem
        Public Property TextBox As TextBox
        Public Property Width As Integer
        Public Property X As Integer
        Public Property Y As Integer
    End Class

    Public Class BeforeNodeSelectEventArgs
        Inherits EventArgs
        Public Property AllowSelect As Boolean = True
        Public Property NodeItem As dbiNodeItem
        Public Property X As Integer
        Public Property Y As Integer
    End Class

    Public Class CheckEventArgs
        Inherits EventArgs
        Public Property NodeItem As dbiNodeItem
    End Class

    Public Class DisplayUserControlEventArgs
        Inherits EventArgs
        Public Property ColumnIndex As Integer
        Public Property Width As Integer
        Public Property X As Integer
        Public Property Y As Integer
    End Class

    Public Class EditInputKeyEventArgs
        Inherits EventArgs
        Public Property Handled As Boolean
        Public Property KeyData As Keys
    End Class

    Public Class EditKeyPressEventArgs
        Inherits EventArgs
        Public Property ColumnIndex As Integer
        Public Property KeyPressEvents As KeyPressEventArgs
    End Class

    Public Class InitializeCellEditEventArgs
        Inherits EventArgs
        Public Property AllowEdit As Boolean = True
        Public Property ColumnIndex As Integer
        Public Property NodeItem As dbiNodeItem
    End Class

    Public Class NodeClickEventArgs
        Inherits EventArgs
        Public Property ColumnIndex As Integer
        Public Property Handled As Boolean
        Public Property NodeItem As dbiNodeItem
        Public Property X As Integer
        Public Property Y As Integer
    End Class

    Public Class NodeDoubleClickEventArgs
        Inherits EventArgs
        Public Property ColumnItem As dbiColumnItem
        Public Property NodeItem As dbiNodeItem
    End Class

    Public Class RemoveUserControlsEventArgs
        Inherits EventArgs
        Public Property ColumnIndex As Integer
    End Class

    Public Class UserDrawnCellEventArgs
        Inherits EventArgs
        Public Property ColumnIndex As Integer
        Public Property Graphics As Graphics
        Public Property NodeItem As dbiNodeItem
        Public Property PaintCell As Boolean = True
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnColumnHeaderEventArgs
        Inherits EventArgs
        Public Property ColumnIndex As Integer
        Public Property ColumnItem As dbiColumnItem
        Public Property Graphics As Graphics
        Public Property PaintHeader As Boolean = True
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnNodeEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property Item As Schedule.dbiScheduleItem
        Public Property NodeItem As dbiNodeItem
        Public Property PaintNode As Boolean = True
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnTitleEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property PaintTitle As Boolean = True
        Public Property Rect As Rectangle
    End Class

    Public Class BeforePaintEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace Dbi.WinControl.Schedule
    Public Class AfterTimeBarInsertedEventArgs
        Inherits EventArgs
        Public Property TimeBarItem As dbiTimeBarItem
    End Class

    Public Class AfterTimeBarMovedEventArgs
        Inherits EventArgs
        Public Property ScheduleItemFrom As dbiScheduleItem
        Public Property ScheduleItemTo As dbiScheduleItem
        Public Property TimeBarItem As dbiTimeBarItem
        Public Property Vertical As Boolean
    End Class

    Public Class AfterTimeBarSizedEventArgs
        Inherits EventArgs
        Public Property ScheduleItem As dbiScheduleItem
        Public Property TimeBarItem As dbiTimeBarItem
    End Class

    Public Class BeforeTimeBarDropEventArgs
        Inherits EventArgs
        Public Property AllowDrop As Boolean
        Public Property drgevent As DragEventArgs
        Public Property TimeBarItem As dbiTimeBarItem
    End Class

    Public Class BeforeTimeBarInsertEventArgs
        Inherits EventArgs
        Public Property AllowInsert As Boolean = True
        Public Property ScheduleItem As dbiScheduleItem
        Public Property TimeBarItem As dbiTimeBarItem
    End Class

    Public Class BeforeTimeBarSizeEventArgs
        Inherits EventArgs
        Public Property AllowSize As Boolean = True
        Public Property [End] As Date
        Public Property Start As Date
    End Class

    Public Class BeforeToolTipsEventArgs
        Inherits EventArgs
        Public Property Align As ContentAlignment
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property BorderType As enumBorderType
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Text As String
        Public Property TipsType As enumTipsType
    End Class

    Public Class EditModeChangedEventArgs
        Inherits EventArgs
        Public Property EditMode As enumEditMode
    End Class

    Public Class GuideLineClickEventArgs
        Inherits EventArgs
        Public Property Button As MouseButtons
        Public Property GuideLine As dbiGuideLine
        Public Property LineIndex As Integer
    End Class

    Public Class GuideLineMoveEventArgs
        Inherits EventArgs
        Public Property LineTime As Date
    End Class

    Public Class ItemMouseOverEventArgs
        Inherits EventArgs
        Public Property BarIndex As Integer = -1
        Public Property ScheduleItem As dbiScheduleItem
        Public Property TimeBarItem As dbiTimeBarItem
    End Class

    Public Class MouseWheelCheckEventArgs
        Inherits EventArgs
        Public Property Allow As Boolean = True
        Public Property MouseEvents As MouseEventArgs
    End Class

    Public Class RulerDragEventArgs
        Inherits EventArgs
        Public Property Source As Point
        Public Property Target As Point
        Public Property TimeDistance As Integer
    End Class

    Public Class ScheduleScrollBarsOffsetAreaEventArgs
        Inherits EventArgs
        Public Property Area As Rectangle
        Public Property Length As Integer
        Public Property ScrollBar As enumScrollBarType
    End Class

    Public Class TimeBarClickEventArgs
        Inherits EventArgs
        Public Property BarIndex As Integer = -1
        Public Property Button As MouseButtons
        Public Property ScheduleItem As dbiScheduleItem
        Public Property TimeBarItem As dbiTimeBarItem
    End Class

    Public Class TimeBarDateTextEventArgs
        Inherits EventArgs
        Public Property DateTime As Date
        Public Property ForeColor As Color
        Public Property Text As String
    End Class

    Public Class UserDrawnBarAfterEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnBarEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property PaintBar As Boolean = True
        Public Property PaintText As Boolean = True
        Public Property Rect As Rectangle
        Public Property TimeBarItem As dbiTimeBarItem
    End Class

    Public Class UserDrawnCustomAreaEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property PaintArea As Boolean = True
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnFooterEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property LineStart As Date
        Public Property ListArea As Boolean
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnHeaderEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property ListArea As Boolean
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnLineEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property LineStart As Date
        Public Property Rect As Rectangle
        Public Property ScheduleItem As dbiScheduleItem
    End Class

    Public Class UserDrawnListScrollAreaEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnRulerEventArgs
        Inherits EventArgs
        Public Property FirstDraw As Boolean
        Public Property Graphics As Graphics
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnRulerSegmentEventArgs
        Inherits EventArgs
        Public Property DateTime As Date
        Public Property ForeColor As Color
        Public Property Graphics As Graphics
        Public Property Rect As Rectangle
        Public Property Segment As Integer
        Public Property Text As String
    End Class

    Public Class UserDrawnRulerTitleEventArgs
        Inherits EventArgs
        Public Property DateTime As Date
        Public Property Text As String
    End Class

    Public Class UserDrawnSchedScrollAreaEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property Rect As Rectangle
    End Class

    Public Class UserDrawnVerticalScrollAreaEventArgs
        Inherits EventArgs
        Public Property Graphics As Graphics
        Public Property Rect As Rectangle
    End Class

    Public Class ValuePointEventArgs
        Inherits EventArgs
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Text As String
        Public Property Value As Integer
    End Class

    Public Class AfterGuideLineInsertedEventArgs
        Inherits EventArgs
    End Class

    Public Class AfterGuideLineMovedEventArgs
        Inherits EventArgs
    End Class

    Public Class AfterGuideLineRemovedEventArgs
        Inherits EventArgs
    End Class

    Public Class FirstDrawEventArgs
        Inherits EventArgs
    End Class

    Public Class HistoryChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class TimeBarMouseEnterEventArgs
        Inherits EventArgs
    End Class

    Public Class TimeBarMouseLeaveEventArgs
        Inherits EventArgs
    End Class

End Namespace
