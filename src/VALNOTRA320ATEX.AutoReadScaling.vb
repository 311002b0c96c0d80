' Manages part of the device setup form: the auto-read refresh rate, checks on the channel grid,
' the seven display-range thresholds with their message selectors, and the process scaling mode.
' The three scaling radio handlers store the chosen mode in both process_mode and
' HART_PROFILE_CONFIG.config_input_byte(1), and set_lin_profile fills the HART_PROFILE_CONFIG.fp
' point table from the user's two scaling points. Threshold values flow from
' load_display_message_floats into VALNOTRA320_display.display_message_float, then through
' InputRangedValuesFromSensor into the seven NumericUpDown controls, whose ValueChanged handlers
' re-sort them. The shared loading flag makes handlers return at once, so code can change controls
' without those changes being treated as user edits.
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps autoReadSecState to a timer interval and a matching label, and always enables the
    ''' timer. States 1 to 12 and 13 to 15 follow different steps. For example, state 3 gives 1000
    ''' ms and state 13 gives 15000 ms. A state below 1 or above 15 is only clamped back into range.
    ''' On that call the timer keeps its previous interval and the label keeps its previous text.
    ''' </summary>
    Public Sub AutoRead()
        ReadRefreshTimer.Enabled = True
        If autoReadSecState = 1 Then
            lblAutoReadSeconds.Text = "0.5 Seconds Refresh"
            ReadRefreshTimer.Interval = 500
        ElseIf autoReadSecState = 2 Then
            lblAutoReadSeconds.Text = "0.75 Seconds Refresh"
            ReadRefreshTimer.Interval = 750
        ElseIf autoReadSecState = 3 Then
            lblAutoReadSeconds.Text = "1.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 1000
        ElseIf autoReadSecState = 4 Then
            lblAutoReadSeconds.Text = "2.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 2000
        ElseIf autoReadSecState = 5 Then
            lblAutoReadSeconds.Text = "3.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 3000
        ElseIf autoReadSecState = 6 Then
            lblAutoReadSeconds.Text = "4.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 4000
        ElseIf autoReadSecState = 7 Then
            lblAutoReadSeconds.Text = "5.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 5000
        ElseIf autoReadSecState = 8 Then
            lblAutoReadSeconds.Text = "6.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 6000
        ElseIf autoReadSecState = 9 Then
            lblAutoReadSeconds.Text = "7.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 7000
        ElseIf autoReadSecState = 10 Then
            lblAutoReadSeconds.Text = "8.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 8000
        ElseIf autoReadSecState = 11 Then
            lblAutoReadSeconds.Text = "9.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 9000
        ElseIf autoReadSecState = 12 Then
            lblAutoReadSeconds.Text = "10.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 10000
        ElseIf autoReadSecState = 13 Then
            lblAutoReadSeconds.Text = "15.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 15000
        ElseIf autoReadSecState = 14 Then
            lblAutoReadSeconds.Text = "20.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 20000
        ElseIf autoReadSecState = 15 Then
            lblAutoReadSeconds.Text = "25.0 Seconds Refresh"
            ReadRefreshTimer.Interval = 25000
        ElseIf autoReadSecState < 1 Then
            autoReadSecState = 1
        ElseIf autoReadSecState > 15 Then
            autoReadSecState = 15
        End If
    End Sub

    Private Sub ButtonMiniusSeconds_Click(sender As Object, e As EventArgs) Handles ButtonMiniusSeconds.Click
        ' Pressing minus at state 1 gives 0, which AutoRead clamps back to 1, so the interval
        ' stays at 500 ms. Debug.Print writes the new state to the debug output only.
        autoReadSecState -= 1
        Debug.Print(autoReadSecState)
        AutoRead()
    End Sub

    Private Sub ButtonPlusSeconds_Click(sender As Object, e As EventArgs) Handles ButtonPlusSeconds.Click
        ' Pressing plus at state 15 gives 16, which AutoRead clamps back to 15, leaving the 25000
        ' ms interval in place.
        autoReadSecState += 1
        AutoRead()
    End Sub

    ''' <summary>
    ''' Rejects a cell edit by setting e.Cancel, which keeps the user in the cell until the value is
    ''' valid. Column 0 must be numeric and, unless gridLoad is set, lie within profile_min to
    ''' profile_max inclusive. Column 1 must be numeric and lie within -9999 to 99999 inclusive.
    ''' </summary>
    Private Sub DataGridChannel_Validating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel.CellValidating

        If (e.ColumnIndex = 0) Then
            Dim pos As Point = DataGridChannel.CurrentCellAddress
            Dim myrow As Integer = pos.Y
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                Dim mySingle As Decimal = CDec(e.FormattedValue)
                ' While gridLoad is set, values written into the grid by code pass only the
                ' numeric test and skip the range test.
                If Not gridLoad Then

                    ' e.FormattedValue is an Object, so this comparison relies on late-bound
                    ' conversion. That works because IsNumeric has already accepted the value.
                    If e.FormattedValue > profile_max Or e.FormattedValue < profile_min Then
                        MessageBox.Show("Value must be between " & min_sensor_range.ToString _
                                     & " to " & max_sensor_range.ToString)
                        e.Cancel = True
                        Return
                    Else
                        DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If
            End If
        End If

        If (e.ColumnIndex = 1) Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else
                DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                ' Boundary values are accepted. For example, 99999 and -9999 pass, while 100000
                ' and -10000 are rejected.
                If e.FormattedValue > 99999.0 Or e.FormattedValue < -9999 Then

                    MessageBox.Show("Values must be withing  process range of -9999 to 99999 units")
                    e.Cancel = True
                    Return
                Else
                    DataGridChannel.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If


        ' Runs only when the edit was not cancelled. It reads each row's current column 1 Value,
        ' which does not yet hold the text being validated. It can only widen MaxValProfile and
        ' MinValProfile; it never narrows them.
        For Each dr As DataGridViewRow In DataGridChannel.Rows
            If dr.Cells(1).Value > MaxValProfile Then MaxValProfile = dr.Cells(1).Value
            If dr.Cells(1).Value < MinValProfile Then MinValProfile = dr.Cells(1).Value
        Next

    End Sub

    Private Sub RadVALNOTRA210X_Click(sender As Object, e As EventArgs)
        Dim Answer As String
        ' MsgBox returns a MsgBoxResult, and 7 is its No value, so answering No leaves the device
        ' untouched.
        Answer = MsgBox("Are you sure you wish to set the identity as a VALNOTRA210X ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
        If Answer = 7 Then
            Exit Sub
        End If
        ' The wait cursor covers the blocking write and is set back afterwards. If the write
        ' throws, the cursor is not reset.
        Me.Cursor = Cursors.WaitCursor
        ' Puts the flag in out_cal(4) before the write, so that Command_WRITE_HART_CAL_DATA sends
        ' it in the calibration block.
        hart_device_block_comms.HART_CAL.out_cal(4) = 1
        Command_WRITE_HART_CAL_DATA(dserial, 1, &H1880)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ResetRangesButton_Click(sender As Object, e As EventArgs) Handles ResetRangesButton.Click

        ' Reloads the seven threshold controls from display_message_float before the message
        ' selectors are reset.
        InputRangedValuesFromSensor()
        ' Each selector row is reset to the same pattern: index 7 at positions 0 and 7, and index
        ' 0 at positions 1 to 6, for both the A and B sets.
        Me.ComboBoxMsgA0.SelectedIndex = 7
        Me.ComboBoxMsgA1.SelectedIndex = 0
        Me.ComboBoxMsgA2.SelectedIndex = 0
        Me.ComboBoxMsgA3.SelectedIndex = 0
        Me.ComboBoxMsgA4.SelectedIndex = 0
        Me.ComboBoxMsgA5.SelectedIndex = 0
        Me.ComboBoxMsgA6.SelectedIndex = 0
        Me.ComboBoxMsgA7.SelectedIndex = 7

        Me.ComboBoxMsgB0.SelectedIndex = 7
        Me.ComboBoxMsgB1.SelectedIndex = 0
        Me.ComboBoxMsgB2.SelectedIndex = 0
        Me.ComboBoxMsgB3.SelectedIndex = 0
        Me.ComboBoxMsgB4.SelectedIndex = 0
        Me.ComboBoxMsgB5.SelectedIndex = 0
        Me.ComboBoxMsgB6.SelectedIndex = 0
        Me.ComboBoxMsgB7.SelectedIndex = 7

    End Sub
    ''' <summary>
    ''' Keeps the seven threshold controls in ascending order. It remembers the value of the control
    ''' that changed (ComboSelection 1 to 7), sorts all seven values, writes them back in order,
    ''' refreshes the copy labels, and then focuses whichever control now holds the remembered
    ''' value. For example, if control 1 is set to 5 while the others start 1, 3, ..., control 1
    ''' ends up holding 1 and focus follows the 5 to its new position.
    ''' </summary>
    Public Sub SortRangedValues(ByVal ComboSelection As Integer)
        ' Any ComboSelection outside 1 to 7 leaves SelectRange at 0. In that case focus moves only
        ' if some control happens to hold 0.
        Dim SelectRange As Decimal = 0.0
        If ComboSelection = 1 Then
            SelectRange = NumericUpDownRange1.Value
        ElseIf ComboSelection = 2 Then
            SelectRange = NumericUpDownRange2.Value
        ElseIf ComboSelection = 3 Then
            SelectRange = NumericUpDownRange3.Value
        ElseIf ComboSelection = 4 Then
            SelectRange = NumericUpDownRange4.Value
        ElseIf ComboSelection = 5 Then
            SelectRange = NumericUpDownRange5.Value
        ElseIf ComboSelection = 6 Then
            SelectRange = NumericUpDownRange6.Value
        ElseIf ComboSelection = 7 Then
            SelectRange = NumericUpDownRange7.Value

        End If

        '  Put range values into an array
        Dim range0 As Decimal = NumericUpDownRange1.Value
        Dim range1 As Decimal = NumericUpDownRange2.Value
        Dim range2 As Decimal = NumericUpDownRange3.Value
        Dim range3 As Decimal = NumericUpDownRange4.Value
        Dim range4 As Decimal = NumericUpDownRange5.Value
        Dim range5 As Decimal = NumericUpDownRange6.Value
        Dim range6 As Decimal = NumericUpDownRange7.Value

        Dim arr As Decimal() = New Decimal(6) {range0, range1, range2, range3, range4, range5, range6}

        ' Sort the array of ranges
        Array.Sort(arr)


        ' Fill range controls with sorted values
        NumericUpDownRange1.Value = arr(0)
        NumericUpDownRange2.Value = arr(1)
        NumericUpDownRange3.Value = arr(2)
        NumericUpDownRange4.Value = arr(3)
        NumericUpDownRange5.Value = arr(4)
        NumericUpDownRange6.Value = arr(5)
        NumericUpDownRange7.Value = arr(6)

        ' The "#.000" format drops a leading zero, so 0.5 shows as ".500" and 0 shows as ".000".
        LabelCopyRange0.Text = Format(NumericUpDownRange1.Value, "#.000")
        LabelCopyRange1.Text = Format(NumericUpDownRange2.Value, "#.000")
        LabelCopyRange2.Text = Format(NumericUpDownRange3.Value, "#.000")
        LabelCopyRange3.Text = Format(NumericUpDownRange4.Value, "#.000")
        LabelCopyRange4.Text = Format(NumericUpDownRange5.Value, "#.000")
        LabelCopyRange5.Text = Format(NumericUpDownRange6.Value, "#.000")
        LabelCopyRange6.Text = Format(NumericUpDownRange7.Value, "#.000")

        ' When several controls hold the same value, the first matching control from 1 to 7 gets
        ' focus.
        If NumericUpDownRange1.Value = SelectRange Then
            NumericUpDownRange1.Select()
        ElseIf NumericUpDownRange2.Value = SelectRange Then
            NumericUpDownRange2.Select()
        ElseIf NumericUpDownRange3.Value = SelectRange Then
            NumericUpDownRange3.Select()
        ElseIf NumericUpDownRange4.Value = SelectRange Then
            NumericUpDownRange4.Select()
        ElseIf NumericUpDownRange5.Value = SelectRange Then
            NumericUpDownRange5.Select()
        ElseIf NumericUpDownRange6.Value = SelectRange Then
            NumericUpDownRange6.Select()
        ElseIf NumericUpDownRange7.Value = SelectRange Then
            NumericUpDownRange7.Select()
        End If

    End Sub
    ''' <summary>
    ''' Copies the six display message strings into their text boxes as stored, and does nothing
    ''' while loading is set.
    ''' </summary>
    Private Sub Draw_X_Y_Grid_Sections()

        If loading Then Exit Sub
        TextBoxmessage0.Text = VALNOTRA320_display.display_message(0)
        TextBoxmessage1.Text = VALNOTRA320_display.display_message(1)
        TextBoxmessage2.Text = VALNOTRA320_display.display_message(2)
        TextBoxmessage3.Text = VALNOTRA320_display.display_message(3)
        TextBoxmessage4.Text = VALNOTRA320_display.display_message(4)
        TextBoxmessage5.Text = VALNOTRA320_display.display_message(5)
    End Sub
    Private Sub NumericUpDownRange1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange1.ValueChanged
        SortRangedValues(1)
    End Sub

    Private Sub NumericUpDownRange2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange2.ValueChanged
        SortRangedValues(2)
    End Sub

    Private Sub NumericUpDownRange3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange3.ValueChanged
        SortRangedValues(3)
    End Sub

    Private Sub NumericUpDownRange4_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange4.ValueChanged
        SortRangedValues(4)
    End Sub

    Private Sub NumericUpDownRange6_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange6.ValueChanged
        SortRangedValues(6)
    End Sub

    Private Sub NumericUpDownRange7_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange7.ValueChanged
        SortRangedValues(7)
    End Sub

    Private Sub NumericUpDownRange5_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange5.ValueChanged
        SortRangedValues(5)
    End Sub

    ''' <summary>
    ''' Like Draw_X_Y_Grid_Sections, but it also trims trailing spaces from each message. It then
    ''' sets the eight A selectors and eight B selectors from display_messageA_on and
    ''' display_messageB_on.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        If loading Then Exit Sub


        TextBoxmessage0.Text = VALNOTRA320_display.display_message(0).TrimEnd()
        TextBoxmessage1.Text = VALNOTRA320_display.display_message(1).TrimEnd()
        TextBoxmessage2.Text = VALNOTRA320_display.display_message(2).TrimEnd()
        TextBoxmessage3.Text = VALNOTRA320_display.display_message(3).TrimEnd()
        TextBoxmessage4.Text = VALNOTRA320_display.display_message(4).TrimEnd()
        TextBoxmessage5.Text = VALNOTRA320_display.display_message(5).TrimEnd()


        ' Each stored value becomes a SelectedIndex directly, so it must fall within that combo
        ' box's item range; otherwise the assignment throws.
        ComboBoxMsgA0.SelectedIndex = VALNOTRA320_display.display_messageA_on(0)
        ComboBoxMsgA1.SelectedIndex = VALNOTRA320_display.display_messageA_on(1)
        ComboBoxMsgA2.SelectedIndex = VALNOTRA320_display.display_messageA_on(2)
        ComboBoxMsgA3.SelectedIndex = VALNOTRA320_display.display_messageA_on(3)
        ComboBoxMsgA4.SelectedIndex = VALNOTRA320_display.display_messageA_on(4)
        ComboBoxMsgA5.SelectedIndex = VALNOTRA320_display.display_messageA_on(5)
        ComboBoxMsgA6.SelectedIndex = VALNOTRA320_display.display_messageA_on(6)
        ComboBoxMsgA7.SelectedIndex = VALNOTRA320_display.display_messageA_on(7)
        ComboBoxMsgB0.SelectedIndex = VALNOTRA320_display.display_messageB_on(0)
        ComboBoxMsgB1.SelectedIndex = VALNOTRA320_display.display_messageB_on(1)
        ComboBoxMsgB2.SelectedIndex = VALNOTRA320_display.display_messageB_on(2)
        ComboBoxMsgB3.SelectedIndex = VALNOTRA320_display.display_messageB_on(3)

        ComboBoxMsgB4.SelectedIndex = VALNOTRA320_display.display_messageB_on(4)
        ComboBoxMsgB5.SelectedIndex = VALNOTRA320_display.display_messageB_on(5)
        ComboBoxMsgB6.SelectedIndex = VALNOTRA320_display.display_messageB_on(6)
        ComboBoxMsgB7.SelectedIndex = VALNOTRA320_display.display_messageB_on(7)

    End Sub


    Private Sub cboDecimalPlaces_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDecimalPlaces.SelectedIndexChanged
        If loading Then Exit Sub
        ' The combo index is stored as the decimal-place count in hart_int(14), with 0 to 3
        ' expected.
        hart_int(14) = cboDecimalPlaces.SelectedIndex
        update_display_range_label()
    End Sub
    ''' <summary>
    ''' Each extra decimal place moves the decimal point one position left in both limits. For
    ''' example, 2 places gives -99.99 to 999.99. Decimal settings above 0 show the autorange label.
    ''' A value outside 0 to 3 falls back to the whole-number text and hides the label.
    ''' </summary>
    Private Sub update_display_range_label()
        If hart_int(14) = 0 Then
            DisplayRange.Text = "Display Full Range (-9999 to 99999)"
            autorangeLabel.Visible = False
        ElseIf hart_int(14) = 1 Then
            DisplayRange.Text = "Display Full Range (-999.9 to 9999.9)"
            autorangeLabel.Visible = True
        ElseIf hart_int(14) = 2 Then
            DisplayRange.Text = "Display Full Range (-99.99 to 999.99)"
            autorangeLabel.Visible = True
        ElseIf hart_int(14) = 3 Then
            DisplayRange.Text = "Display Full Range (-9.999 to 99.999)"
            autorangeLabel.Visible = True
        Else
            DisplayRange.Text = "Display Full Range (-9999 to 99999)"
            autorangeLabel.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Switches to mode 0, with no scaling. PV is reset to 0 to 100, and the scaling panel, segment
    ''' panel and grid are hidden. Leaving profile mode 2 first asks for confirmation.
    ''' </summary>
    Private Sub ScaleOff_CheckedChanged(sender As Object, e As EventArgs) Handles ScaleOff.CheckedChanged
        If loading Then Exit Sub
        Dim Answer As String

        If process_mode = 2 Then
            Answer = MsgBox("Profile setup will be lost if you continue, Continue ?", vbQuestion + vbYesNo, "?")
            ' On No, the profile radio is checked again with loading set, so that its own handler
            ' returns at once and does not redo the profile setup.
            If Answer = 7 Then
                loading = True
                ScalieProfileOn.Checked = True
                loading = False
                Exit Sub
            End If
        End If

        ' CheckedChanged also fires on the radio being cleared, so the mode change is applied only
        ' by the radio that became checked.
        If ScaleOff.Checked Then
            process_mode = 0


            PVLow.Value = 0
            PVHigh.Value = 100

            HART_PROFILE_CONFIG.config_input_byte(1) = 0
            update_for_PV_signal_change()

            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False

            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True
            ' loading is raised while the units combo box changes visibility, so that any of its
            ' handlers which check the flag do nothing.
            loading = True
            CboPVUnits.Visible = False
            loading = False
            lblInfoProcessUnits.Visible = False
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Switches to mode 1, linear scaling. It shows the scaling panel and the units combo box and
    ''' hides the profile grid, with the same confirmation as ScaleOff when leaving mode 2.
    ''' </summary>
    Private Sub ScaleOn_CheckedChanged(sender As Object, e As EventArgs) Handles ScaleOn.CheckedChanged
        If loading Then Exit Sub
        Dim Answer As String

        If process_mode = 2 Then
            Answer = MsgBox("Profile setup will be lost if you continue, Continue ?", vbQuestion + vbYesNo, "?")
            If Answer = 7 Then
                loading = True
                ScalieProfileOn.Checked = True
                loading = False
                Exit Sub
            End If
        End If
        If ScaleOn.Checked Then
            process_mode = 1


            HART_PROFILE_CONFIG.config_input_byte(1) = 1
            update_for_PV_signal_change()


            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            PanelScaling.Visible = True
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            loading = True
            CboPVUnits.Visible = True
            loading = False
            lblInfoProcessUnits.Visible = True
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Switches to mode 2, the multi-point profile. It shows the segment panel and the channel
    ''' grid, then calls update_device once the controls are laid out.
    ''' </summary>
    Private Sub ScalieProfileOn_CheckedChanged(sender As Object, e As EventArgs) Handles ScalieProfileOn.CheckedChanged
        If loading Then Exit Sub

        If ScalieProfileOn.Checked Then
            process_mode = 2
            HART_PROFILE_CONFIG.config_input_byte(1) = 2


            update_for_PV_signal_change()

            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            PanelScaling.Visible = False
            PanelSegments.Visible = True
            DataGridChannel.Visible = True
            loading = True
            CboPVUnits.Visible = False
            loading = False
            lblInfoProcessUnits.Visible = True
            Warning.Visible = True


            update_device()

        End If
    End Sub

    ''' <summary>
    ''' Copies display_message_float(0 to 6) into the seven threshold controls, each rounded to
    ''' three decimals by Format. For example, 12.34567 becomes "12.346", which converts back to
    ''' 12.346. A value outside a control's Minimum and Maximum throws on assignment.
    ''' </summary>
    Public Sub InputRangedValuesFromSensor()
        ' The same seven assignments run three times. Each assignment can trigger a re-sort
        ' through ValueChanged, so a later pass writes over whatever order an earlier pass left.
        For Step_Renamed As Integer = 1 To 3
            NumericUpDownRange1.Value = Format(VALNOTRA320_display.display_message_float(0), "##0.000")
            NumericUpDownRange2.Value = Format(VALNOTRA320_display.display_message_float(1), "##0.000")
            NumericUpDownRange3.Value = Format(VALNOTRA320_display.display_message_float(2), "##0.000")
            NumericUpDownRange4.Value = Format(VALNOTRA320_display.display_message_float(3), "##0.000")
            NumericUpDownRange5.Value = Format(VALNOTRA320_display.display_message_float(4), "##0.000")
            NumericUpDownRange6.Value = Format(VALNOTRA320_display.display_message_float(5), "##0.000")
            NumericUpDownRange7.Value = Format(VALNOTRA320_display.display_message_float(6), "##0.000")

        Next
    End Sub

    Private Sub scale_range()
    End Sub

    ''' <summary>
    ''' Builds a four-point straight-line profile from the user's two points, extended out to
    ''' signal_min and signal_max and held inside the -9999 to 99999 display range. Example: input 4
    ''' to 20 mapped to 0 to 100 gives a gradient of 100 / 16 = 6.25. With signal_min 3.8 the low
    ''' end point is (3.8 - 4) * 6.25 + 0 = -1.25. Equal ProfileInHi and ProfileInLo leave the
    ''' profile as it was.
    ''' </summary>
    Private Sub set_lin_profile()

        Dim output_range As Decimal = 0
        Dim input_range As Decimal = 0
        Dim gradient As Decimal = 0
        Dim temp As Decimal


        ' Stores the four user points in fp(44) to fp(47) before the equal-input check. They are
        ' therefore saved even when the method then exits without building the profile.
        HART_PROFILE_CONFIG.fp(44) = ProfileInLo.Value
        HART_PROFILE_CONFIG.fp(45) = ProfileInHi.Value
        HART_PROFILE_CONFIG.fp(46) = ProfileOutLo.Value
        HART_PROFILE_CONFIG.fp(47) = ProfileOutHi.Value

        user_in_low = HART_PROFILE_CONFIG.fp(44)
        user_in_high = HART_PROFILE_CONFIG.fp(45)
        user_out_low = HART_PROFILE_CONFIG.fp(46)
        user_out_high = HART_PROFILE_CONFIG.fp(47)
        If user_in_high = user_in_low Then Exit Sub

        ' Both the input and output entries are set to signal_min and signal_max. The loop further
        ' down copies config_input_float(0) and (2), so every spare point becomes (signal_min,
        ' signal_min).
        HART_PROFILE_CONFIG.config_input_float(0) = signal_min
        HART_PROFILE_CONFIG.config_input_float(1) = signal_max
        HART_PROFILE_CONFIG.config_input_float(2) = signal_min
        HART_PROFILE_CONFIG.config_input_float(3) = signal_max


        ' loading is raised so that setting segments.Value does not run that control's change
        ' handling.
        loading = True
        HART_PROFILE_CONFIG.config_input_byte(2) = 4
        segments.Value = 4
        loading = False

        input_range = user_in_high - user_in_low
        output_range = user_out_high - user_out_low
        ' Cannot divide by zero here, because equal inputs have already exited. A gradient of
        ' zero, when both outputs are equal, would make the two reverse calculations below divide
        ' by zero if they were reached.
        gradient = (user_out_high - user_out_low) / (user_in_high - user_in_low)


        Dim Temp1 As Decimal
        Dim Temp2 As Decimal
        Dim end_point1 As Decimal
        Dim end_point2 As Decimal


        ' The low end point is the line extended to signal_min. If it falls to -9999 or below, the
        ' output is pinned to -9999 and the input is solved back from the line.
        Temp1 = ((signal_min - user_in_low) * gradient) + user_out_low
        If Temp1 > -9999 Then
            end_point1 = Temp1
            Temp2 = signal_min
        Else
            end_point1 = -9999
            Temp2 = ((-9999 - user_out_low) / gradient) + user_in_low
        End If

        ' The high end point follows the same rule against 99999. For example, input 0 to 1 mapped
        ' to 0 to 10000 gives a gradient of 10000. With signal_max 20, the line gives 200000, so
        ' end_point2 is pinned to 99999 and temp becomes 99999 / 10000 + 0 = 9.9999.
        Temp1 = ((signal_max - user_in_low) * gradient) + user_out_low
        If Temp1 < 99999 Then
            end_point2 = Temp1
            temp = signal_max
        Else
            end_point2 = 99999
            temp = ((99999 - user_out_low) / gradient) + user_in_low
        End If

        ' fp holds (input, output) pairs in order: the low end, user low, user high and high end.
        ' This gives points 0 to 3 of the four-segment profile.
        HART_PROFILE_CONFIG.fp(0) = Temp2
        HART_PROFILE_CONFIG.fp(1) = end_point1

        HART_PROFILE_CONFIG.fp(2) = user_in_low
        HART_PROFILE_CONFIG.fp(3) = user_out_low

        HART_PROFILE_CONFIG.fp(4) = user_in_high
        HART_PROFILE_CONFIG.fp(5) = user_out_high
        HART_PROFILE_CONFIG.fp(6) = temp
        HART_PROFILE_CONFIG.fp(7) = end_point2

        ' Fills the 18 remaining pairs, fp(8) to fp(43), with the same filler point. This keeps
        ' fp(44) to fp(47) holding the raw user values.
        For Step_Renamed As Byte = 8 To 42 Step 2
            HART_PROFILE_CONFIG.fp(Step_Renamed) = HART_PROFILE_CONFIG.config_input_float(0)
            HART_PROFILE_CONFIG.fp(Step_Renamed + 1) = HART_PROFILE_CONFIG.config_input_float(2)
        Next

        HART_PROFILE_CONFIG.title = ""
        HART_PROFILE_CONFIG.config_input_byte(0) = 0


        HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value


        ' get_PV_units is expected to set PV_units, which is then copied into the profile and
        ' shown on the label.
        get_PV_units()
        HART_PROFILE_CONFIG.units = PV_units

        lblPVUnits.Text = PV_units

        HART_PROFILE_CONFIG.config_input_byte(2) = 4
        ' The units index is stored as a byte, so it depends on CboPVUnits having a selection.
        ' SelectedItem.ToString below also needs that selection, or it throws.
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        lblPV_Out_Range_Units.Text = PV_units

        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString
        LabelRangeHeader.Text = "Range " & CboPVUnits.SelectedItem.ToString

        ' Refreshes the threshold controls and message boxes so they match the new profile, and
        ' then forces one final sort.
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Sections()
        SortRangedValues(1)
    End Sub

    Private Sub CheckBoxNamur43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxNamur43.CheckedChanged
        If loading Then Exit Sub
        ' hart_int(10) holds the checkbox state as 1 for checked and 0 for unchecked. The loading
        ' guard stops form setup from changing it.
        If (CheckBoxNamur43.Checked = True) Then
            hart_int(10) = 1
        Else
            hart_int(10) = 0
        End If
    End Sub

    Private Sub mADisplay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles mADisplay.SelectedIndexChanged
        If loading Then Exit Sub
        ' hart_int(13) holds the raw combo index for the mA display setting.
        hart_int(13) = mADisplay.SelectedIndex
    End Sub

    ''' <summary>
    ''' Spreads seven threshold points evenly from hart_float(10) to hart_float(11) in six equal
    ''' steps, then pushes them into the controls. For example, 0 and 60 give 0, 10, 20, 30, 40, 50
    ''' and 60. When hart_float(11) is below hart_float(10), the points descend. SortRangedValues
    ''' later reorders them in the controls.
    ''' </summary>
    Private Sub load_display_message_floats()
        Dim range_high As Decimal = hart_device_block_comms.hart_float(10)
        Dim user_in_low As Decimal = hart_device_block_comms.hart_float(11)

        ' Despite the variable names, range_high is the first point and user_in_low is the last
        ' point, and Input_Range is last minus first.
        Dim Input_Range As Decimal = user_in_low - range_high


        VALNOTRA320_display.display_message_float(0) = range_high
        VALNOTRA320_display.display_message_float(1) = range_high + (Input_Range / 6)
        VALNOTRA320_display.display_message_float(2) = VALNOTRA320_display.display_message_float(1) + (Input_Range / 6)
        VALNOTRA320_display.display_message_float(3) = VALNOTRA320_display.display_message_float(2) + (Input_Range / 6)
        VALNOTRA320_display.display_message_float(4) = VALNOTRA320_display.display_message_float(3) + (Input_Range / 6)
        VALNOTRA320_display.display_message_float(5) = VALNOTRA320_display.display_message_float(4) + (Input_Range / 6)
        ' The last point is set directly rather than by adding one more step, so it equals
        ' hart_float(11) exactly.
        VALNOTRA320_display.display_message_float(6) = user_in_low

        InputRangedValuesFromSensor()

    End Sub

End Class
