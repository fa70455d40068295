' Stand-in for the schedule control the parts are written against: cell editing in the list pane.
Namespace Dbi.WinControl.Schedule
    Partial Public Class dbiSchedule
        Private ReadOnly _combo As New ComboBox With {.Visible = False, .DropDownStyle = ComboBoxStyle.DropDownList}
        Private _userControlShown As Boolean

        Private Sub InitEditing()
            Controls.Add(_combo)
            For Each editor As Control In New Control() {TextBox, _combo}
                AddHandler editor.PreviewKeyDown, AddressOf EditorPreviewKeyDown
                AddHandler editor.KeyDown, AddressOf EditorKeyDown
                AddHandler editor.KeyPress, AddressOf EditorKeyPress
                AddHandler editor.Leave, AddressOf EditorLeave
            Next
        End Sub

        Public Sub EditCell(node As dbiNodeItem)
            EditCell(node, If(Columns.Count > 0, Columns(0), Nothing))
        End Sub

        ''' <summary>Opens the editor on a cell, whatever LabelEdit says.</summary>
        Public Sub EditCell(node As dbiNodeItem, column As dbiColumnItem)
            EndEdit(True, Keys.None)
            BeginEdit(node, column, False)
        End Sub

        ''' <summary>How many edits were asked for (so a double-click opens none when its handler asked for one).</summary>
        Private _editRequests As Integer

        Private Function BeginEdit(node As dbiNodeItem, column As dbiColumnItem, moving As Boolean) As Boolean
            _editRequests += 1
            If node Is Nothing OrElse (column IsNot Nothing AndAlso (column.ReadOnly OrElse column.DataType = enumDataType.Bool)) Then Return False
            Dim index As Integer = If(column Is Nothing, 0, Columns.IndexOf(column))
            If moving Then
                Dim init As New InitializeCellEditEventArgs With {.AllowEdit = True, .ColumnIndex = index, .NodeItem = node}
                RaiseEvent InitializeCellEdit(Me, init)
                If Not init.AllowEdit Then Return False
            End If
            ScrollToCell(node, column)
            Dim row As Rectangle = RowBounds().FirstOrDefault(Function(r) r.Key Is node).Value
            Dim lineH As Integer = LineHeight(node)
            Dim x As Integer = If(column Is Nothing, 0, ColumnLeft(index))
            _combo.Items.Clear()
            If column IsNot Nothing Then _combo.Items.AddRange(column.Items.ToArray())
            Dim e As New BeforeCellEditEventArgs With {.ColumnIndex = index, .ColumnItem = column, .NodeItem = node, .TextBox = TextBox, .ComboBox = _combo,
                .X = x, .Y = row.Top, .Width = If(column Is Nothing, ListWidth, ColumnWidth(index)), .Height = lineH}
            _EditNode = node
            _EditColumn = column
            RaiseEvent BeforeCellEdit(Me, e)
            If Not e.AllowEdit Then
                _EditNode = Nothing
                _EditColumn = Nothing
                Return False
            End If
            Dim kind As enumEditType = If(column Is Nothing, enumEditType.TextBox, column.EditType)
            If kind = enumEditType.dbiDateTimePicker Then
                _userControlShown = True
                RaiseEvent DisplayUserControl(Me, New DisplayUserControlEventArgs With {.ColumnIndex = index, .X = e.X, .Y = e.Y, .Width = e.Width})
                Return True
            End If
            Dim editor As Control = If(kind = enumEditType.ComboBox, CType(_combo, Control), TextBox)
            editor.Text = node.GetCellText(index)
            editor.Visible = True
            editor.SetBounds(e.X, e.Y, e.Width, e.Height)
            editor.BringToFront()
            editor.Focus()
            If editor Is TextBox Then TextBox.SelectAll()
            Return True
        End Function

        ''' <summary>
        ''' Ends the open edit; with commit the editor's text goes into the cell. The edit is closed
        ''' before AfterCellEdit, so its handler may open the next one.
        ''' </summary>
        Private Sub EndEdit(commit As Boolean, key As Keys)
            Dim node As dbiNodeItem = EditNode, column As dbiColumnItem = EditColumn
            If node Is Nothing Then Return
            Dim index As Integer = If(column Is Nothing, 0, Columns.IndexOf(column))
            If _userControlShown Then
                _userControlShown = False
                If commit Then RaiseEvent RemoveUserControls(Me, New RemoveUserControlsEventArgs With {.ColumnIndex = index})
                _EditNode = Nothing
                _EditColumn = Nothing
            Else
                Dim editor As Control = If(_combo.Visible, CType(_combo, Control), TextBox)
                If commit Then node.SetCellText(index, editor.Text)
                _EditNode = Nothing
                _EditColumn = Nothing
                TextBox.Visible = False
                _combo.Visible = False
                If commit Then RaiseEvent AfterCellEdit(Me, New AfterCellEditEventArgs With {.ColumnItem = column, .Key = key, .NodeItem = node})
            End If
            Invalidate()
        End Sub

        ''' <summary>Ends the edit and leaves the cell as it was.</summary>
        Public Sub RestoreCell()
            _userControlShown = False
            _EditNode = Nothing
            _EditColumn = Nothing
            TextBox.Visible = False
            _combo.Visible = False
            Invalidate()
        End Sub

        Public Sub EditNextCell()
            MoveEdit(1, Keys.Tab)
        End Sub

        Public Sub EditPrevCell()
            MoveEdit(-1, Keys.Tab Or Keys.Shift)
        End Sub

        ''' <summary>Commits the edit and opens the next (or previous) cell that accepts an edit.</summary>
        Private Sub MoveEdit(direction As Integer, key As Keys)
            Dim node As dbiNodeItem = EditNode
            If node Is Nothing Then Return
            Dim count As Integer = Math.Max(1, Columns.Count)
            Dim index As Integer = If(EditColumn Is Nothing, 0, Columns.IndexOf(EditColumn))
            EndEdit(True, key)
            Dim rows As List(Of dbiNodeItem) = VisibleRows()
            Dim pos As Integer = rows.IndexOf(node) * count + index
            For pos = pos + direction To If(direction > 0, rows.Count * count - 1, 0) Step direction
                If BeginEdit(rows(pos \ count), If(Columns.Count > 0, Columns(pos Mod count), Nothing), True) Then Return
            Next
        End Sub

        Private Sub EditorPreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs)
            Select Case e.KeyCode
                Case Keys.Tab, Keys.Enter, Keys.Escape, Keys.Up, Keys.Down
                    e.IsInputKey = True
            End Select
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Tab, Keys.Enter, Keys.Escape, Keys.Up, Keys.Down
                Case Else
                    Return
            End Select
            e.Handled = True
            e.SuppressKeyPress = True
            Dim args As New EditInputKeyEventArgs With {.KeyData = e.KeyData}
            RaiseEvent EditInputKey(Me, args)
            If EditNode Is Nothing Then Return
            If args.Handled Then
                EndEdit(True, e.KeyData)
                Return
            End If
            Select Case e.KeyCode
                Case Keys.Escape
                    Dim node As dbiNodeItem = EditNode, column As dbiColumnItem = EditColumn
                    RestoreCell()
                    RaiseEvent AfterCellEdit(Me, New AfterCellEditEventArgs With {.ColumnItem = column, .Key = e.KeyData, .NodeItem = node})
                Case Keys.Tab
                    MoveEdit(If(e.Shift, -1, 1), e.KeyData)
                Case Keys.Enter
                    If EditAutoNavigate Then MoveEdit(1, e.KeyData) Else EndEdit(True, e.KeyData)
                Case Keys.Up, Keys.Down
                    If EditAutoNavigate Then MoveEdit(If(e.KeyCode = Keys.Up, -1, 1) * Math.Max(1, Columns.Count), e.KeyData) Else EndEdit(True, e.KeyData)
            End Select
        End Sub

        Private Sub EditorKeyPress(sender As Object, e As KeyPressEventArgs)
            If EditNode Is Nothing Then Return
            RaiseEvent EditKeyPress(Me, New EditKeyPressEventArgs With {.ColumnIndex = If(EditColumn Is Nothing, 0, Columns.IndexOf(EditColumn)), .KeyPressEvents = e})
        End Sub

        Private Sub EditorLeave(sender As Object, e As EventArgs)
            If CType(sender, Control).Visible Then EndEdit(True, Keys.None)
        End Sub
    End Class
End Namespace
