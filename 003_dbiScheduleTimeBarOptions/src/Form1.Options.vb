Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first bar of the second item is changed, and both counts are checked first, so a
    ''' schedule with fewer items or an item with no bars leaves the alignment unchanged.
    ''' </summary>
    Private Sub optRightBar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRightBar.CheckedChanged
        ' The text alignment of the timebar in an item

        If Me.dbiSchedule1.Items.Count >= 2 Then
            If Me.dbiSchedule1.Items(1).TimeBars.Count >= 1 Then
                Me.dbiSchedule1.Items(1).TimeBars(0).TextAlign = Dbi.WinControl.Schedule.dbiTimeBarItem.enumTextAlign.RightBar
            End If
        End If

        ' The fore colour is set on the whole control and runs even when the guards above skip the
        ' alignment.
        dbiSchedule1.TimeBarForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Turning wrap on puts in a long text and moves the alignment to one that suits wrapped lines.
    ''' Turning it off restores a short text. Either way, only the first bar of the second item is
    ''' affected.
    ''' </summary>
    Private Sub chkWordWrap_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWordWrap.CheckedChanged
        'Text wrapped or not

        lblDupl.Visible = True
        lblText.Visible = False
        lblImage.Visible = False

        Dim s As String = "This is some really long text to demonstrate the word wrap."

        If Me.dbiSchedule1.Items.Count >= 2 Then
            If Me.dbiSchedule1.Items(1).TimeBars.Count >= 1 Then

                ' Check Wordwrap if condition is true 
                If chkWordWrap.Checked = True Then
                    ' CType throws InvalidCastException if this bar is not a dbiAppointmentItem,
                    ' because Text is set through the appointment type.
                    CType(dbiSchedule1.Items(1).TimeBars(0), Dbi.PIM.dbiAppointmentItem).Text = s
                    Me.dbiSchedule1.TimeBarWordWrap = True
                    ' Text is wrapped 
                    If Me.dbiSchedule1.Items(1).TimeBars(0).TextAlign = Dbi.WinControl.Schedule.dbiTimeBarItem.enumTextAlign.Center Then
                        ' If the bar was Center it becomes Left, and optLeft is checked so the
                        ' radio buttons match the bar.
                        Me.dbiSchedule1.Items(1).TimeBars(0).TextAlign = Dbi.WinControl.Schedule.dbiTimeBarItem.enumTextAlign.Left
                        Me.optLeft.Checked = True
                    ElseIf Me.dbiSchedule1.Items(1).TimeBars(0).TextAlign = Dbi.WinControl.Schedule.dbiTimeBarItem.enumTextAlign.Right Then
                        ' If the bar was Right it becomes VBottomHCenter rather than Left, while
                        ' optRight stays the selected option.
                        Me.dbiSchedule1.Items(1).TimeBars(0).TextAlign = Dbi.WinControl.Schedule.dbiTimeBarItem.enumTextAlign.VBottomHCenter
                        Me.optRight.Checked = True
                    End If
                Else
                    ' Unchecked Condition Word Wrap is disabled 
                    CType(dbiSchedule1.Items(1).TimeBars(0), Dbi.PIM.dbiAppointmentItem).Text = "This is the text"
                    ' The alignment chosen while wrapping stays in place here; only the text and
                    ' the wrap flag go back.
                    Me.dbiSchedule1.TimeBarWordWrap = False
                End If

            End If
        End If
    End Sub


    Private Sub chkBody_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBody.CheckedChanged
        lblDupl.Visible = True
        lblText.Visible = False
        lblImage.Visible = False

        ' DisplayBody on the first schedule follows the check box in both directions.
        Me.dbiSchedule1.Schedules(0).DisplayBody = chkBody.Checked

    End Sub

    Private Sub chkDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDates.CheckedChanged
        lblDupl.Visible = True
        lblText.Visible = False
        lblImage.Visible = False

        ' Dates on the first schedule follow the check box in both directions.
        Me.dbiSchedule1.Schedules(0).DisplayTimeBarDates = chkDates.Checked
        ' Custom date text depends on dates being shown, so it is cleared when dates are turned
        ' off. checkBoxCustomDateText's handler turns dates back on when custom text is checked.
        ' Together they keep custom text from being on while dates are off, and the handlers do
        ' not loop: clearing custom text here reaches its handler with the box unchecked, so that
        ' handler only repaints.
        If Not Me.chkDates.Checked Then
            Me.checkBoxCustomDateText.Checked = False
        End If

    End Sub

    Private Sub chkText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkText.CheckedChanged

        lblDupl.Visible = False
        lblImage.Visible = False
        ' The text caption is shown only while text-into-view is on, and TextIntoView follows the
        ' same flag.
        lblText.Visible = Me.chkText.Checked
        Me.dbiSchedule1.TextIntoView = Me.chkText.Checked
        ' Checking this option also forces left alignment. Unchecking it leaves the alignment as
        ' it was.
        If Me.chkText.Checked Then Me.optLeft.Checked = True

    End Sub

    Private Sub checkBoxCustomDateText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxCustomDateText.CheckedChanged
        ' Checking custom text while dates are off turns dates on. That fires
        ' chkDates_CheckedChanged, which sees dates checked and leaves custom text alone.
        If Not Me.chkDates.Checked And Me.checkBoxCustomDateText.Checked Then Me.chkDates.Checked = True
        ' No schedule property changes here, so the custom date setting takes effect only through
        ' this repaint, which also covers child controls.
        Me.dbiSchedule1.Invalidate(True)
    End Sub


    Private Sub checkBoxImageView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxImageView.CheckedChanged
        lblDupl.Visible = False
        lblText.Visible = False
        If checkBoxImageView.Checked Then ' image column is visible 
            lblImage.Visible = True
            ' Showing images sets ImageIntoView to Both and gives the first bar of the second item
            ' both a start image and an end image.
            dbiSchedule1.ImageIntoView = Dbi.WinControl.Schedule.enumImageIntoView.Both
            dbiSchedule1.Items(1).TimeBars(0).StartImage = -4
            dbiSchedule1.Items(1).TimeBars(0).EndImage = -3
        Else ' image column is invisible 
            Me.lblImage.Visible = False
            dbiSchedule1.ImageIntoView = Dbi.WinControl.Schedule.enumImageIntoView.None
            ' Hiding images sets ImageIntoView to None and resets both image indices to 0.
            dbiSchedule1.Items(1).TimeBars(0).StartImage = 0
            dbiSchedule1.Items(1).TimeBars(0).EndImage = 0
        End If

    End Sub


    Private Sub optStandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStandard.CheckedChanged
        ' Link types between TimeBars

        If dbiSchedule2.Links.Count > 0 Then
            dbiSchedule2.Links(0).LinkType = Dbi.WinControl.Schedule.dbiLinkItem.enumLinkType.Standard
        End If
    End Sub

    Private Sub optReciprocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReciprocal.CheckedChanged
        If dbiSchedule2.Links.Count > 0 Then
            dbiSchedule2.Links(0).LinkType = Dbi.WinControl.Schedule.dbiLinkItem.enumLinkType.Reciprocal
        End If

    End Sub

    Private Sub optDirect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDirect.CheckedChanged
        If dbiSchedule2.Links.Count > 0 Then
            dbiSchedule2.Links(0).LinkType = Dbi.WinControl.Schedule.dbiLinkItem.enumLinkType.Direct
        End If

    End Sub

    Private Sub optDirSE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDirSE.CheckedChanged
        If dbiSchedule2.Links.Count > 0 Then
            dbiSchedule2.Links(0).LinkDirection = Dbi.WinControl.Schedule.dbiLinkItem.enumLinkDirection.StartToEnd
        End If

    End Sub

    Private Sub optDirSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDirSS.CheckedChanged
        If dbiSchedule2.Links.Count > 0 Then
            dbiSchedule2.Links(0).LinkDirection = Dbi.WinControl.Schedule.dbiLinkItem.enumLinkDirection.StartToStart
        End If
    End Sub

    Private Sub optDirES_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDirES.CheckedChanged
        If dbiSchedule2.Links.Count > 0 Then
            dbiSchedule2.Links(0).LinkDirection = Dbi.WinControl.Schedule.dbiLinkItem.enumLinkDirection.EndToStart
        End If
    End Sub

    Private Sub optDirEE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDirEE.CheckedChanged
        If dbiSchedule2.Links.Count > 0 Then
            dbiSchedule2.Links(0).LinkDirection = Dbi.WinControl.Schedule.dbiLinkItem.enumLinkDirection.EndToEnd
        End If
    End Sub


    Private Sub radioButtonSolid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButtonSolid.CheckedChanged
        ' CheckedChanged also fires on the button that is being cleared, so the style is applied
        ' only by the button that becomes checked, and it goes to every link.
        If Me.radioButtonSolid.Checked Then
            For Each link As Dbi.WinControl.Schedule.dbiLinkItem In Me.dbiSchedule2.Links
                link.LineStyle = Drawing2D.DashStyle.Solid
            Next
        End If
    End Sub

    Private Sub radioButtonDashed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButtonDashed.CheckedChanged
        If Me.radioButtonDashed.Checked Then
            ' set the link line style for all links
            For Each link As Dbi.WinControl.Schedule.dbiLinkItem In Me.dbiSchedule2.Links
                ' The dashed option uses DashDotDot rather than Dash.
                link.LineStyle = Drawing2D.DashStyle.DashDotDot
            Next
        End If
    End Sub

    Private Sub radioButtonUserDrawn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioButtonUserDrawn.CheckedChanged
        ' Choosing user-drawn does not change any link's LineStyle. It swaps the standard
        ' thickness control for the user-drawn one and repaints. Leaving it swaps the controls
        ' back, and the newly checked Solid or Dashed handler then sets the style again.
        If radioButtonUserDrawn.Checked = True Then
            Me.labelUDLinkLineStyle.Visible = True
            Me.numericUpDownUDLinkLineThickness.Visible = True
            Me.labelLinkLineThickness.Visible = False
            Me.numericUpDownLinkLineThickness.Visible = False
            Me.dbiSchedule2.Invalidate(True)
        Else
            Me.labelUDLinkLineStyle.Visible = False
            Me.numericUpDownUDLinkLineThickness.Visible = False
            Me.labelLinkLineThickness.Visible = True
            Me.numericUpDownLinkLineThickness.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to the user-drawn thickness control, and its only
    ''' effect is a repaint.
    ''' </summary>
    Private Sub numericUpDownUDLinkLineHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numericUpDownUDLinkLineThickness.ValueChanged
        Me.dbiSchedule2.Invalidate(True)
    End Sub

    Private Sub numericUpDownLinkLineThickness_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numericUpDownLinkLineThickness.ValueChanged
        For Each link As Dbi.WinControl.Schedule.dbiLinkItem In Me.dbiSchedule2.Links
            ' Convert.ToSingle turns the Decimal value into a Single, so 2.5 in the box gives each
            ' link a thickness of 2.5.
            link.LineThickness = Convert.ToSingle(numericUpDownLinkLineThickness.Value)
        Next
    End Sub

    Private Sub btnLinkColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinkColor.Click
        If Me.dbiSchedule2.Links.Count > 0 Then
            ' The dialog opens with the first link's current colour. Cancelling leaves that colour
            ' as it was, and only the first link is ever recoloured.
            Me.ColorDialog1.Color = Me.dbiSchedule2.Links(0).LineColor
            If Me.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.dbiSchedule2.Links(0).LineColor = Me.ColorDialog1.Color
            End If
        End If
    End Sub


    Private Sub chkVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisible.CheckedChanged
        ' Items(6) is the seventh item of dbiSchedule3. Only bars whose Data equals 2 are shown or
        ' hidden; all other bars keep their visibility.
        For i As Integer = 0 To Me.dbiSchedule3.Items(6).TimeBars.Count - 1
            If CType(Me.dbiSchedule3.Items(6).TimeBars.Item(i), Dbi.PIM.dbiAppointmentItem).Data = 2 Then
                Me.dbiSchedule3.Items(6).TimeBars(i).Visible = Me.chkVisible.Checked
                ' Invalidate runs once for each matching bar. Each call only marks the control for
                ' repainting, so several calls still give one redraw.
                Me.dbiSchedule3.Invalidate()
            End If
        Next
    End Sub

    Private Sub btnToBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToBack.Click
        ' Each click sends the same bar, the second bar of the second item, behind the bars it
        ' overlaps.
        Me.dbiSchedule4.BarToBack(Me.dbiSchedule4.Items(1).TimeBars(1))
    End Sub

    Private Sub dbiSchedule4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dbiSchedule4.MouseMove
        ' The mouse location is in the control's own coordinates. The count is refreshed on every
        ' move, so with two overlapping bars under the pointer the label reads "Number of TimeBars
        ' under mouse: 2".
        Me.lblTimeBarsAt.Text = "Number of TimeBars under mouse: " + Me.dbiSchedule4.TimeBarsAt(e.Location).Count.ToString()
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Me.Close()
    End Sub

End Class
