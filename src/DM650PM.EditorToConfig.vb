' Moves a DM650PM setup between the form's editor controls and the shared DM600_config structure.
' write_editor_into_DM650PM_config reads controls into DM600_config's int, floats, fp and message
' arrays. DefaultToEditor fills DM600_config, DM6x0PM_CORRECTION and smart_display_tag_manifest
' with default values, refreshes ranges and grids, then calls write_DM650PM_config_to_editor to
' show them. The DataTable builders turn the display arrays into one-column tables for grid
' binding. The loading flag is shared by all of these and decides whether several writes and
' refreshes happen.
Imports System.Data.Odbc
Imports System.Windows.Forms.DataVisualization.Charting
Imports SysaRex.Smart_Display_comms
Imports System.ComponentModel

Partial Public Class DM650PM
    Inherits Form

#Region "write_DM600PM_config"

    ''' <summary>
    ''' Copies editor controls into DM600_config. It also switches panel visibility for preset
    ''' versus signal input, and it clears loading on exit. The result is assigned False just before
    ''' the return, so callers always get False.
    ''' </summary>
    Private Function write_editor_into_DM650PM_config() As Boolean

        Dim counter As Byte

        Dim input_correct As Boolean
        Dim counter_limit As Byte
        Dim byte_counter As Byte

        'writes the values in the DM600PM_config_editor to the DM600PM_config data structure

        'PROFILE

        DM600_config.int(0) = displayVariable.SelectedIndex

        ' Preset input shows only the preset panel. Otherwise the signal panel shows, and the
        ' correction panel follows UserCorrection. int(1) records the choice as 1 or 0.
        If PresetInput.Checked = True Then
            PanelPresetPressure.Visible = True
            PanelSignalSet.Visible = False
            PanelCorrect.Visible = False
            DM600_config.int(1) = 1
        Else
            PanelPresetPressure.Visible = False
            PanelSignalSet.Visible = True
            If UserCorrection.Checked = True Then
                PanelCorrect.Visible = True
            Else
                PanelCorrect.Visible = False
            End If
            DM600_config.int(1) = 0
        End If

        DM600_config.int(2) = cboSelectUnits.SelectedIndex
        DM600_config.int(3) = UpdateRate.SelectedIndex
        If AdvancedModeCheckBox.Checked = True Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If
        DM600_config.int(7) = cboRelay_Action.SelectedIndex

        DM600_config.int(8) = temperatureunits.SelectedIndex

        ' The correction flag int(9) is only written outside loading, so values read into the
        ' editor during a load are not overwritten from the checkbox.
        If loading = False Then
            If UserCorrection.Checked = True Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0
            End If
        End If

        ' This assignment runs from config to control: the combo box takes its index from int(10),
        ' and int(10) itself is left unchanged here.
        cboDecimalPlaces.SelectedIndex = DM600_config.int(10)

        ' int(11) is a bit field; only the bit with value 2 is touched. For example, 7 becomes 5
        ' when unchecked (7 And 253), and 5 becomes 7 when checked. All other bits keep their
        ' values.
        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(11) = DM600_config.int(11) Or 2
        Else
            DM600_config.int(11) = DM600_config.int(11) And 253L
        End If

        ' Maps the null-digit combo index to a stored code: 0 to 0, 1 to 7, 2 to 3, 3 to 1. Any
        ' other index, including -1 for no selection, leaves int(12) as it was.
        If ComboBoxNullDigits.SelectedIndex = 0 Then
            DM600_config.int(12) = 0
        ElseIf ComboBoxNullDigits.SelectedIndex = 1 Then
            DM600_config.int(12) = 7
        ElseIf ComboBoxNullDigits.SelectedIndex = 2 Then
            DM600_config.int(12) = 3
        ElseIf ComboBoxNullDigits.SelectedIndex = 3 Then
            DM600_config.int(12) = 1
        End If


        ' PadRight only pads, so a units string longer than 17 characters is stored at full length
        ' rather than cut.
        DM600_config.title = pressure_units_string.PadRight(17, " ")
        DM600_config.floats(0) = scale_min_BAR
        DM600_config.floats(1) = scale_max_BAR
        DM600_config.floats(2) = scale_min_PV
        DM600_config.floats(3) = scale_max_PV
        DM600_config.floats(4) = SetPoint.Value
        DM600_config.floats(5) = DeadBand.Value
        DM600_config.floats(6) = LowBand.Value
        DM600_config.floats(7) = HighBand.Value
        DM600_config.floats(15) = PresetValue.Value

        'set lower scale down on 0-5v, 0-10v, 4-20mA sensor
        DM600_config.config_input_byte(0) = 0

        'set segments for profile output active
        DM600_config.config_input_byte(1) = 0

        ' The segment count set here is also the number of profile grid rows read by the loop
        ' below.
        DM600_config.config_input_byte(2) = segments.Value

        If SetX_Y.Checked = True Then
            DM600_config.config_input_byte(3) = 1
        Else
            DM600_config.config_input_byte(3) = 0
        End If

        ' The whole profile slot range is cleared first, so points from a longer earlier profile
        ' do not survive. fp(45) and fp(46) are then set from the form.
        For counter = 0 To 47
            DM600_config.fp(counter) = 0
        Next

        DM600_config.fp(45) = force_scale_factor
        DM600_config.fp(46) = sq_m.Value

        byte_counter = 0


        ' Needs at least one segment: with zero, counter_limit would be -1, which a Byte cannot
        ' hold. The profile grid must also have at least that many rows.
        counter_limit = DM600_config.config_input_byte(2) - 1
        ' Points are stored as interleaved X,Y pairs. Row k goes to fp(2k) and fp(2k+1), so 4
        ' segments fill fp(0) to fp(7).
        For counter = 0 To counter_limit
            Dim X As Decimal = CDec(DataGridProfile.Rows(counter).Cells(0).Value)
            Dim Y As Decimal = CDec(DataGridProfile.Rows(counter).Cells(1).Value)
            DM600_config.fp(byte_counter) = X
            DM600_config.fp(byte_counter + 1) = Y
            byte_counter += 2
        Next

        'print_message

        DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        ' Only the seven thresholds 0 to 6 come from the editor; display_message_float(7) keeps
        ' its current value.
        DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        DM600_config.display_message_float(6) = NumericUpDownRange7.Value

        ' CheckState is converted implicitly. Unchecked gives False, while Checked and
        ' Indeterminate are both nonzero and give True.
        DM600_config.display_alert(0) = (CheckBoxAlert0.CheckState)
        DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        DM600_config.display_alert(7) = CheckBoxAlert7.CheckState

        ' SelectedItem is Nothing when a combo box has no selection, and calling ToString on it
        ' then throws. Every message combo box must therefore have an item selected.
        DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedItem.ToString
        DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedItem.ToString
        DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedItem.ToString
        DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedItem.ToString
        DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedItem.ToString
        DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedItem.ToString
        DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedItem.ToString
        DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedItem.ToString

        DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedItem.ToString
        DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedItem.ToString
        DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedItem.ToString
        DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedItem.ToString
        DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedItem.ToString
        DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedItem.ToString
        DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedItem.ToString
        DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedItem.ToString


        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex


        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        ' Messages are right-padded with spaces to 33 characters; longer text is kept at full
        ' length.
        DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " ")
        DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " ")
        DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " ")
        DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " ")
        DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " ")
        DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " ")
        DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " ")


        ' Sets the same two relay message entries, from the same controls, as the assignments
        ' above.
        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex 'A & B on messages are different because can assign the end of range messages to more than 1 output.
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        ' The relay title is padded to 10 characters, matching the width of the default "RELAY
        ' ".
        DM600_config.relay_A_title = Relay_title.Text.PadRight(10, " ")

        input_correct = False
        loading = False
        Return input_correct
    End Function

#End Region

#Region "DefaultToEditor"
    ''' <summary>
    ''' Resets the configuration to defaults and shows it in the editor. On Error Resume Next makes
    ''' any failing statement get skipped, so a partial reset can complete without an error being
    ''' reported.
    ''' </summary>
    Sub DefaultToEditor()

        'this loads the default config editor to the config editor screen

        Dim tempdir As New specialfolder

        Dim ErrorMessage As String
        Dim Counter As Byte

        On Error Resume Next

        ErrorMessage = Nothing

        Cursor = Cursors.WaitCursor


        loading = False


        ' Default profile of four X,Y points stored as pairs: (-0.05,-0.05), (0,0), (1,1),
        ' (1.05,1.05). This is the identity line with a small overrun at each end, and it matches
        ' the segment count of 4 set below.
        DM600_config.fp(0) = -0.05
        DM600_config.fp(1) = -0.05
        DM600_config.fp(2) = 0
        DM600_config.fp(3) = 0


        DM600_config.fp(4) = 1
        DM600_config.fp(5) = 1


        DM600_config.fp(6) = 1.05
        DM600_config.fp(7) = 1.05


        ' Zeros slots 8 to 43; fp(44) and fp(47) are not set by this routine.
        For Counter = 8 To 42 Step 2
            DM600_config.fp(Counter) = 0
            DM600_config.fp(Counter + 1) = 0
        Next

        ' These defaults are what the writer later replaces with force_scale_factor and
        ' sq_m.Value.
        DM600_config.fp(45) = 1.00
        DM600_config.fp(46) = 0.01

        DM600_config.title = "bar"
        DM600_config.units = "C"

        DM600_config.config_input_float(0) = -0.05
        DM600_config.config_input_float(1) = 1.05
        DM600_config.config_input_float(2) = -0.05
        DM600_config.config_input_float(3) = 1.05

        'DM6x0PM doesn't supppor correctiom
        DM600_config.config_input_byte(0) = 0

        DM600_config.config_input_byte(1) = 0

        ' Four segments, agreeing with the four profile points written into fp(0) to fp(7).
        DM600_config.config_input_byte(2) = 4

        DM600_config.config_input_byte(3) = 0


        ' Scale limits of 0 to 1. The writer maps floats(4) to floats(7) to SetPoint, DeadBand,
        ' LowBand and HighBand, so the defaults are a 0.5 set point, 0.1 dead band and a 0.4 to
        ' 0.6 band.
        DM600_config.floats(0) = 0
        DM600_config.floats(1) = 1
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 1


        DM600_config.floats(4) = 0.5
        DM600_config.floats(5) = 0.1
        DM600_config.floats(6) = 0.4
        DM600_config.floats(7) = 0.6

        DM600_config.floats(8) = 0
        DM600_config.floats(9) = 0

        DM600_config.floats(10) = 0
        DM600_config.floats(11) = 0

        DM600_config.floats(12) = 0
        DM600_config.floats(13) = 0

        DM600_config.floats(14) = 1
        DM600_config.floats(15) = 0


        ' Format returns text with three decimals, so floats(14)=1 gives "1.000". The transmitter
        ' range defaults to 0 to 1 from floats(13) and floats(14).
        TX_min_BAR = Format(DM600_config.floats(13), "###0.000")
        TX_max_BAR = Format(DM600_config.floats(14), "###0.000")

        scale_min_BAR = Format(DM600_config.floats(0), "###0.000")
        scale_max_BAR = Format(DM600_config.floats(1), "###0.000")
        scale_min_PV = Format(DM600_config.floats(2), "###0.000")
        scale_max_PV = Format(DM600_config.floats(3), "###0.000")


        ' The profile input and output ranges both span -0.05 to 1.05, the same as the first and
        ' last profile points.
        profile_min_PV = Format(DM600_config.config_input_float(0), "###0.000")
        profile_max_PV = Format(DM600_config.config_input_float(1), "###0.000")
        profile_out_min = Format(DM600_config.config_input_float(2), "###0.000")
        profile_out_max = Format(DM600_config.config_input_float(3), "###0.000")


        DM600_config.int(0) = 0
        DM600_config.int(1) = 0
        DM600_config.int(2) = 0
        DM600_config.int(3) = 0
        DM600_config.int(4) = 0
        DM600_config.int(5) = 0
        DM600_config.int(6) = 0
        DM600_config.int(7) = 0
        DM600_config.int(8) = 0
        DM600_config.int(9) = 0
        ' int(10) is the index the writer pushes into cboDecimalPlaces, so the decimal-places
        ' combo starts at index 1.
        DM600_config.int(10) = 1
        DM600_config.int(11) = 0
        DM600_config.int(12) = 0
        DM600_config.int(13) = 10
        DM600_config.int(14) = 0
        DM600_config.int(15) = 0

        Cursor = Cursors.Default

        'this is for the display color setup
        DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
        ' The seven thresholds run from the output minimum to the output maximum in steps of about
        ' 1/6: -0.05, 0.1667, 0.3334, 0.5, 0.6667, 0.8334, 1.05. Entry 7 repeats the maximum.
        DM600_config.display_message_float(1) = 0.1667
        DM600_config.display_message_float(2) = 0.3334
        DM600_config.display_message_float(3) = 0.5
        DM600_config.display_message_float(4) = 0.6667
        DM600_config.display_message_float(5) = 0.8334
        DM600_config.display_message_float(6) = DM600_config.config_input_float(3)
        DM600_config.display_message_float(7) = DM600_config.config_input_float(3)


        DM600_config.display_message(0) = "Custom Message 1               "
        DM600_config.display_message(1) = "Custom Message 2               "
        DM600_config.display_message(2) = "Custom Message 3               "
        DM600_config.display_message(3) = "Custom Message 4               "
        DM600_config.display_message(4) = "Custom Message 5               "
        DM600_config.display_message(5) = "Custom Message 6               "
        DM600_config.display_message(6) = "Custom Message 7               "

        DM600_config.display_temperature_on(0) = True
        DM600_config.display_temperature_on(1) = True
        DM600_config.display_temperature_on(2) = True
        DM600_config.display_temperature_on(3) = True
        DM600_config.display_temperature_on(4) = True
        DM600_config.display_temperature_on(5) = True
        DM600_config.display_temperature_on(6) = True
        DM600_config.display_temperature_on(7) = True

        DM600_config.display_alert(0) = False
        DM600_config.display_alert(1) = False
        DM600_config.display_alert(2) = False
        DM600_config.display_alert(3) = False
        DM600_config.display_alert(4) = False
        DM600_config.display_alert(5) = False
        DM600_config.display_alert(6) = False
        DM600_config.display_alert(7) = False

        DM600_config.display_messageA_on(0) = 0
        DM600_config.display_messageA_on(1) = 0
        DM600_config.display_messageA_on(2) = 0
        DM600_config.display_messageA_on(3) = 0
        DM600_config.display_messageA_on(4) = 0
        DM600_config.display_messageA_on(5) = 0
        DM600_config.display_messageA_on(6) = 0
        DM600_config.display_messageA_on(7) = 0

        DM600_config.display_messageB_on(0) = 0
        DM600_config.display_messageB_on(1) = 0
        DM600_config.display_messageB_on(2) = 0
        DM600_config.display_messageB_on(3) = 0
        DM600_config.display_messageB_on(4) = 0
        DM600_config.display_messageB_on(5) = 0
        DM600_config.display_messageB_on(6) = 0
        DM600_config.display_messageB_on(7) = 0

        'Relays

        DM600_config.relay_message_on_A(0) = 6
        ' The relay on and off entries default to indices 6 and 7; the writer fills these same
        ' slots from the relay combo boxes' SelectedIndex.
        DM600_config.relay_message_on_A(1) = 7

        'logging information
        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_rollover = 0
        smart_display_tag_manifest.Max_Logs = 5000
        smart_display_tag_manifest.delayed_start = 0

        DM600_config.relay_A_title = "RELAY     "

        ' Placeholder text stays in the tag manifest until real values are read from the device.
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"
        'default correction values

        DM6x0PM_CORRECTION.calibration_correction(0) = -0.05
        ' The default correction table holds the same four points as the default profile in fp(0)
        ' to fp(7), with the unused pairs zeroed.
        DM6x0PM_CORRECTION.calibration_correction(1) = -0.05
        DM6x0PM_CORRECTION.calibration_correction(2) = 0
        DM6x0PM_CORRECTION.calibration_correction(3) = 0
        DM6x0PM_CORRECTION.calibration_correction(4) = 1
        DM6x0PM_CORRECTION.calibration_correction(5) = 1
        DM6x0PM_CORRECTION.calibration_correction(6) = 1.05
        DM6x0PM_CORRECTION.calibration_correction(7) = 1.05

        DM6x0PM_CORRECTION.calibration_correction(8) = 0
        DM6x0PM_CORRECTION.calibration_correction(9) = 0
        DM6x0PM_CORRECTION.calibration_correction(10) = 0
        DM6x0PM_CORRECTION.calibration_correction(11) = 0
        DM6x0PM_CORRECTION.calibration_correction(12) = 0
        DM6x0PM_CORRECTION.calibration_correction(13) = 0

        DM6x0PM_CORRECTION.segments_correction = 2


        ' decimalChange is held True only while the range and sensor-range routines run, then
        ' cleared.
        decimalChange = True

        set_display_range() 'sets the limits for the units type
        InputRangedValuesFromSensor()
        decimalChange = False

        Draw_X_Y_Grid_Profile()

        Draw_X_Y_Grid1()

        ' loading was cleared at the start of this routine, so the editor is refreshed unless one
        ' of the calls above set it again.
        If loading = False Then
            write_DM650PM_config_to_editor()
        End If

    End Sub
#End Region

#Region "Display_messages"

    ''' <summary>
    ''' Loads the seven custom messages into their text boxes. It does nothing during loading, and
    ''' text set here includes any padding stored with the message.
    ''' </summary>
    Sub Draw_X_Y_Grid_Sections()

        'only do something if not loading
        If loading = False Then
            TextBoxmessage0.Text = DM600_config.display_message(0)
            TextBoxmessage1.Text = DM600_config.display_message(1)
            TextBoxmessage2.Text = DM600_config.display_message(2)
            TextBoxmessage3.Text = DM600_config.display_message(3)
            TextBoxmessage4.Text = DM600_config.display_message(4)
            TextBoxmessage5.Text = DM600_config.display_message(5)
            TextBoxmessage6.Text = DM600_config.display_message(6)
        End If

    End Sub


    ''' <summary>
    ''' One Decimal column titled with the current input units, holding the seven thresholds 0 to 6.
    ''' Each value passes through a three-decimal string, so 0.16667 is stored as 0.167.
    ''' </summary>
    Function X_Y_Table_sections() As DataTable
        Dim DataTable_X_Y As New DataTable
        DataTable_X_Y.Columns.Add("Range " + input_units, GetType(Decimal))
        For counter As Byte = 1 To 7
            DataTable_X_Y.Rows.Add(Format(DM600_config.display_message_float(counter - 1), "##0.000"))
        Next
        Return DataTable_X_Y
    End Function


    ''' <summary>
    ''' Eight Boolean rows, one per display_temperature_on entry, in index order.
    ''' </summary>
    Function temperature_selection() As DataTable
        Dim DataTable_X_Y As New DataTable
        DataTable_X_Y.Columns.Add("temperature_select", GetType(Boolean))
        For counter As Byte = 1 To 8
            DataTable_X_Y.Rows.Add(DM600_config.display_temperature_on(counter - 1))
        Next
        Return DataTable_X_Y
    End Function

    ''' <summary>
    ''' Eight Boolean rows, one per display_alert entry, in index order.
    ''' </summary>
    Function alert_selection() As DataTable
        Dim DataTable_X_Y As New DataTable
        DataTable_X_Y.Columns.Add("alert_select", GetType(Boolean))
        For counter As Byte = 1 To 8
            DataTable_X_Y.Rows.Add(DM600_config.display_alert(counter - 1))
        Next
        Return DataTable_X_Y
    End Function

    ''' <summary>
    ''' One Byte column of eight rows from display_messageA_on. The column type needs each stored
    ''' value to convert to a number from 0 to 255.
    ''' </summary>
    Function message_selection_A() As DataTable
        Dim DataTable_X_Y As New DataTable
        DataTable_X_Y.Columns.Add("Message", GetType(Byte))
        For counter As Byte = 1 To 8
            DataTable_X_Y.Rows.Add(DM600_config.display_messageA_on(counter - 1))
        Next
        Return DataTable_X_Y
    End Function

    ''' <summary>
    ''' One Byte column of eight rows from display_messageB_on, under the same conversion rule as
    ''' the A table.
    ''' </summary>
    Function message_selection_B() As DataTable
        Dim DataTable_X_Y As New DataTable
        DataTable_X_Y.Columns.Add("Message", GetType(Byte))
        For counter As Byte = 1 To 8
            DataTable_X_Y.Rows.Add(DM600_config.display_messageB_on(counter - 1))
        Next
        Return DataTable_X_Y
    End Function

#End Region

    Private Sub DataGridChannel1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)

    End Sub

    ''' <summary>
    ''' Any edit made outside loading shows the warning strip. Text changes made while loading is
    ''' True leave it hidden.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

End Class
