' Stand-in for the schedule control the parts are written against: the control itself, holding
' only the members the parts call.
Imports System.Drawing.Printing
Imports System.Globalization

Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Inherits UserControl

        Private _firstDrawn As Boolean
        Private _editMode As enumEditMode

        Public Sub New()
            DoubleBuffered = True
            ' Multiline only so that the editor takes the height the parts give it (Mono sizes a
            ' single-line box to its font); Enter, Tab and the arrows are the editor's own keys.
            TextBox = New TextBox With {.Visible = False, .Multiline = True, .WordWrap = False}
            Controls.Add(TextBox)
            Columns.Changed = AddressOf Invalidate
            CustomAreas.Changed = AddressOf Invalidate
            Items.Changed = AddressOf Invalidate
            Links.Changed = AddressOf Invalidate
            Schedules.Changed = AddressOf Invalidate
            TimeBarStyles.Changed = AddressOf Invalidate
            WeekendDays.Changed = AddressOf Invalidate
            Items.Added = Sub(item) item.Control = Me
            Links.Added = Sub(link) link.Owner = Me
            UndoHistory.Cleared = AddressOf HistoryCleared
            RedoHistory.Cleared = AddressOf HistoryCleared
            InitView()
            InitEditing()
        End Sub

        Public ReadOnly Property Columns As New dbiCollection(Of dbiColumnItem)
        Public ReadOnly Property CustomAreas As New dbiCollection(Of PIM.CustomArea)
        Public ReadOnly Property Items As New dbiItemCollection
        Public ReadOnly Property Links As New dbiLinkCollection
        Public ReadOnly Property RedoHistory As New dbiCollection(Of dbiHistoryItem)
        Public ReadOnly Property Schedules As New dbiCollection(Of dbiScheduleObject)
        Public ReadOnly Property TimeBarStyles As New dbiCollection(Of dbiTimeBarStyle)
        Public ReadOnly Property UndoHistory As New dbiCollection(Of dbiHistoryItem)
        Public ReadOnly Property WeekendDays As New dbiCollection(Of DayOfWeek)

        ''' <summary>The selected bars, in row order.</summary>
        Public ReadOnly Property SelectedTimeBars As List(Of dbiTimeBarItem)
            Get
                Return AllRows().SelectMany(Function(r) r.TimeBars).Where(Function(b) b.IsSelected).ToList()
            End Get
        End Property

        ''' <summary>The cell editor.</summary>
        Public ReadOnly Property TextBox As TextBox
        ''' <summary>The cell being edited; Nothing when no edit is open.</summary>
        Public ReadOnly Property EditNode As dbiNodeItem
        Public ReadOnly Property EditColumn As dbiColumnItem
        Public ReadOnly Property MapHeight As Integer
        Public ReadOnly Property MapVisible As Boolean

        Public Property TipsOnVScroll As Boolean

        Public Property EditMode As enumEditMode
            Get
                Return _editMode
            End Get
            Set(value As enumEditMode)
                If _editMode = value Then Return
                _editMode = value
                RaiseEvent EditModeChanged(Me, New EditModeChangedEventArgs With {.EditMode = value})
            End Set
        End Property

        Public Property AlignmentLines As Boolean
        Public Property AllowHorzMoves As Boolean = True
        Public Property AllowItemDrag As Boolean
        Public Property AllowNewBars As Boolean = True
        Public Property AllowResizeBars As Boolean = True
        Public Property AllowVertMoves As Boolean = True
        Public Property AltColorEven As Color
        Public Property AltColorOdd As Color
        Public Property AlternateColor As Boolean
        Public Property BarSelectBackColor As Color
        Public Property BarSelectBackColorTo As Color
        Public Property BarSelectBorderColor As Color
        Public Property BarSelectFillType As enumFillType
        Public Property BarSelectForeColor As Color
        Public Property BodyColumnStart As Integer
        Public Property BodyFont As Font = SystemFonts.DefaultFont
        Public Property BodyForeColor As Color
        Public Property BodyIndent As Integer
        Public Property BorderColor As Color
        Public Property BorderType As enumBorderType
        Public Property BreakChar As Char = ";"c
        Public Property ClosedSchedules As Boolean = False
        Public Property CornerColor As Color
        Public Property Culture As CultureInfo = CultureInfo.CurrentCulture
        Public Property CurrentTimeColor As Color
        Public Property CurrentTimeColorTo As Color
        Public Property CurrentTimeLine As Boolean
        Public Property DateFormat As String = "d"
        Public Property DayNames As String()
        Public Property DisplayHeader As Boolean
        Public Property DisplayListGuide As Boolean
        Public Property DisplayTitle As Boolean
        Public Property DragLineColor As Color
        Public Property EditAutoNavigate As Boolean
        Public Property EditAutoSize As Boolean
        Public Property ErasorCursor As Image
        Public Property ErasorHotSpot As Point
        Public Property FillList As Boolean = True
        Public Property FocusBorder As Boolean
        Public Property FocusColor As Color
        Public Property FooterLine As Boolean
        Public Property FooterLineHeight As Integer
        Public Property GridFrequency As Integer = 1
        Public Property GuideImages As ImageList
        Public Property GuideLineColor As Color
        Public Property GuideLineDistance As Integer = 10
        Public Property GuideLinePosition As enumGuideLinePosition
        Public Property GuideSelectColor As Color
        Public Property HeaderBackColor As Color = Color.Gainsboro
        Public Property HeaderBackColorTo As Color
        Public Property HeaderBorder As enumBorderType
        Public Property HeaderColor As Color
        Public Property HeaderDownColor As Color
        Public Property HeaderFillType As enumFillType
        Public Property HeaderFont As Font = SystemFonts.DefaultFont
        Public Property HeaderForeColor As Color = Color.Black
        Public Property HeaderLine As Boolean
        Public Property HeaderLineHeight As Integer = 20
        Public Property HeaderOverColor As Color
        Public Property HeaderStyle As enumStyle
        Public Property HeaderTextImageRelation As TextImageRelation
        Public Property HorzGridColor As Color = Color.LightGray
        Public Property HorzGridLines As Boolean = True
        Public Property HorzScheduleScrollOffset As Integer
        Public Property ImageIntoView As enumImageIntoView
        Public Property ImageList As ImageList
        Public Property ImageType As enumImageType
        Public Property InactiveBackColor As Color
        Public Property InactiveForeColor As Color
        Public Property ItemBorder As enumBorderType
        Public Property ItemDragColor As Color
        Public Property ItemDragHeight As Integer = 2
        Public Property ItemHeaderBackColor As Color = Color.LightGray
        Public Property ItemHeaderForeColor As Color = Color.Black
        Public Property ItemHeightOffset As Integer = 4
        Public Property LabelEdit As Boolean
        Public Property LineArrowColor As Color
        Public Property LineArrowDisplay As enumLineArrowDisplay
        Public Property LineArrowPosition As enumLineArrowPosition
        Public Property LineColor As Color
        Public Property LinkCursor As Image
        Public Property LinkHotSpot As Point
        Public Property LinkLineColor As Color = Color.Black
        Public Property ListBackColor As Color = Color.White
        Public Property ListFont As Font = SystemFonts.DefaultFont
        Public Property ListForeColor As Color = Color.Black
        Public Property ListGuideColumn As Integer
        Public Property ListGuideDistance As Integer
        Public Property ListGuideInterval As Integer
        Public Property ListGuideOpacity As Integer = 100
        Public Property ListGuideXPosn As Integer = -1
        Public Property ListScrollBackColor As Color
        Public Property ListScrollViewType As enumListScrollViewType
        Public Property ListType As enumListType
        Public Property ListWidth As Integer = 200
        Public Property LockLineHeight As Boolean = True
        Public Property MapBorder As enumBorderType
        Public Property MapLineColor As Color
        Public Property MaskColor As Color
        Public Property MonthNames As String()
        Public Property PencilCursor As Image
        Public Property PencilHotSpot As Point
        Public Property PercentColor As Color
        Public Property PlusMinusStyle As enumPlusMinusStyle
        Public Property PreColumnBackColor As Color
        Public Property PreColumnBackColorTo As Color
        Public Property PreColumnBorder As enumBorderType
        Public Property PreColumnFont As Font = SystemFonts.DefaultFont
        Public Property PreColumnForeColor As Color
        Public Property PreSelectBackColor As Color
        Public Property PreSelectBorder As enumBorderType
        Public Property PreSelectForeColor As Color
        Public Property PrintFont As Font = SystemFonts.DefaultFont
        Public Property PrintFooterAlign As ContentAlignment
        Public Property PrintHeaderBackColor As Color
        Public Property PrintHeaderForeColor As Color
        Public Property PrintItemBackColor As Color
        Public Property PrintItemForeColor As Color
        Public Property PrintListAlways As Boolean
        Public Property PrintReportType As enumPrintReportType
        Public Property PrintSubTitle As String = ""
        Public Property PrintTimeDistance As Integer = 60
        Public Property PrintTitle As String = ""
        Public Property PrintTitleBackColor As Color
        Public Property PrintTitleForeColor As Color
        Public Property RulerBackColor As Color = Color.Gainsboro
        Public Property RulerBackColorTo As Color
        Public Property RulerFillType As enumFillType
        Public Property RulerFont As Font = SystemFonts.DefaultFont
        Public Property RulerForeColor As Color = Color.Black
        Public Property RulerLineColor As Color
        Public Property RulerSelectColor As Color
        Public Property RulerSelectOffset As Integer = 30
        Public Property RulerTitleBackColor As Color
        Public Property RulerTitleBackColorTo As Color
        Public Property RulerTitleFillType As enumFillType
        Public Property RulerTitleFont As Font = SystemFonts.DefaultFont
        Public Property RulerTitleForeColor As Color
        Public Property SchedAltColorEven As Color
        Public Property SchedAltColorOdd As Color
        Public Property SchedScrollBackColor As Color
        Public Property SchedScrollViewType As enumSchedScrollViewType
        Public Property ScheduleBackColor As Color = Color.White
        Public Property ScheduleLineColor As Color
        Public Property SelectedBackColor As Color = SystemColors.Highlight
        Public Property SelectedFont As Font = SystemFonts.DefaultFont
        Public Property SelectedForeColor As Color = SystemColors.HighlightText
        Public Property SnapToDivisions As enumSnapToDivisions
        Public Property SnapToGrid As Boolean
        Public Property SnapToGuideLines As Boolean = True
        Public Property SplitCursor As Image
        Public Property SplitHotSpot As Point
        Public Property SplitterBarColor As Color
        Public Property SplitterBarWidth As Integer = 4
        Public Property TextAntiAlias As Boolean
        Public Property TextIntoView As Boolean
        Public Property TimeBarBackColor As Color = Color.SteelBlue
        Public Property TimeBarBackColorTo As Color
        Public Property TimeBarBorderColor As Color = Color.Black
        Public Property TimeBarFillType As enumFillType
        Public Property TimeBarFont As Font = SystemFonts.DefaultFont
        Public Property TimeBarForeColor As Color = Color.White
        Public Property TimeBarWordWrap As Boolean = False
        Public Property TimeDistance As Integer = 60
        Public Property TimeLineColor As Color
        Public Property TipsBackColor As Color
        Public Property TipsFont As Font = SystemFonts.DefaultFont
        Public Property TipsForeColor As Color
        Public Property TipsOnChangeBar As Boolean
        Public Property TipsOnCreateBar As Boolean
        Public Property TipsOnOverBar As Boolean
        Public Property TitleAlign As ContentAlignment
        Public Property TitleBackColor As Color = Color.Gainsboro
        Public Property TitleBackColorTo As Color
        Public Property TitleBorder As enumBorderType
        Public Property TitleFillType As enumFillType
        Public Property TitleFont As Font = SystemFonts.DefaultFont
        Public Property TitleForeColor As Color = Color.Black
        Public Property TitleHeight As Integer = 70
        Public Property TitleText As String = ""
        Public Property ToolbarBackColor As Color
        Public Property ToolbarOnRightClick As Boolean
        Public Property TreeLevelIndent As Integer
        Public Property UnlinkCursor As Image
        Public Property UnlinkHotSpot As Point
        Public Property VertGridColor As Color = Color.LightGray
        Public Property VertGridLines As Boolean
        Public Property VertScrollBackColor As Color
        Public Property VertScrollOffset As Integer = 0
        Public Property VertScrollViewType As enumVertScrollViewType
        Public Property VertThumbTrack As Boolean
        Public Property WatermarkFont As Font = SystemFonts.DefaultFont
        Public Property WatermarkForeColor As Color
        Public Property WatermarkOffset As Point
        Public Property WatermarkText As String

        Public Event AfterCellEdit(sender As Object, e As AfterCellEditEventArgs)
        Public Event AfterGuideLineInserted(sender As Object, e As AfterGuideLineInsertedEventArgs)
        Public Event AfterGuideLineMoved(sender As Object, e As AfterGuideLineMovedEventArgs)
        Public Event AfterGuideLineRemoved(sender As Object, e As AfterGuideLineRemovedEventArgs)
        Public Event AfterTimeBarInserted(sender As Object, e As AfterTimeBarInsertedEventArgs)
        Public Event AfterTimeBarMoved(sender As Object, e As AfterTimeBarMovedEventArgs)
        Public Event AfterTimeBarSized(sender As Object, e As AfterTimeBarSizedEventArgs)
        Public Event BeforeCellEdit(sender As Object, e As BeforeCellEditEventArgs)
        Public Event BeforeNodeSelect(sender As Object, e As BeforeNodeSelectEventArgs)
        Public Event BeforePaint(sender As Object, e As BeforePaintEventArgs)
        Public Event BeforeTimeBarDrop(sender As Object, e As BeforeTimeBarDropEventArgs)
        Public Event BeforeTimeBarInsert(sender As Object, e As BeforeTimeBarInsertEventArgs)
        Public Event BeforeTimeBarSize(sender As Object, e As BeforeTimeBarSizeEventArgs)
        Public Event BeforeToolTips(sender As Object, e As BeforeToolTipsEventArgs)
        Public Event CheckClick(sender As Object, e As CheckEventArgs)
        Public Event DisplayUserControl(sender As Object, e As DisplayUserControlEventArgs)
        Public Event EditInputKey(sender As Object, e As EditInputKeyEventArgs)
        Public Event EditKeyPress(sender As Object, e As EditKeyPressEventArgs)
        Public Event EditModeChanged(sender As Object, e As EditModeChangedEventArgs)
        Public Event FirstDraw(sender As Object, e As FirstDrawEventArgs)
        Public Event GuideLineClick(sender As Object, e As GuideLineClickEventArgs)
        Public Event GuideLineMove(sender As Object, e As GuideLineMoveEventArgs)
        Public Event HistoryChange(sender As Object, e As HistoryChangeEventArgs)
        Public Event InitializeCellEdit(sender As Object, e As InitializeCellEditEventArgs)
        Public Event ItemMouseOver(sender As Object, e As ItemMouseOverEventArgs)
        Public Event MouseWheelCheck(sender As Object, e As MouseWheelCheckEventArgs)
        Public Event NodeClick(sender As Object, e As NodeClickEventArgs)
        Public Event NodeDoubleClick(sender As Object, e As NodeDoubleClickEventArgs)
        Public Event RemoveUserControls(sender As Object, e As RemoveUserControlsEventArgs)
        Public Event RulerDrag(sender As Object, e As RulerDragEventArgs)
        Public Event ScheduleScrollBarsOffsetArea(sender As Object, e As ScheduleScrollBarsOffsetAreaEventArgs)
        Public Event TimeBarClick(sender As Object, e As TimeBarClickEventArgs)
        Public Event TimeBarDateText(sender As Object, e As TimeBarDateTextEventArgs)
        Public Event TimeBarMouseEnter(sender As Object, e As TimeBarMouseEnterEventArgs)
        Public Event TimeBarMouseLeave(sender As Object, e As TimeBarMouseLeaveEventArgs)
        Public Event UserDrawnBar(sender As Object, e As UserDrawnBarEventArgs)
        Public Event UserDrawnBarAfter(sender As Object, e As UserDrawnBarAfterEventArgs)
        Public Event UserDrawnCell(sender As Object, e As UserDrawnCellEventArgs)
        Public Event UserDrawnColumnHeader(sender As Object, e As UserDrawnColumnHeaderEventArgs)
        Public Event UserDrawnCustomArea(sender As Object, e As UserDrawnCustomAreaEventArgs)
        Public Event UserDrawnFooter(sender As Object, e As UserDrawnFooterEventArgs)
        Public Event UserDrawnHeader(sender As Object, e As UserDrawnHeaderEventArgs)
        Public Event UserDrawnLine(sender As Object, e As UserDrawnLineEventArgs)
        Public Event UserDrawnListScrollArea(sender As Object, e As UserDrawnListScrollAreaEventArgs)
        Public Event UserDrawnNode(sender As Object, e As UserDrawnNodeEventArgs)
        Public Event UserDrawnRuler(sender As Object, e As UserDrawnRulerEventArgs)
        Public Event UserDrawnRulerSegment(sender As Object, e As UserDrawnRulerSegmentEventArgs)
        Public Event UserDrawnRulerTitle(sender As Object, e As UserDrawnRulerTitleEventArgs)
        Public Event UserDrawnSchedScrollArea(sender As Object, e As UserDrawnSchedScrollAreaEventArgs)
        Public Event UserDrawnTitle(sender As Object, e As UserDrawnTitleEventArgs)
        Public Event UserDrawnVerticalScrollArea(sender As Object, e As UserDrawnVerticalScrollAreaEventArgs)
        Public Event ValuePoint(sender As Object, e As ValuePointEventArgs)
    
        ''' <summary>Every row, parents before their children.</summary>
        Friend Function AllRows() As List(Of dbiScheduleItem)
            Dim rows As New List(Of dbiScheduleItem)
            Dim walk As Action(Of IEnumerable(Of dbiScheduleItem)) = Nothing
            walk = Sub(list)
                       For Each r As dbiScheduleItem In list
                           rows.Add(r)
                           walk(r.Items)
                       Next
                   End Sub
            walk(Items)
            Return rows
        End Function

        ''' <summary>The rows shown: top-level rows and the children of expanded rows.</summary>
        Friend Function VisibleRows() As List(Of dbiNodeItem)
            Dim rows As New List(Of dbiNodeItem)
            Dim walk As Action(Of IEnumerable(Of dbiScheduleItem)) = Nothing
            walk = Sub(list)
                       For Each r As dbiScheduleItem In list
                           rows.Add(r)
                           If r.Expanded Then walk(r.Items)
                       Next
                   End Sub
            walk(Items)
            Return rows
        End Function

        Public Function NodeFromTimeBar(bar As dbiTimeBarItem) As dbiScheduleItem
            Return AllRows().FirstOrDefault(Function(r) r.TimeBars.Contains(bar))
        End Function

        ''' <summary>Puts the bar behind the other bars of its row (drawn first).</summary>
        Public Sub BarToBack(bar As dbiTimeBarItem)
            Dim row As dbiScheduleItem = NodeFromTimeBar(bar)
            If row Is Nothing Then Return
            row.TimeBars.Remove(bar)
            row.TimeBars.Insert(0, bar)
        End Sub

        ''' <summary>The other bars of the row that overlap the bar in time.</summary>
        Public Function TimeBarConflicts(bar As dbiTimeBarItem, item As dbiScheduleItem) As List(Of dbiTimeBarItem)
            Return item.TimeBars.Where(Function(b) b IsNot bar AndAlso b.Start < bar.End AndAlso bar.Start < b.End).ToList()
        End Function

        Public Sub InvalidateControl()
            Invalidate()
        End Sub

        Public Sub PaintBackground(g As Graphics, rect As Rectangle, color1 As Color, color2 As Color, fillType As enumFillType)
            If rect.Width <= 0 OrElse rect.Height <= 0 OrElse fillType = enumFillType.None Then Return
            If fillType = enumFillType.Solid Then
                Using b As New SolidBrush(color1)
                    g.FillRectangle(b, rect)
                End Using
                Return
            End If
            Dim mode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical
            Select Case fillType
                Case enumFillType.GradientHorz, enumFillType.LeftToRight, enumFillType.Leftright, enumFillType.LeftRightBar, enumFillType.SolidHorz
                    mode = Drawing2D.LinearGradientMode.Horizontal
                Case enumFillType.ForwardDiagonal, enumFillType.Directional
                    mode = Drawing2D.LinearGradientMode.ForwardDiagonal
            End Select
            ' Only the visible part is filled, with the colours the whole rectangle's gradient has
            ' at its edges: libgdiplus mis-draws a gradient that reaches far past the visible area.
            Dim shown As Rectangle = Rectangle.Intersect(rect, Rectangle.Ceiling(g.VisibleClipBounds))
            If shown.Width <= 0 OrElse shown.Height <= 0 Then Return
            Dim vertical As Boolean = mode = Drawing2D.LinearGradientMode.Vertical
            Dim from As Double = If(vertical, (shown.Top - rect.Top) / rect.Height, (shown.Left - rect.Left) / rect.Width)
            Dim [to] As Double = If(vertical, (shown.Bottom - rect.Top) / rect.Height, (shown.Right - rect.Left) / rect.Width)
            Using b As New Drawing2D.LinearGradientBrush(shown, ColorAt(color1, color2, from), ColorAt(color1, color2, [to]), mode)
                g.FillRectangle(b, shown)
            End Using
        End Sub

        ''' <summary>The colour a fraction of the way from one colour to another.</summary>
        Private Shared Function ColorAt(a As Color, b As Color, f As Double) As Color
            Return Color.FromArgb(CInt(a.A + (CInt(b.A) - a.A) * f), CInt(a.R + (CInt(b.R) - a.R) * f), CInt(a.G + (CInt(b.G) - a.G) * f), CInt(a.B + (CInt(b.B) - a.B) * f))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            PaintView(e.Graphics)
            If Not _firstDrawn Then
                _firstDrawn = True
                RaiseEvent FirstDraw(Me, New FirstDrawEventArgs)
            End If
        End Sub
    End Class
End Namespace
