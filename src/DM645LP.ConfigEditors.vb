' Seeds a default device configuration record in DeviceData, shows it in two views (read-only
' labels and editable controls), starts a 1 ms background timer that services serial parsing, and
' sends a first start command to the device. A shared loading flag stops the controls' change
' handlers from acting while code is setting those controls itself. The display-range routines
' turn the decimal-place index (config_byte_3) into limits, step size and precision for the
' ProfileOutLo/ProfileOutHi up/down controls. write_editor_to_config reads the controls back into
' DeviceData, forces fixed values into the fields the editor does not expose, and passes the
' custom units text through Clean_string.
Imports System.IO
Imports System.IO.Ports

Partial Public Class DM645LP
    Inherits System.Windows.Forms.Form

    Private Sub DM645LP_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PanelCal.Visible = False
        Timer1.Enabled = True
        comm_port_connected = False

        ' The Calibration control is shown only when CALIBRATION_ON is set; the calibration panel
        ' itself always starts hidden.
        If Not CALIBRATION_ON Then

            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        ' load a new serial port class
        serialPort1 = New System.IO.Ports.SerialPort

        ' ReDim with an upper bound of 500 gives 501 elements (0 to 500); ui8CurrentMode gets 6
        ' elements (0 to 5), of which the start command below sends the first 3.
        ReDim ui8TxPacket(500)
        ReDim ui8CurrentMode(5)

        'setup default config data configuration file again

        DeviceData.ID = 0
        DeviceData.Tag_No = Nothing
        DeviceData.web_address = Nothing
        DeviceData.password_byte_0 = 0
        DeviceData.password_byte_1 = 0
        DeviceData.password_byte_2 = 0
        DeviceData.password_byte_3 = 0
        ' Defaults: config_byte_3 = 3 selects three decimal places in the range tables, and
        ' config_byte_4 = 3 falls into the else branch of both unit views, so every units panel
        ' starts hidden and the read view shows "off".
        DeviceData.model = CType(50, Byte)
        DeviceData.var = CType(0, Byte)
        DeviceData.sensor = CType(0, Byte)
        DeviceData.config_byte_3 = CType(3, Byte)
        DeviceData.config_byte_4 = CType(3, Byte)
        DeviceData.config_byte_5 = CType(0, Byte)
        DeviceData.config_byte_6 = CType(0, Byte)
        DeviceData.config_byte_7 = CType(0, Byte)
        DeviceData.config_byte_8 = CType(0, Byte)
        DeviceData.config_byte_9 = CType(0, Byte)
        DeviceData.config_byte_10 = CType(0, Byte)
        DeviceData.config_byte_11 = CType(0, Byte)
        DeviceData.config_byte_12 = CType(0, Byte)
        DeviceData.config_byte_13 = CType(0, Byte)
        DeviceData.config_byte_14 = CType(0, Byte)
        DeviceData.config_byte_15 = CType(0, Byte)
        DeviceData.config_int_0 = CType(0, Long)
        DeviceData.config_int_1 = CType(0, Long)
        DeviceData.config_int_2 = CType(0, Long)
        DeviceData.config_int_3 = CType(0, Long)
        DeviceData.config_int_4 = CType(0, Long)
        DeviceData.config_int_5 = CType(0, Long)
        DeviceData.config_int_6 = CType(0, Long)
        DeviceData.config_int_7 = CType(0, Long)
        ' The low and high range defaults are 4 and 20; cal_float_0 and cal_float_1 below get the
        ' same pair.
        DeviceData.config_float_0 = CType(4, Decimal)
        DeviceData.config_float_1 = CType(20, Decimal)
        DeviceData.config_float_2 = CType(0, Decimal)
        DeviceData.config_float_3 = CType(0, Decimal)
        DeviceData.config_float_4 = CType(0, Decimal)
        DeviceData.config_float_5 = CType(0, Decimal)
        DeviceData.config_float_6 = CType(0, Decimal)
        DeviceData.config_float_7 = CType(0, Decimal)
        DeviceData.config_float_8 = CType(0, Decimal)
        DeviceData.config_float_9 = CType(0, Decimal)
        DeviceData.config_float_10 = CType(0, Decimal)
        DeviceData.config_float_11 = CType(0, Decimal)
        DeviceData.config_float_12 = CType(0, Decimal)
        DeviceData.config_float_13 = CType(0, Decimal)
        DeviceData.config_string_1 = Nothing
        DeviceData.config_string_2 = Nothing
        DeviceData.sync_time = New SMART_DISPLAY_LOG_TIME_FORMAT()
        DeviceData.max_log_time = New SMART_DISPLAY_LOG_TIME_FORMAT()
        DeviceData.min_log_time = New SMART_DISPLAY_LOG_TIME_FORMAT()
        DeviceData.cal_float_0 = CType(4, Decimal)
        DeviceData.cal_float_1 = CType(20, Decimal)
        DeviceData.cal_float_2 = CType(0, Decimal)
        DeviceData.cal_float_3 = CType(0, Decimal)
        DeviceData.cal_float_4 = CType(0, Decimal)
        DeviceData.cal_float_5 = CType(0, Decimal)
        DeviceData.cal_float_6 = CType(0, Decimal)
        DeviceData.cal_float_7 = CType(0, Decimal)
        DeviceData.process_float_0 = CType(0, Decimal)
        DeviceData.process_float_1 = CType(0, Decimal)
        DeviceData.process_float_2 = CType(0, Decimal)
        DeviceData.process_float_3 = CType(0, Decimal)
        DeviceData.process_float_4 = CType(0, Decimal)
        DeviceData.process_float_5 = CType(0, Decimal)
        DeviceData.process_float_6 = CType(0, Decimal)
        DeviceData.process_float_7 = CType(0, Decimal)

        ' Both editor writers return at once if loading is True. The read view is filled first,
        ' and the write view then copies the same values into the combo boxes and up/down
        ' controls.
        write_config_to_read_editor()
        write_config_to_write_editor()


        ' At 1 ms the interval is shorter than Windows Forms timers can actually fire, so the tick
        ' runs as often as the message loop allows. Setting Enabled = True already starts the
        ' timer, so the extra Start call has no further effect.
        timerBackground = New Timer()
        timerBackground.Interval = 1
        timerBackground.Enabled = True
        timerBackground.Start()
        NFC_elapse.Start()

        ' need to send a first message to get the communication going

        ui8CurrentMode(0) = 255
        ui8CurrentMode(1) = 7
        ui8CurrentMode(2) = 15
        ' The length argument 3 sends only ui8CurrentMode(0) to (2) with the start command.
        SendCommand(ui8CurrentMode, eNFCHostCommands.RW_START_CMD, 3)

    End Sub

    ' command to service the serial commands

    Private Sub timerBackground_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBackground.Tick
        ' The timer is stopped while parseSerialCommand runs and restarted afterwards, so a slow
        ' parse cannot let another tick re-enter it.
        timerBackground.Stop()
        parseSerialCommand()
        timerBackground.Start()

        ' decrement the timeout counter
        If timeOutCounter > 0 Then
            timeOutCounter -= 1
        ElseIf timeOutCounter = 0 Then
            timeOutCounter = -1

        End If

        ' now service the front end commands
        If fw_version_flag = True And gui_connect_flag = False Then

        ElseIf fw_version_flag = True And gui_connect_flag = True Then


        End If
    End Sub

    Public Sub open_form()

    End Sub


    ''' <summary>
    ''' Changing the decimal places from the UI resets both range values (see
    ''' initialise_display_range). When code sets this combo, loading is True and the reset is
    ''' skipped.
    ''' </summary>
    Private Sub cboDecimalPlaces_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDecimalPlaces.SelectedIndexChanged
        If loading = False Then
            DeviceData.config_byte_3 = CType(cboDecimalPlaces.SelectedIndex, Byte)
            initialise_display_range()
        End If
    End Sub

    ''' <summary>
    ''' Unlike set_display_range, this also resets the range: low becomes 0 and high becomes the
    ''' default for the chosen precision, in both the controls and config_float_0/1. For example,
    ''' index 2 gives limits of -9000 to 9000, a step of 0.01, low 0 and high 1000.
    ''' </summary>
    Private Sub initialise_display_range()
        loading = True

        ' Each index n from 0 to 4 sets limits of ±9 × 10^(5−n), a default of 10^(5−n), and n
        ' decimal places with a step of 10^−n; any value of 5 or more falls to Case Else.
        Select Case DeviceData.config_byte_3
            Case 0
                DisplayRange.Text = "Display Full range (-999999 to 999999)"
                min_display_value = -900000
                max_display_value = 900000
                display_default = 100000

                ProfileOutLo.DecimalPlaces = 0
                ProfileOutLo.Increment = 1
                ProfileOutHi.DecimalPlaces = 0
                ProfileOutHi.Increment = 1
            Case 1
                DisplayRange.Text = "Display Full range (-99999.9 to 99999.9)"
                min_display_value = -90000
                max_display_value = 90000
                display_default = 10000

                ProfileOutLo.DecimalPlaces = 1
                ProfileOutLo.Increment = 0.1D
                ProfileOutHi.DecimalPlaces = 1
                ProfileOutHi.Increment = 0.1D
            Case 2
                DisplayRange.Text = "Display Full range (-9999.99 to 9999.99)"
                min_display_value = -9000
                max_display_value = 9000
                display_default = 1000
                ProfileOutLo.DecimalPlaces = 2
                ProfileOutLo.Increment = 0.01D
                ProfileOutHi.DecimalPlaces = 2
                ProfileOutHi.Increment = 0.01D
            Case 3
                DisplayRange.Text = "Display Full range (-999.999 to 999.999)"
                min_display_value = -900
                max_display_value = 900
                display_default = 100
                ProfileOutLo.DecimalPlaces = 3
                ProfileOutLo.Increment = 0.001D
                ProfileOutHi.DecimalPlaces = 3
                ProfileOutHi.Increment = 0.001D

            Case 4
                DisplayRange.Text = "Display Full range (-99.9999 to 99.9999)"
                min_display_value = -90
                max_display_value = 90
                display_default = 10
                ProfileOutLo.DecimalPlaces = 4
                ProfileOutLo.Increment = 0.0001D
                ProfileOutHi.DecimalPlaces = 4
                ProfileOutHi.Increment = 0.0001D
            Case Else
                DisplayRange.Text = "Display Full range (-9.99999 to 9.99999)"
                min_display_value = -9
                max_display_value = 9
                display_default = 1
                ProfileOutLo.DecimalPlaces = 5
                ProfileOutLo.Increment = 0.00001D
                ProfileOutHi.DecimalPlaces = 5
                ProfileOutHi.Increment = 0.00001D
        End Select


        ' Both values are zeroed before the limits change. Every table entry has a negative
        ' minimum and a positive maximum, so 0 is always inside, and setting a NumericUpDown Value
        ' outside its limits throws ArgumentOutOfRangeException.
        ProfileOutLo.Value = 0
        ProfileOutHi.Value = 0
        ProfileOutLo.Minimum = min_display_value
        ProfileOutLo.Maximum = max_display_value
        ProfileOutHi.Minimum = min_display_value
        ProfileOutHi.Maximum = max_display_value
        ProfileOutLo.Value = 0
        DeviceData.config_float_0 = 0
        ' display_default is always inside the new maximum (for example, 100 against 900), so this
        ' assignment cannot fall out of range.
        ProfileOutHi.Value = display_default
        DeviceData.config_float_1 = display_default
        loading = False
    End Sub

    ''' <summary>
    ''' This applies the same precision table as initialise_display_range but leaves the current
    ''' values alone. If a value falls outside the new limits, the NumericUpDown Minimum/Maximum
    ''' setters pull it back to the nearest limit.
    ''' </summary>
    Private Sub set_display_range()
        loading = True

        Select Case DeviceData.config_byte_3
            Case 0
                DisplayRange.Text = "Display Full range (-999999 to 999999)"
                min_display_value = -900000
                max_display_value = 900000
                display_default = 100000
                ProfileOutLo.DecimalPlaces = 0
                ProfileOutLo.Increment = 1
                ProfileOutHi.DecimalPlaces = 0
                ProfileOutHi.Increment = 1
            Case 1
                DisplayRange.Text = "Display Full range (-99999.9 to 99999.9)"
                min_display_value = -90000
                max_display_value = 90000
                display_default = 10000
                ProfileOutLo.DecimalPlaces = 1
                ProfileOutLo.Increment = 0.1D
                ProfileOutHi.DecimalPlaces = 1
                ProfileOutHi.Increment = 0.1D
            Case 2
                DisplayRange.Text = "Display Full range (-9999.99 to 9999.99)"
                min_display_value = -9000
                max_display_value = 9000
                display_default = 1000
                ProfileOutLo.DecimalPlaces = 2
                ProfileOutLo.Increment = 0.01D
                ProfileOutHi.DecimalPlaces = 2
                ProfileOutHi.Increment = 0.01D
            Case 3
                DisplayRange.Text = "Display Full range (-999.999 to 999.999)"
                min_display_value = -900
                max_display_value = 900
                display_default = 100
                ProfileOutLo.DecimalPlaces = 3
                ProfileOutLo.Increment = 0.001D
                ProfileOutHi.DecimalPlaces = 3
                ProfileOutHi.Increment = 0.001D
            Case 4
                DisplayRange.Text = "Display Full range (-99.9999 to 99.9999)"
                min_display_value = -90
                max_display_value = 90
                display_default = 10
                ProfileOutLo.DecimalPlaces = 4
                ProfileOutLo.Increment = 0.0001D
                ProfileOutHi.DecimalPlaces = 4
                ProfileOutHi.Increment = 0.0001D
            Case Else
                DisplayRange.Text = "Display Full range (-9.99999 to 9.99999)"
                min_display_value = -9
                max_display_value = 9
                display_default = 1
                ProfileOutLo.DecimalPlaces = 5
                ProfileOutLo.Increment = 0.00001D
                ProfileOutHi.DecimalPlaces = 5
                ProfileOutHi.Increment = 0.00001D
        End Select
        ' This clears loading even when the caller had set it. When write_config_to_write_editor
        ' calls this, the controls it sets afterwards fire their change handlers with loading
        ' False, and its call to set_units depends on that, since set_units does nothing while
        ' loading is True.
        loading = False
    End Sub

    Private Sub CBOSelectUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOSelectUnits.SelectedIndexChanged
        If loading = False Then
            set_units()
        End If
    End Sub


    ''' <summary>
    ''' Index 0 shows the fixed-units panel, 1 the string-units panel and 2 the custom-units panel.
    ''' Any other index, including -1 when nothing is selected, hides all three.
    ''' </summary>
    Private Sub set_units()
        If loading = False Then
            If CBOSelectUnits.SelectedIndex = 0 Then
                PanelCustomUnits.Visible = False
                PanelFixedUnits.Visible = True
                PanelStringUnits.Visible = False
            ElseIf CBOSelectUnits.SelectedIndex = 1 Then
                PanelCustomUnits.Visible = False
                PanelFixedUnits.Visible = False
                PanelStringUnits.Visible = True
            ElseIf CBOSelectUnits.SelectedIndex = 2 Then
                PanelCustomUnits.Visible = True
                PanelFixedUnits.Visible = False
                PanelStringUnits.Visible = False
            Else
                PanelCustomUnits.Visible = False
                PanelFixedUnits.Visible = False
                PanelStringUnits.Visible = False
            End If
        End If
    End Sub

    ' this function will clean crap out of strings that are copied into custom units.
    ' allowing a to zero characters from space to # to be removed
    Private Sub TextBoxCustomUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCustomUnits.TextChanged
        If loading = False Then

            ' Each accepted edit stores the cleaned text in config_string_2, but the text box
            ' itself keeps what was typed.
            DeviceData.config_string_2 = Clean_string(TextBoxCustomUnits.Text)
        End If
    End Sub

    ''' <summary>
    ''' Each listed character code is replaced by a space, so the result has the same length as the
    ''' input. Letters, digits, the space and codes 58 to 64 survive. For example, "m/s#" becomes "m
    ''' s ", and "%" (code 37) becomes a space. Calling Replace on a Nothing argument throws
    ''' NullReferenceException.
    ''' </summary>
    Public Function Clean_string(ByVal s As String) As String
        Dim temp_string As String
        Dim i As Integer

        temp_string = s
        ' clear all values befroe space
        For i = 0 To 31
            temp_string = temp_string.Replace(Chr(i), " ")

        Next

        ' clear all bad characters
        For i = 33 To 47
            temp_string = temp_string.Replace(Chr(i), " ")

        Next
        ' clear all bad characters
        For i = 14 To 31
            temp_string = temp_string.Replace(Chr(i), " ")

        Next
        ' clear all bad characters
        For i = 91 To 96
            temp_string = temp_string.Replace(Chr(i), " ")

        Next
        ' clear all bad characters
        For i = 123 To 255
            ' Codes above 127 come from Chr, which maps them through the current ANSI code page,
            ' so the characters removed here depend on that code page.
            temp_string = temp_string.Replace(Chr(i), " ")

        Next


        Return temp_string

    End Function


    ''' <summary>
    ''' Fills the read-only labels from DeviceData. Only the maths-function, decimal-place,
    ''' units-type, range and fixed-unit parts sit inside the loading check; the string-unit and
    ''' filter labels below are updated regardless.
    ''' </summary>
    Private Sub write_config_to_read_editor()
        Dim temp_string As String = Nothing
        If loading = False Then
            ' handle the table display

            If CType(DeviceData.config_byte_8, Integer) = 1 Then
                ReadMathsFunction.Text = "^(1/2)"
            ElseIf CType(DeviceData.config_byte_8, Integer) = 2 Then
                ReadMathsFunction.Text = "^(1/3)"
            ElseIf CType(DeviceData.config_byte_8, Integer) = 3 Then
                ReadMathsFunction.Text = "^(3/2)"
            ElseIf CType(DeviceData.config_byte_8, Integer) = 4 Then
                ReadMathsFunction.Text = "^(5/2)"
            ElseIf CType(DeviceData.config_byte_8, Integer) = 5 Then
                ReadMathsFunction.Text = "^2"
            ElseIf CType(DeviceData.config_byte_8, Integer) = 6 Then
                ReadMathsFunction.Text = "^3"
            Else
                ReadMathsFunction.Text = "Off"
            End If

            ' The label shows the digit layout for config_byte_3; values of 5 and above share the
            ' five-decimal pattern.
            If CType(DeviceData.config_byte_3, Integer) = 0 Then
                ReadDP.Text = "000000"

            ElseIf CType(DeviceData.config_byte_3, Integer) = 1 Then
                ReadDP.Text = "00000.0"

            ElseIf CType(DeviceData.config_byte_3, Integer) = 2 Then
                ReadDP.Text = "0000.00"

            ElseIf CType(DeviceData.config_byte_3, Integer) = 3 Then
                ReadDP.Text = "000.000"

            ElseIf CType(DeviceData.config_byte_3, Integer) = 4 Then
                ReadDP.Text = "00.0000"
            Else
                ReadDP.Text = "0.00000"
            End If

            If CType(DeviceData.config_byte_4, Integer) = 0 Then
                ReadUnits.Text = "Fixed"
                PanelReadCustomUnits.Visible = False
                PanelReadFixedUnits.Visible = True
                PanelReadStringUnits.Visible = False
            ElseIf CType(DeviceData.config_byte_4, Integer) = 1 Then
                ReadUnits.Text = "String"
                PanelReadCustomUnits.Visible = False
                PanelReadFixedUnits.Visible = False
                PanelReadStringUnits.Visible = True
            ElseIf CType(DeviceData.config_byte_4, Integer) = 2 Then
                ReadUnits.Text = "Custom"
                PanelReadCustomUnits.Visible = True
                PanelReadFixedUnits.Visible = False
                PanelReadStringUnits.Visible = False
            Else
                ReadUnits.Text = "off"
                PanelReadCustomUnits.Visible = False
                PanelReadFixedUnits.Visible = False
                PanelReadStringUnits.Visible = False
            End If


            ' The "###0.0" format always shows one decimal place, rounding if needed: 20 shows as
            ' "20.0" and 12.345 as "12.3", whatever precision config_byte_3 selects.
            ReadLowRange.Text = Format(DeviceData.config_float_0, "###0.0")
            ReadHighRange.Text = Format(DeviceData.config_float_1, "###0.0")
            ' Assigning Nothing to a TextBox's Text leaves it empty. While loading is False, this
            ' assignment also fires TextBoxCustomUnits_TextChanged, which writes the cleaned text
            ' back into config_string_2.
            TextBoxCustomUnits.Text = DeviceData.config_string_2
            ReadCustomUnits.Text = DeviceData.config_string_2

            ' Values above 30 match no branch, so temp_string stays Nothing and the fixed-units
            ' label is cleared. Codes 1 and 4 both show "°F".
            If CType(DeviceData.config_byte_6, Integer) = 0 Then
                temp_string = "°C"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 1 Then
                temp_string = "°F"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 2 Then
                temp_string = "°R"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 3 Then
                temp_string = "K"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 4 Then
                temp_string = "°F"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 5 Then
                temp_string = "B"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 6 Then
                temp_string = "C"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 7 Then
                temp_string = "D"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 8 Then
                temp_string = "E"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 9 Then
                temp_string = "F"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 10 Then
                temp_string = "G"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 11 Then
                temp_string = "H"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 12 Then
                temp_string = "I"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 13 Then
                temp_string = "J"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 14 Then
                temp_string = "K"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 15 Then
                temp_string = "L"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 16 Then
                temp_string = "M"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 17 Then
                temp_string = "N"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 18 Then
                temp_string = "O"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 19 Then
                temp_string = "P"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 20 Then
                temp_string = "Q"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 21 Then
                temp_string = "R"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 22 Then
                temp_string = "S"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 23 Then
                temp_string = "T"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 24 Then
                temp_string = "U"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 25 Then
                temp_string = "V"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 26 Then
                temp_string = "W"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 27 Then
                temp_string = "X"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 28 Then
                temp_string = "Y"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 29 Then
                temp_string = "Z"
            ElseIf CType(DeviceData.config_byte_6, Integer) = 30 Then
                temp_string = "%"
            End If
            ReadFixedUnits.Text = temp_string
        End If

        ' A value above 24 matches no branch, so this label keeps whatever text it had before.
        If CType(DeviceData.config_byte_5, Integer) = 0 Then
            ReadStringUnits.Text = "P.S.I."

        ElseIf CType(DeviceData.config_byte_5, Integer) = 1 Then
            ReadStringUnits.Text = "BAR"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 2 Then
            ReadStringUnits.Text = "mBAR"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 3 Then
            ReadStringUnits.Text = "INH2"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 4 Then
            ReadStringUnits.Text = "INHG"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 5 Then
            ReadStringUnits.Text = "mmH2O"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 6 Then
            ReadStringUnits.Text = "mmHG"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 7 Then
            ReadStringUnits.Text = "Pa"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 8 Then
            ReadStringUnits.Text = "KPa"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 9 Then
            ReadStringUnits.Text = "torr"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 10 Then
            ReadStringUnits.Text = "ATM"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 11 Then
            ReadStringUnits.Text = "GAL/s"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 12 Then
            ReadStringUnits.Text = "GAL/m"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 13 Then
            ReadStringUnits.Text = "GAL/H"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 14 Then
            ReadStringUnits.Text = "L/min"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 15 Then
            ReadStringUnits.Text = "L/sec"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 16 Then
            ReadStringUnits.Text = "L/hr"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 17 Then
            ReadStringUnits.Text = "mA"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 18 Then
            ReadStringUnits.Text = "A"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 19 Then
            ReadStringUnits.Text = "mm"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 20 Then
            ReadStringUnits.Text = "cm"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 21 Then
            ReadStringUnits.Text = "M"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 22 Then
            ReadStringUnits.Text = "in"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 23 Then
            ReadStringUnits.Text = "ft"
        ElseIf CType(DeviceData.config_byte_5, Integer) = 24 Then
            ReadStringUnits.Text = "LUX"

        End If

        ' Both 0 and any value above 2 show "Off".
        If CType(DeviceData.config_byte_9, Integer) = 0 Then
            ReadFilter.Text = "Off"
        ElseIf CType(DeviceData.config_byte_9, Integer) = 1 Then
            ReadFilter.Text = "2 Second"
        ElseIf CType(DeviceData.config_byte_9, Integer) = 2 Then
            ReadFilter.Text = "10 Second"
        Else
            ReadFilter.Text = "Off"
        End If
    End Sub

    ''' <summary>
    ''' loading is set first so the decimal-places handler does not run initialise_display_range,
    ''' which would overwrite config_float_0/1 before they are copied below. Each stored byte must
    ''' be a valid item index for its combo box, or the SelectedIndex assignment throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub write_config_to_write_editor()
        If loading = False Then
            loading = True
            CboMathsFunction.SelectedIndex = DeviceData.config_byte_8

            cboDecimalPlaces.SelectedIndex = DeviceData.config_byte_3
            ' Limits are set before ProfileOutLo/Hi receive their stored values. A config_float_0
            ' or config_float_1 outside the limits for the stored precision makes the Value
            ' assignment throw ArgumentOutOfRangeException.
            set_display_range()

            CBOSelectUnits.SelectedIndex = DeviceData.config_byte_4
            set_units()

            CBOStringUnits.SelectedIndex = DeviceData.config_byte_5
            CBOSelectFixedUnits.SelectedIndex = DeviceData.config_byte_6

            ProfileOutLo.Value = DeviceData.config_float_0
            ProfileOutHi.Value = DeviceData.config_float_1

            TextBoxCustomUnits.Text = DeviceData.config_string_2
            CboFilter.SelectedIndex = DeviceData.config_byte_9
            loading = False
        End If
    End Sub

    Private Sub ButtonUpdatWritePanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdatWritePanel.Click
        ' This overwrites the editable controls with the current DeviceData values, replacing any
        ' edits not yet copied back with write_editor_to_config.
        write_config_to_write_editor()
    End Sub

    ''' <summary>
    ''' Copies the editable controls back into DeviceData and fixes sensor, model, var and every
    ''' field the editor does not expose. A combo with no selection has SelectedIndex -1, and the
    ''' checked conversion CType(-1, Byte) throws OverflowException.
    ''' </summary>
    Private Sub write_editor_to_config()
        If loading = False Then
            DeviceData.sensor = 0 'sensor
            DeviceData.model = 50 'model
            DeviceData.var = 0 'var

            DeviceData.config_byte_3 = CType(cboDecimalPlaces.SelectedIndex, Byte) ' DP

            DeviceData.config_byte_4 = CType(CBOSelectUnits.SelectedIndex, Byte) 'Fixed / string / custom

            DeviceData.config_byte_5 = CType(CBOStringUnits.SelectedIndex, Byte) ' string Units
            DeviceData.config_byte_6 = CType(CBOSelectFixedUnits.SelectedIndex, Byte) 'fixed units


            DeviceData.config_byte_7 = CType(0, Byte)
            DeviceData.config_byte_8 = CType(CboMathsFunction.SelectedIndex, Byte) '^X
            DeviceData.config_byte_9 = CType(CboFilter.SelectedIndex, Byte) ' filter


            DeviceData.config_byte_10 = CType(0, Byte)
            DeviceData.config_byte_11 = CType(0, Byte)
            DeviceData.config_byte_12 = CType(0, Byte)
            DeviceData.config_byte_13 = CType(0, Byte)
            DeviceData.config_byte_14 = CType(0, Byte)
            DeviceData.config_byte_15 = CType(0, Byte)
            ' config_int_0 is written as 20 here, whereas the load-time default is 0.
            DeviceData.config_int_0 = CType(20, Long)
            DeviceData.config_int_1 = CType(0, Long)
            DeviceData.config_int_2 = CType(0, Long)
            DeviceData.config_int_3 = CType(0, Long)
            DeviceData.config_int_4 = CType(0, Long)
            DeviceData.config_int_5 = CType(0, Long)
            DeviceData.config_int_6 = CType(0, Long)
            DeviceData.config_int_7 = CType(0, Long)
            DeviceData.config_float_0 = ProfileOutLo.Value
            DeviceData.config_float_1 = ProfileOutHi.Value
            DeviceData.config_float_2 = CType(0, Decimal)
            DeviceData.config_float_3 = CType(0, Decimal)
            DeviceData.config_float_4 = CType(0, Decimal)
            DeviceData.config_float_5 = CType(0, Decimal)
            DeviceData.config_float_6 = CType(0, Decimal)
            DeviceData.config_float_7 = CType(0, Decimal)
            DeviceData.config_float_8 = CType(0, Decimal)
            DeviceData.config_float_9 = CType(0, Decimal)
            DeviceData.config_float_10 = CType(0, Decimal)
            DeviceData.config_float_11 = CType(0, Decimal)
            DeviceData.config_float_12 = CType(0, Decimal)
            DeviceData.config_float_13 = CType(0, Decimal)
            ' The stored custom units go through the same cleaning as live edits, so text set
            ' while loading was True is cleaned here too.
            DeviceData.config_string_2 = Clean_string(TextBoxCustomUnits.Text)
        End If
    End Sub


End Class
