' Stand-in for the schedule control the parts are written against: its data objects, plain
' classes holding their values, and the collections that hold them.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace Dbi
    ''' <summary>A list whose every change is reported to its owner (the control repaints).</summary>
    Public Class dbiCollection(Of T)
        Inherits Collection(Of T)

        Friend Changed As Action
        Friend Added As Action(Of T)
        Friend Cleared As Action

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            If Added IsNot Nothing Then Added(item)
            If Changed IsNot Nothing Then Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            If Added IsNot Nothing Then Added(item)
            If Changed IsNot Nothing Then Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If Changed IsNot Nothing Then Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Cleared IsNot Nothing Then Cleared()
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class
End Namespace

Namespace Dbi.PIM
    Public Class dbiAppointmentItem
        Public Property Data As Integer
        Public Property [End] As Date
        Public Property Start As Date
        Public Property Text As String = ""
    End Class

    Public Class CustomArea
        Public Property BackColor As Color
        Public Property DeadZone As Boolean
        Public Property [End] As Date
        Public Property Start As Date
    End Class
End Namespace

Namespace Dbi.WinControl
    Public Class dbiNodeItem
        Friend Parent As dbiNodeItem
        Friend Control As Schedule.dbiSchedule
        Friend Expanded As Boolean

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Property Body As String = ""
        Public Property BodyVisible As Boolean
        Public Property Data As Integer
        Public Property Header As Boolean
        Public Property HeightOffset As Integer
        Public Property Text As String = ""

        Private _selected As Boolean

        ''' <summary>Whether the row is selected; selecting one, by code or by click, clears the others.</summary>
        Public Property Selected As Boolean
            Get
                Return _selected
            End Get
            Set(value As Boolean)
                _selected = value
                If Not value OrElse Owner Is Nothing Then Return
                For Each r As dbiNodeItem In Owner.AllRows()
                    If r IsNot Me Then r._selected = False
                Next
                Owner.Invalidate()
            End Set
        End Property

        ''' <summary>The control this row (or its top-level ancestor) was added to.</summary>
        Friend ReadOnly Property Owner As Schedule.dbiSchedule
            Get
                Dim n As dbiNodeItem = Me
                While n.Parent IsNot Nothing
                    n = n.Parent
                End While
                Return n.Control
            End Get
        End Property

        Private Function BreakChar() As Char
            Return If(Owner Is Nothing, ";"c, Owner.BreakChar)
        End Function

        Public Function GetCellText(column As Integer) As String
            Dim parts() As String = Text.Split(BreakChar())
            Return If(column >= 0 AndAlso column < parts.Length, parts(column), "")
        End Function

        Public Sub SetCellText(column As Integer, text As String)
            Dim parts As New List(Of String)(Me.Text.Split(BreakChar()))
            While parts.Count <= column
                parts.Add("")
            End While
            parts(column) = text
            Me.Text = String.Join(BreakChar(), parts)
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Public Function GetCellChecked(column As Integer) As Boolean
            Return String.Equals(GetCellText(column), "True", StringComparison.OrdinalIgnoreCase)
        End Function

        Public Function NextVisibleNode() As dbiNodeItem
            If Owner Is Nothing Then Return Nothing
            Dim rows As List(Of dbiNodeItem) = Owner.VisibleRows()
            Dim i As Integer = rows.IndexOf(Me)
            Return If(i >= 0 AndAlso i + 1 < rows.Count, rows(i + 1), Nothing)
        End Function

        Public Function PrevVisibleNode() As dbiNodeItem
            If Owner Is Nothing Then Return Nothing
            Dim rows As List(Of dbiNodeItem) = Owner.VisibleRows()
            Dim i As Integer = rows.IndexOf(Me)
            Return If(i > 0, rows(i - 1), Nothing)
        End Function
    End Class

    Public Class dbiColumnFormat
        Public Property CheckBox As enumCheckBox
    End Class

    Public Class dbiColumnItem
        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Sub New(text As String, width As Integer)
            Me.Text = text
            Me.Width = width
        End Sub

        Public ReadOnly Property Items As New List(Of String)
        Public Property DataType As enumDataType
        Public Property EditType As enumEditType
        Public Property Format As New dbiColumnFormat
        Public Property ImageAlign As enumAlignment
        Public Property ImageIndex As Integer = -1
        Public Property LockWidth As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property Sortable As Boolean
        Public Property Text As String = ""
        Public Property TextAlign As enumAlignment
        Public Property Width As Integer = 100
    End Class

    Public Class dbiCellFormat
        Public Property Column As Integer
        Public Property ImageAlign As enumAlignment
        Public Property ImageIndex As Integer = -1
    End Class
End Namespace

Namespace Dbi.WinControl.Schedule
    Public Class dbiScheduleItem
        Inherits dbiNodeItem

        Public Sub New()
            Init()
        End Sub

        Public Sub New(text As String)
            MyBase.New(text)
            Init()
        End Sub

        ''' <summary>A copy of another row's values (not its bars or children).</summary>
        Public Sub New(item As dbiScheduleItem)
            MyBase.New(item.Text)
            Init()
            Body = item.Body
            BodyVisible = item.BodyVisible
            Data = item.Data
            Header = item.Header
            HeightOffset = item.HeightOffset
            BackColor = item.BackColor
            Font = item.Font
            [ReadOnly] = item.ReadOnly
        End Sub

        Private Sub Init()
            Items.Added = Sub(child) child.Parent = Me
            Items.Changed = AddressOf Repaint
            TimeBars.Changed = AddressOf Repaint
            CustomAreas.Changed = AddressOf Repaint
            CellFormat.Changed = AddressOf Repaint
        End Sub

        Private Sub Repaint()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Public ReadOnly Property CellFormat As New dbiCollection(Of dbiCellFormat)
        Public ReadOnly Property CustomAreas As New dbiCollection(Of PIM.CustomArea)
        Public ReadOnly Property Items As New dbiCollection(Of dbiScheduleItem)
        Public ReadOnly Property TimeBars As New dbiCollection(Of dbiTimeBarItem)

        Public Property BackColor As Color
        Public Property Font As Font
        Public Property HorzGridColor As Color
        Public Property HorzGridWidth As Integer = 1
        Public Property [ReadOnly] As Boolean
        Public Property Tag As Object
        Public Property UserDrawn As Boolean

        Public Sub Expand()
            Expanded = True
            Repaint()
        End Sub

        Public Sub ExpandAll()
            Expanded = True
            For Each child As dbiScheduleItem In Items
                child.ExpandAll()
            Next
            Repaint()
        End Sub
    End Class

    Public Class dbiTimeBarItem
        Inherits PIM.dbiAppointmentItem

        Public Enum enumTextAlign
            Left
            Center
            Right
            LeftBar
            RightBar
            VBottomHCenter
        End Enum

        Public Sub New()
        End Sub

        Public Sub New(start As Date, [end] As Date)
            Me.Start = start
            Me.End = [end]
        End Sub

        Public Property BackColor As Color
        Public Property BackColorTo As Color
        Public Property Body As String = ""
        Public Property BodyForeColor As Color
        Public Property BorderColor As Color
        Public Property Cargo As Object
        Public Property DateColor As Color
        Public Property EndImage As Integer = -1
        Public Property FillType As enumFillType
        Public Property Font As Font
        Public Property Font2 As Font
        Public Property HatchStyle As HatchStyle
        Public Property IsSelected As Boolean
        Public Property PercentBorderColor As Color
        Public Property PercentColor As Color
        Public Property PercentColorTo As Color
        Public Property PercentFillType As enumFillType
        Public Property PercentHeight As Integer
        Public Property PercentValue As Integer
        Public Property PercentVOffset As Integer
        Public Property [ReadOnly] As Boolean
        Public Property StartImage As Integer = -1
        ''' <summary>Index into dbiSchedule.TimeBarStyles; -1 = no style.</summary>
        Public Property Style As Integer = -1
        Public Property SubTextFont As Font
        Public Property TextAlign As enumTextAlign
        Public Property Visible As Boolean = True

        ''' <summary>A new bar with the same values (the control's copies and splits).</summary>
        Friend Function Copy() As dbiTimeBarItem
            Dim bar As dbiTimeBarItem = CType(MemberwiseClone(), dbiTimeBarItem)
            bar.IsSelected = False
            Return bar
        End Function
    End Class

    Public Class dbiLinkItem
        Public Enum enumLinkDirection
            EndToStart
            EndToEnd
            StartToEnd
            StartToStart
            [To]
        End Enum

        Public Enum enumLinkType
            Standard
            Direct
            FinishStart
            LinkFinishToStart = FinishStart
            Reciprocal
            Smooth
        End Enum

        Public Sub New()
        End Sub

        Public Sub New(timeBarFrom As dbiTimeBarItem, timeBarTo As dbiTimeBarItem)
            Me.TimeBarFrom = timeBarFrom
            Me.TimeBarTo = timeBarTo
        End Sub

        Friend Owner As dbiSchedule
        Private _lineColor As Color

        ''' <summary>The link's colour; one never set reads as the control's LinkLineColor it is drawn in.</summary>
        Public Property LineColor As Color
            Get
                Return If(_lineColor.IsEmpty AndAlso Owner IsNot Nothing, Owner.LinkLineColor, _lineColor)
            End Get
            Set(value As Color)
                _lineColor = value
            End Set
        End Property

        Public Property LineStyle As DashStyle = DashStyle.Solid
        Public Property LineThickness As Single = 1
        Public Property LinkDirection As enumLinkDirection
        Public Property LinkType As enumLinkType
        Public Property TimeBarFrom As dbiTimeBarItem
        Public Property TimeBarTo As dbiTimeBarItem
    End Class

    ''' <summary>The control's links, walked bar to bar.</summary>
    Public Class dbiLinkCollection
        Inherits dbiCollection(Of dbiLinkItem)

        ''' <summary>The i-th bar that follows bar along its links.</summary>
        Public Function LinksTo(bar As dbiTimeBarItem, index As Integer) As dbiTimeBarItem
            Return Me.Where(Function(l) l.TimeBarFrom Is bar).ElementAt(index).TimeBarTo
        End Function

        Public Function LinksToCount(bar As dbiTimeBarItem) As Integer
            Return Me.Where(Function(l) l.TimeBarFrom Is bar).Count()
        End Function

        ''' <summary>The i-th bar that precedes bar along its links.</summary>
        Public Function LinksFrom(bar As dbiTimeBarItem, index As Integer) As dbiTimeBarItem
            Return Me.Where(Function(l) l.TimeBarTo Is bar).ElementAt(index).TimeBarFrom
        End Function

        Public Function LinksFromCount(bar As dbiTimeBarItem) As Integer
            Return Me.Where(Function(l) l.TimeBarTo Is bar).Count()
        End Function
    End Class

    ''' <summary>The control's rows: a plain dbiNodeItem added here becomes a dbiScheduleItem.</summary>
    Public Class dbiItemCollection
        Inherits dbiCollection(Of dbiScheduleItem)

        Public Overloads Sub Add(node As dbiNodeItem)
            Dim item As dbiScheduleItem = TryCast(node, dbiScheduleItem)
            If item Is Nothing Then
                item = New dbiScheduleItem(node.Text) With {.Body = node.Body, .Header = node.Header, .Data = node.Data}
            End If
            MyBase.Add(item)
        End Sub
    End Class

    Public Class dbiGuideLine
        Public Property ImageIndex As Integer = -1
        Public Property LineColor As Color
        Public Property LineTime As Date
        Public Property Locked As Boolean
        Public Property Width As Integer = 1
    End Class

    Public Class dbiHistoryItem
        Public Enum enumActionType
            CreateLink
            EndLink
            MoveTimeBar
            RemoveTimeBar
            SizeTimeBar
            UnlinkTimeBar
        End Enum

        ''' <summary>What reverts the edit, and what makes it again.</summary>
        Friend UndoAction As Action, RedoAction As Action

        Public Property ActionType As enumActionType
        Public Property Group As Integer
        Public Property Link As dbiLinkItem
        Public Property ScheduleItem As dbiScheduleItem
    End Class

    Public Class dbiScheduleNote
        Public Property ImageAlignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property ImageIndex As Integer
        Public Property Locked As Boolean
        Public Property NoteTime As Date
        Public Property Schedule As dbiScheduleObject
        Public Property Text As String = ""
    End Class

    Public Class dbiTimeBarStyle
        Public Property BackColor As Color
        Public Property BackColorTo As Color
        Public Property BarHeight As Integer
        Public Property EndImage As Integer = -1
        Public Property EndImageOffset As Point
        Public Property FillType As enumFillType
        Public Property ForeColor As Color
        Public Property Milestone As Boolean
        Public Property StartImage As Integer = -1
        Public Property StartImageOffset As Point
        Public Property VerticalOffset As Integer
    End Class

    Public Class dbiCustomArea
        Inherits PIM.CustomArea

        Public Sub New(start As Date, [end] As Date, backColor As Color)
            Me.Start = start
            Me.End = [end]
            Me.BackColor = backColor
        End Sub

        Public Property Daily As Boolean
        Public Property FillType As enumFillType
        Public Property VertOffset As Integer
    End Class

    Public Class dbiScheduleObject
        Public Enum enumRulerAlign
            Center
            Left
            Right
            Over
            Bottom
            Middle
            Week
        End Enum

        Public Enum enumMonthFormat
            Dates
            Weeks
        End Enum

        Public Enum enumYearFormat
            Months
            Weeks
            Quarters
        End Enum

        Public Enum enumTimeLineWidth
            Major
            Minor
        End Enum

        Public Sub New()
        End Sub

        Public Sub New(start As Date, [end] As Date)
            Me.Start = start
            Me.End = [end]
        End Sub

        Public ReadOnly Property GuideLines As New dbiCollection(Of dbiGuideLine)

        Public Property AltColorEven As Color
        Public Property AltColorOdd As Color
        Public Property AlternateColor As Boolean
        Public Property BackColor As Color
        Public Property BackgroundImage As Image
        Public Property DateFormat As String
        ''' <summary>The cells a day takes on Day and Week scales; 0 = not set.</summary>
        Public Property DayLength As Integer
        Public Property DisplayBody As Boolean
        Public Property DisplayDays As Boolean
        Public Property DisplayOverlap As Boolean
        Public Property DisplayTimeBarDates As Boolean
        Public Property DisplayTimeLines As Boolean
        Public Property DisplayUserDrawnRulerSegments As Boolean
        Public Property [End] As Date
        Public Property HeaderColor As Color
        Public Property ImageAlignment As ContentAlignment
        Public Property LineMaxSize As Integer
        Public Property MajorTimeLine As Boolean
        Public Property MonthFormat As enumMonthFormat
        Public Property OverlapColor As Color
        Public Property OverlapWidth As Integer
        Public Property RulerAlign As enumRulerAlign
        Public Property RulerBackColor As Color
        Public Property RulerDivisions As Integer
        Public Property RulerFont As Font
        Public Property SelectedBackColor As Color
        Public Property SplitRuler As Boolean
        Public Property Start As Date
        ''' <summary>0 = the control's TimeDistance.</summary>
        Public Property TimeDistance As Integer
        Public Property TimeFormat As String
        Public Property TimeLineWidth As enumTimeLineWidth
        Public Property TimeType As enumTimeType
        Public Property Visible As Boolean = True
        Public Property WeekendColor As Color = Color.Empty
        Public Property YearFormat As enumYearFormat
    End Class
End Namespace
