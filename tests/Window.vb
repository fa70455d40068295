' Opens a part's real window and hands over its controls, as a person would find them.
Imports System.Reflection
Imports Dbi.WinControl.Schedule

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Window
    ''' <summary>Creates the form, shows it (Load runs) and lets it paint once (FirstDraw runs).</summary>
    Public Function Open(Of T As {Form, New})() As T
        Dim f As New T()
        f.StartPosition = FormStartPosition.Manual
        f.Show()
        Pump()
        For Each s As dbiSchedule In Schedules(f)
            s.Refresh()
        Next
        Pump()
        Return f
    End Function

    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Public Function Find(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

    Public Function Schedules(f As Control) As List(Of dbiSchedule)
        Dim result As New List(Of dbiSchedule)
        For Each c As Control In f.Controls
            If TypeOf c Is dbiSchedule Then result.Add(CType(c, dbiSchedule))
            result.AddRange(Schedules(c))
        Next
        Return result
    End Function

    Public Function Schedule(f As Control) As dbiSchedule
        Return Schedules(f).First()
    End Function

    ''' <summary>
    ''' Runs an action that opens a modal window, and handles that window from a timer while it is
    ''' open (a message box is answered by setting its DialogResult).
    ''' </summary>
    Public Sub WhileModal(action As Action, handle As Action(Of Form))
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim modal As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) Not seen.Contains(o) AndAlso o.Visible)
                                   If modal Is Nothing Then Return
                                   t.Stop()
                                   handle(modal)
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    ''' <summary>Feeds a control one mouse event as a person's input gives it (OnMouseDown, OnMouseMove …).</summary>
    Public Sub Mouse(c As Control, handler As String, x As Integer, y As Integer, Optional button As MouseButtons = MouseButtons.Left, Optional clicks As Integer = 1, Optional delta As Integer = 0)
        Dim m As MethodInfo = c.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(MouseEventArgs)}, Nothing)
        m.Invoke(c, {New MouseEventArgs(button, clicks, x, y, delta)})
        Pump()
    End Sub

    ''' <summary>A press and release at one point.</summary>
    Public Sub ClickAt(c As Control, x As Integer, y As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Mouse(c, "OnMouseDown", x, y, button)
        Mouse(c, "OnMouseUp", x, y, button)
    End Sub

    ''' <summary>A press, moves in steps and a release.</summary>
    Public Sub Drag(c As Control, from As Point, [to] As Point, Optional button As MouseButtons = MouseButtons.Left)
        Mouse(c, "OnMouseDown", from.X, from.Y, button)
        For i As Integer = 1 To 4
            Mouse(c, "OnMouseMove", from.X + ([to].X - from.X) * i \ 4, from.Y + ([to].Y - from.Y) * i \ 4, button, 0)
        Next
        Mouse(c, "OnMouseUp", [to].X, [to].Y, button)
    End Sub

    ''' <summary>A modifier key held down (Shift, Control) while the control has the focus, or let go (Keys.None).</summary>
    Public Sub Hold(c As Control, modifiers As Keys)
        Dim m As MethodInfo = c.GetType().GetMethod(If(modifiers = Keys.None, "OnKeyUp", "OnKeyDown"), BindingFlags.Instance Or BindingFlags.NonPublic)
        m.Invoke(c, {New KeyEventArgs(modifiers Or If(modifiers = Keys.None, Keys.ShiftKey, Keys.None))})
    End Sub

    ''' <summary>Scrolls the schedule so that a time stands a little right of the schedule area's left edge.</summary>
    Public Sub ScrollTo(s As dbiSchedule, t As Date)
        s.SchedScrollValue += s.XOf(t).Value - s.SchedLeft - 40
        Pump()
    End Sub

    ''' <summary>A point inside a bar, some pixels in from its left edge.</summary>
    Public Function Inside(s As dbiSchedule, bar As dbiTimeBarItem, Optional fromLeft As Integer = 10) As Point
        Dim r = BarAt(s, bar)
        Return New Point(r.Left + fromLeft, r.Top + r.Height \ 2)
    End Function

    ''' <summary>A point on a row at a time.</summary>
    Public Function At(s As dbiSchedule, row As Dbi.WinControl.dbiNodeItem, t As Date) As Point
        Return New Point(s.XOf(t).Value, RowRect(s, row).Top + RowRect(s, row).Height \ 2)
    End Function

    ''' <summary>A key pressed in a control (its KeyDown), as a person's key gives it.</summary>
    Public Sub Press(c As Control, key As Keys)
        c.GetType().GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(key)})
        Pump()
    End Sub

    ''' <summary>Types text into a text box as a person would: each character passes KeyPress, and goes in unless handled.</summary>
    Public Sub Type(box As TextBox, text As String)
        For Each ch As Char In text
            Dim e As New KeyPressEventArgs(ch)
            box.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {e})
            If Not e.Handled Then box.SelectedText = ch
        Next
    End Sub

    ''' <summary>A double-click at a point: press, release, then the double-click.</summary>
    Public Sub DoubleClickAt(c As Control, x As Integer, y As Integer)
        ClickAt(c, x, y)
        Mouse(c, "OnMouseDoubleClick", x, y, MouseButtons.Left, 2)
    End Sub

    ''' <summary>The middle of a cell on screen.</summary>
    Public Function Cell(s As dbiSchedule, row As Dbi.WinControl.dbiNodeItem, column As Integer) As Point
        Dim r = s.CellRect(row, column, RowRect(s, row))
        Return New Point(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
    End Function

    ''' <summary>Where a row is on screen.</summary>
    Public Function RowRect(s As dbiSchedule, node As Dbi.WinControl.dbiNodeItem) As Rectangle
        Return s.RowBounds().First(Function(r) r.Key Is node).Value
    End Function

    ''' <summary>Where a bar is on screen.</summary>
    Public Function BarAt(s As dbiSchedule, bar As dbiTimeBarItem) As Rectangle
        Return s.BarRect(bar, RowRect(s, s.NodeFromTimeBar(bar)))
    End Function

    ''' <summary>A component of the form that is no control (a menu, a dialog's field) by its designer name.</summary>
    Public Function Member(Of T)(f As Object, name As String) As T
        Return CType(f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f), T)
    End Function

    ''' <summary>Ticks or clears the check box or option button with the given designer name.</summary>
    Public Sub Check(f As Control, name As String, Optional value As Boolean = True)
        Dim c As Control = Find(Of Control)(f, name)
        If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = value Else CType(c, RadioButton).Checked = value
        Pump()
    End Sub

    ''' <summary>What the control paints, drawn into a bitmap by its own OnPaint.</summary>
    Public Function Painted(c As Control) As Bitmap
        Dim bmp As New Bitmap(c.ClientSize.Width, c.ClientSize.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            c.GetType().GetMethod("OnPaint", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New PaintEventArgs(g, c.ClientRectangle)})
        End Using
        Return bmp
    End Function

    ''' <summary>What the control shows on the X server's screen, after it repainted.</summary>
    Public Function OnScreen(c As Control) As Bitmap
        c.FindForm().Activate()
        c.Refresh()
        Pump()
        Dim bmp As New Bitmap(c.ClientSize.Width, c.ClientSize.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(c.PointToScreen(Point.Empty), Point.Empty, c.ClientSize)
        End Using
        Return bmp
    End Function

    ''' <summary>Clicks the button with the given designer name.</summary>
    Public Sub Click(f As Control, name As String)
        Find(Of Button)(f, name).PerformClick()
        Pump()
    End Sub
End Module
