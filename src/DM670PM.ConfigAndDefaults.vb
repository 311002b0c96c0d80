' Moves DM670PM settings between this form's controls and the shared
' Smart_Display_comms.DM600_config record, which the form and the other DM670PM code read and
' write. write_editor_into_DM670PM_config reads the controls into the record's int, floats, fp and
' message arrays, turning some choices into numeric codes. DefaultToEditor does the reverse: it
' fills the record, the correction table, the tag manifest and the module-level scale strings with
' factory values, then redraws and refreshes the form. Draw_X_Y_Grid_Sections copies the stored
' messages back into their text boxes. The shared loading flag decides whether the preset and
' user-correction flags are stored and whether the form is refreshed from the record.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the form into Smart_Display_comms.DM600_config and returns False when done. int(10)
    ''' is taken from the decimal places combo like the other values.
    ''' </summary>
    Private Function write_editor_into_DM670PM_config() As Boolean

        'Function returns false if ok
        'Write Config  From Form to Smart_Display_comms.DM600_config
        Dim i As Byte
        ' x and y hold one profile row's two cells while the row is copied into the fp array.
        ' Decimal keeps the typed value exact until it is stored.
        Dim x, y As Decimal
        Dim pos As Byte
        ' pos_limit is the last profile row index to copy: the segment count minus one.
        Dim pos_limit As Byte

        ' The variable selection and the unit, update-rate and relay-action choices are stored as
        ' raw combo indexes. The order of items in those combos is therefore part of the stored
        ' format.
        Smart_Display_comms.DM600_config.int(0) = Me.DisplayVariables.SelectedIndex
        ' While loading is set, int(1) and int(9) keep their current values and the panel
        ' visibility stays as it is. This stops these two flags from being overwritten while the
        ' form is still being filled.
        If Not loading Then
            If PresetInput.Checked Then
                Smart_Display_comms.DM600_config.int(1) = 1
                Me.PanelPresetPressure.Visible = True
                Me.TransducerPanel.Visible = False
            Else
                Smart_Display_comms.DM600_config.int(1) = 0
                Me.PanelPresetPressure.Visible = False
                Me.TransducerPanel.Visible = True
            End If
        End If


        ' The stored unit code is simply the combo position, so if the items are reordered, older
        ' records will decode to different units.
        Smart_Display_comms.DM600_config.int(2) = Me.cboSelectUnits.SelectedIndex

        Smart_Display_comms.DM600_config.int(3) = Me.cboUpdateRate.SelectedIndex

        ' AdvancedModeCheckBox becomes 1 when ticked and 0 when not.
        If Me.AdvancedModeCheckBox.Checked = False Then
            Smart_Display_comms.DM600_config.int(4) = 0
        Else
            Smart_Display_comms.DM600_config.int(4) = 1
        End If

        ' The three radio buttons give int(5) a code. MaxMinAvgDate gives 0 and MaxMin gives 1; if
        ' neither is checked the code is 2.
        If Me.MaxMinAvgDate.Checked Then
            Smart_Display_comms.DM600_config.int(5) = 0
        Else
            If Me.MaxMin.Checked Then
                Smart_Display_comms.DM600_config.int(5) = 1
            Else
                Smart_Display_comms.DM600_config.int(5) = 2
            End If

        End If

        Smart_Display_comms.DM600_config.int(6) = Me.cboRelayA_Action.SelectedIndex
        Smart_Display_comms.DM600_config.int(7) = Me.cboRelayB_Action.SelectedIndex

        Smart_Display_comms.DM600_config.int(8) = Me.temperatureunits.SelectedIndex

        ' The user-correction flag is only stored when loading is not set, like the preset flag
        ' above.
        If Not loading Then
            If Me.UserCorrection.Checked Then
                Smart_Display_comms.DM600_config.int(9) = 1
            Else
                Smart_Display_comms.DM600_config.int(9) = 0
            End If
        End If

        Smart_Display_comms.DM600_config.int(10) = Me.cboDecimalPlaces.SelectedIndex

        ' int(11) is used as a bit field, and only the bit with value 2 belongs to the alert
        ' checkbox. OR sets that bit and AND 253 clears it, so every other bit stays as it was.
        ' For example, a stored 3 with the box cleared becomes 1.
        If Me.AlertMessageCheckBox.Checked Then
            Smart_Display_comms.DM600_config.int(11) = Smart_Display_comms.DM600_config.int(11) Or 2
        Else
            Smart_Display_comms.DM600_config.int(11) = Smart_Display_comms.DM600_config.int(11) And 253
        End If

        ' The null-digits index maps 0 to 0, 1 to 7, 2 to 3 and 3 to 1. Any other index, including
        ' -1 when nothing is selected, leaves int(12) as it was.
        If Me.ComboBoxNullDigits.SelectedIndex = 0 Then
            Smart_Display_comms.DM600_config.int(12) = 0
        Else
            If Me.ComboBoxNullDigits.SelectedIndex = 1 Then
                Smart_Display_comms.DM600_config.int(12) = 7
            Else
                If Me.ComboBoxNullDigits.SelectedIndex = 2 Then
                    Smart_Display_comms.DM600_config.int(12) = 3
                Else
                    If Me.ComboBoxNullDigits.SelectedIndex = 3 Then
                        Smart_Display_comms.DM600_config.int(12) = 1
                    End If
                End If
            End If
        End If


        ' The average-log rate index maps to fixed values: 0 to 10, 1 to 20, 2 to 30, 3 to 60, 4
        ' to 120, 5 to 300, 6 to 600, 7 to 1800 and 8 to 3600. Every other index falls through to
        ' 7200; this includes -1 when nothing is selected. For example, index 5 stores 300.
        If Me.cboAvgLogUpdateRate.SelectedIndex = 0 Then
            Smart_Display_comms.DM600_config.int(13) = 10
        Else
            If Me.cboAvgLogUpdateRate.SelectedIndex = 1 Then
                Smart_Display_comms.DM600_config.int(13) = 20
            Else
                If Me.cboAvgLogUpdateRate.SelectedIndex = 2 Then
                    Smart_Display_comms.DM600_config.int(13) = 30
                Else
                    If Me.cboAvgLogUpdateRate.SelectedIndex = 3 Then
                        Smart_Display_comms.DM600_config.int(13) = 60
                    Else
                        If Me.cboAvgLogUpdateRate.SelectedIndex = 4 Then
                            Smart_Display_comms.DM600_config.int(13) = 120
                        Else
                            If Me.cboAvgLogUpdateRate.SelectedIndex = 5 Then
                                Smart_Display_comms.DM600_config.int(13) = 300
                            Else
                                If Me.cboAvgLogUpdateRate.SelectedIndex = 6 Then
                                    Smart_Display_comms.DM600_config.int(13) = 600
                                Else
                                    If Me.cboAvgLogUpdateRate.SelectedIndex = 7 Then
                                        Smart_Display_comms.DM600_config.int(13) = 1800
                                    Else
                                        If Me.cboAvgLogUpdateRate.SelectedIndex = 8 Then
                                            Smart_Display_comms.DM600_config.int(13) = 3600
                                        Else
                                            Smart_Display_comms.DM600_config.int(13) = 7200
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The relay trigger radio buttons give int(14) a code. Relay_on_timestamp gives 0 and
        ' Relay_button gives 1; if neither is checked the code is 2.
        If Me.Relay_on_timestamp.Checked Then
            Smart_Display_comms.DM600_config.int(14) = 0
        Else
            If Me.Relay_button.Checked Then
                Smart_Display_comms.DM600_config.int(14) = 1
            Else
                Smart_Display_comms.DM600_config.int(14) = 2

            End If

        End If


        ' The title comes from pressure_units_string and is padded to 17 characters. PadRight adds
        ' spaces only, so a longer string is kept at its full length.
        Smart_Display_comms.DM600_config.title = pressure_units_string.PadRight(17, " ")

        ' The four scale limits come from module-level variables, not controls, so they must
        ' already be set. DefaultToEditor fills them from floats(0) to floats(3).
        Smart_Display_comms.DM600_config.floats(0) = scale_min_BAR
        Smart_Display_comms.DM600_config.floats(1) = scale_max_BAR
        Smart_Display_comms.DM600_config.floats(2) = scale_min_PV
        Smart_Display_comms.DM600_config.floats(3) = scale_max_PV

        ' floats(4) to floats(7) hold relay A's set point, dead band, low band and high band;
        ' floats(8) to floats(11) hold the same four for relay B.
        Smart_Display_comms.DM600_config.floats(4) = Me.SetPoint_A.Value
        Smart_Display_comms.DM600_config.floats(5) = Me.DeadBandA.Value
        Smart_Display_comms.DM600_config.floats(6) = Me.LowBandA.Value
        Smart_Display_comms.DM600_config.floats(7) = Me.HighBandA.Value

        Smart_Display_comms.DM600_config.floats(8) = Me.SetPoint_B.Value
        Smart_Display_comms.DM600_config.floats(9) = Me.DeadBandB.Value
        Smart_Display_comms.DM600_config.floats(10) = Me.LowBandB.Value
        Smart_Display_comms.DM600_config.floats(11) = Me.HighBandB.Value

        ' floats(13) and floats(14) are not written here, so they keep whatever the record already
        ' held.
        Smart_Display_comms.DM600_config.floats(12) = Me.NoAvgReadings.Value

        Smart_Display_comms.DM600_config.floats(15) = Me.PresetValue.Value

        ' config_input_byte(0) and (1) are always stored as zero.
        Smart_Display_comms.DM600_config.config_input_byte(0) = 0

        Smart_Display_comms.DM600_config.config_input_byte(1) = 0
        ' The segment count from the slider also decides how many profile rows are copied below.
        Smart_Display_comms.DM600_config.config_input_byte(2) = Me.segments.Value

        'Set/X and Y
        If Me.SetX_Y.Checked Then
            Smart_Display_comms.DM600_config.config_input_byte(3) = 1
        Else
            Smart_Display_comms.DM600_config.config_input_byte(3) = 0
        End If

        ' All 48 profile slots are cleared first. Without this, pairs left over from a larger
        ' earlier segment count would stay in the record.
        For i = 0 To 47
            Smart_Display_comms.DM600_config.fp(i) = 0
        Next i

        pos = 0

        ' Rows 0 to segments-1 must exist in DataGridProfile. Each row fills two consecutive
        ' slots, x then y. For example, 4 segments fill fp(0) to fp(7).
        pos_limit = Smart_Display_comms.DM600_config.config_input_byte(2) - 1
        For i = 0 To pos_limit

            ' Cells(0) is the x value and Cells(1) the y value. Both are converted to Decimal on
            ' assignment.
            x = DataGridProfile.Rows(i).Cells(0).Value

            y = DataGridProfile.Rows(i).Cells(1).Value

            Smart_Display_comms.DM600_config.fp(pos) = x
            Smart_Display_comms.DM600_config.fp(pos + 1) = y
            pos += 2

        Next

        ' fp(45) to fp(47) are written after the profile loop, so they hold the force scale
        ' factor, area and setpoint offset no matter which pairs came before.
        Smart_Display_comms.DM600_config.fp(45) = force_scale_factor
        Smart_Display_comms.DM600_config.fp(46) = Me.sq_m.Value
        Smart_Display_comms.DM600_config.fp(47) = Me.offset_setpoint_value.Value
        ' The seven range thresholds fill display_message_float(0) to (6). Index 7 is not written
        ' here.
        Smart_Display_comms.DM600_config.display_message_float(0) = Me.NumericUpDownRange1.Value
        Smart_Display_comms.DM600_config.display_message_float(1) = Me.NumericUpDownRange2.Value
        Smart_Display_comms.DM600_config.display_message_float(2) = Me.NumericUpDownRange3.Value
        Smart_Display_comms.DM600_config.display_message_float(3) = Me.NumericUpDownRange4.Value
        Smart_Display_comms.DM600_config.display_message_float(4) = Me.NumericUpDownRange5.Value
        Smart_Display_comms.DM600_config.display_message_float(5) = Me.NumericUpDownRange6.Value
        Smart_Display_comms.DM600_config.display_message_float(6) = Me.NumericUpDownRange7.Value

        ' Each alert flag stores the checkbox CheckState, not its Checked value.
        Smart_Display_comms.DM600_config.display_alert(0) = Me.CheckBoxAlert0.CheckState
        Smart_Display_comms.DM600_config.display_alert(1) = Me.CheckBoxAlert1.CheckState
        Smart_Display_comms.DM600_config.display_alert(2) = Me.CheckBoxAlert2.CheckState
        Smart_Display_comms.DM600_config.display_alert(3) = Me.CheckBoxAlert3.CheckState
        Smart_Display_comms.DM600_config.display_alert(4) = Me.CheckBoxAlert4.CheckState
        Smart_Display_comms.DM600_config.display_alert(5) = Me.CheckBoxAlert5.CheckState
        Smart_Display_comms.DM600_config.display_alert(6) = Me.CheckBoxAlert6.CheckState
        Smart_Display_comms.DM600_config.display_alert(7) = Me.CheckBoxAlert7.CheckState

        ' The A and B message choices are stored as the text of the selected item. Each of these
        ' 16 combos must have a selection, because ToString is called on SelectedItem.
        Smart_Display_comms.DM600_config.display_messageA_on(0) = Me.ComboBoxMsgA0.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(1) = Me.ComboBoxMsgA1.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(2) = Me.ComboBoxMsgA2.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(3) = Me.ComboBoxMsgA3.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(4) = Me.ComboBoxMsgA4.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(5) = Me.ComboBoxMsgA5.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(6) = Me.ComboBoxMsgA6.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(7) = Me.ComboBoxMsgA7.SelectedItem.ToString

        Smart_Display_comms.DM600_config.display_messageB_on(0) = Me.ComboBoxMsgB0.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(1) = Me.ComboBoxMsgB1.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(2) = Me.ComboBoxMsgB2.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(3) = Me.ComboBoxMsgB3.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(4) = Me.ComboBoxMsgB4.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(5) = Me.ComboBoxMsgB5.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(6) = Me.ComboBoxMsgB6.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(7) = Me.ComboBoxMsgB7.SelectedItem.ToString


        ' The relay on and off message choices are stored as combo indexes, so -1 is stored when
        ' nothing is selected.
        Smart_Display_comms.DM600_config.relay_message_on_A(0) = Me.ComboBoxrelaymessage_on_A.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = Me.ComboBoxrelaymessage_off_A.SelectedIndex

        Smart_Display_comms.DM600_config.relay_message_on_B(0) = Me.ComboBoxrelaymessage_on_B.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_B(1) = Me.ComboBoxrelaymessage_off_B.SelectedIndex

        ' Each custom message is padded with spaces to at least 33 characters. Longer text is kept
        ' whole.
        Smart_Display_comms.DM600_config.display_message(0) = Me.TextBoxmessage0.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(1) = Me.TextBoxmessage1.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(2) = Me.TextBoxmessage2.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(3) = Me.TextBoxmessage3.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(4) = Me.TextBoxmessage4.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(5) = Me.TextBoxmessage5.Text.PadRight(33, " ")
        Smart_Display_comms.DM600_config.display_message(6) = Me.TextBoxmessage6.Text.PadRight(33, " ")

        Smart_Display_comms.DM600_config.relay_message_on_A(0) = Me.ComboBoxrelaymessage_on_A.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = Me.ComboBoxrelaymessage_off_A.SelectedIndex

        Smart_Display_comms.DM600_config.relay_message_on_B(0) = Me.ComboBoxrelaymessage_on_B.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_B(1) = Me.ComboBoxrelaymessage_off_B.SelectedIndex

        ' Relay titles are padded to at least 10 characters, matching the default "RELAYA    "
        ' form.
        Smart_Display_comms.DM600_config.relay_A_title = Me.RelayA_title.Text.PadRight(10, " ")
        Smart_Display_comms.DM600_config.relay_b_title = Me.RelayB_title.Text.PadRight(10, " ")

        ' The function always returns False, and it clears loading so that later calls store the
        ' preset and correction flags.
        write_editor_into_DM670PM_config = False
        loading = False

    End Function



    ''' <summary>
    ''' Fills the config record, the correction table and the tag manifest with factory values. It
    ''' then sets the scale strings, redraws the profile grids and refreshes the form. The work is
    ''' done in that order so the redraw and refresh see the new values.
    ''' </summary>
    Public Sub DefaultToEditor()

        Dim config_file_path As String
        Dim specialfolder As New specialfolder


        ' With On Error Resume Next, any statement that fails is skipped and the rest still run. A
        ' failure can therefore leave only part of the defaults applied without any error being
        ' raised.
        On Error Resume Next
        config_file_path = vbNullString

        ' The wait cursor is shown only while the record is filled; it goes back to the default
        ' before the message, manifest and redraw steps.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        loading = False

        'Set all Default values ST3 252
        'Factory Config
        Smart_Display_comms.DM600_config.fp(0) = -0.05
        ' The first four x,y profile pairs default to (-0.05,-0.05), (0,0), (1,1) and (1.05,1.05),
        ' which is a straight one-to-one line.
        Smart_Display_comms.DM600_config.fp(1) = -0.05
        Smart_Display_comms.DM600_config.fp(2) = +0
        Smart_Display_comms.DM600_config.fp(3) = +0

        'calibration points
        Smart_Display_comms.DM600_config.fp(4) = +1
        Smart_Display_comms.DM600_config.fp(5) = +1
        Smart_Display_comms.DM600_config.fp(6) = +1.05
        Smart_Display_comms.DM600_config.fp(7) = +1.05

        Dim i As Byte
        ' Each pass writes two slots, so i running from 8 to 42 in steps of 2 zeroes fp(8) through
        ' fp(43).
        For i = 8 To 42 Step 2
            Smart_Display_comms.DM600_config.fp(i) = +0
            Smart_Display_comms.DM600_config.fp(i + 1) = +0
        Next i

        ' fp(45) is the force scale factor that the writer copies back from force_scale_factor,
        ' and fp(46) the area value that comes from sq_m.
        Smart_Display_comms.DM600_config.fp(45) = 1
        Smart_Display_comms.DM600_config.fp(46) = +0.01

        ' This title is replaced further down by "bar      ", which is the value copied into
        ' pressure_units_string.
        Smart_Display_comms.DM600_config.title = "bAR" 'DM600 Unit
        Smart_Display_comms.DM600_config.units = "C"

        ' The profile input and output ranges both default to -0.05 to 1.05, the same span as the
        ' outer profile points.
        Smart_Display_comms.DM600_config.config_input_float(0) = -0.05 'Min Profile Scale
        Smart_Display_comms.DM600_config.config_input_float(1) = 1.05 'Max Profile Scale
        Smart_Display_comms.DM600_config.config_input_float(2) = -0.05 ' Min Profile Scale
        Smart_Display_comms.DM600_config.config_input_float(3) = 1.05 ' Max Profile Scale

        Smart_Display_comms.DM600_config.config_input_byte(0) = 0 '8 Spare
        Smart_Display_comms.DM600_config.config_input_byte(1) = 0 '9 Spare
        ' The default segment count of 4 means the writer copies four grid rows, which is eight fp
        ' slots.
        Smart_Display_comms.DM600_config.config_input_byte(2) = 4 '10 #Segments (Slider No. 1 value)
        Smart_Display_comms.DM600_config.config_input_byte(3) = 0 '11 Spare

        ' floats(0) to floats(3) are the BAR and PV scale limits that are later turned into the
        ' scale_min/max strings.
        Smart_Display_comms.DM600_config.floats(0) = +0 'BAR Min Scale =0PV units min scale
        Smart_Display_comms.DM600_config.floats(1) = +1.0 'BAR Max Scale = 100PV units Max scale
        Smart_Display_comms.DM600_config.floats(2) = +0 'spare
        Smart_Display_comms.DM600_config.floats(3) = +1.0 ' spare

        'Setpoint A bar ,4 sliders, Deadband A,lowband A ,highband A bar
        Smart_Display_comms.DM600_config.floats(4) = +0.5 ' Setpoint A Value wait64 to wait90, bar)
        ' Relay A defaults to a set point of 0.5 with a 0.1 dead band between bands of 0.4 and
        ' 0.6. Relay B uses the same figures but with a set point of 1.
        Smart_Display_comms.DM600_config.floats(5) = +0.1 ' Deadband value A (wait92 to wait98
        Smart_Display_comms.DM600_config.floats(6) = +0.4 ' lowband           (wait100 to wait106)
        Smart_Display_comms.DM600_config.floats(7) = +0.6 ' highband          (wait108 to wait114)

        'Setpoint B bar
        Smart_Display_comms.DM600_config.floats(8) = +1 ' Setpoint B (wait116 to wait122, bar)
        Smart_Display_comms.DM600_config.floats(9) = +0.1 ' Deadband value B ( wait124 to wait154, bar)
        Smart_Display_comms.DM600_config.floats(10) = +0.4 ' lowband B
        Smart_Display_comms.DM600_config.floats(11) = +0.6 ' highband B

        ' floats(12) holds the number of readings to average; the default is 100.
        Smart_Display_comms.DM600_config.floats(12) = +100 'No of readings (wait 130 to wait 132 (only needs to be a single value (or could be wait130 to 136 when machine tx returns an  integer

        'PresetValue sent right here but doesn't fit into scheme of things.  Hence adjust this
        Smart_Display_comms.DM600_config.floats(13) = +0
        ' floats(13) and floats(14) default to 0 and 1. They give the TX_min_BAR and TX_max_BAR
        ' strings below.
        Smart_Display_comms.DM600_config.floats(14) = +1
        Smart_Display_comms.DM600_config.floats(15) = +0 ' Preset value wait262 to wait26

        'Set the Max min point using the transmitted values so they are identical. ONLY need to reset this IF manual changes theTX
        'Most important as the TX will allow input>ouput and push down the input with an error but there is no need to let the gauge display/edit do this
        'The TX keeps the output at 0 until the input is greater than the set input BUT NOT THE OUTPUT ;@ ?!?

        TX_min_BAR = Format(Smart_Display_comms.DM600_config.floats(13), "###0.000")
        ' Format with "###0.000" always gives three decimals and at least one integer digit. For
        ' example, 1 becomes "1.000" and 0 becomes "0.000".
        TX_max_BAR = Format(Smart_Display_comms.DM600_config.floats(14), "###0.000")

        'Read transmitter values if present for scale a and b bar
        scale_min_BAR = Format(Smart_Display_comms.DM600_config.floats(0), "###0.000")
        ' These scale strings must be set before scale_ranges and the grid redraws run, and before
        ' the writer copies them back into floats(0) to floats(3).
        scale_max_BAR = Format(Smart_Display_comms.DM600_config.floats(1), "###0.000")
        scale_min_PV = Format(Smart_Display_comms.DM600_config.floats(2), "###0.000")
        scale_max_PV = Format(Smart_Display_comms.DM600_config.floats(3), "###0.000")

        ' The profile min/max strings come from config_input_float in the same "###0.000" form.
        ' For example, -0.05 becomes "-0.050".
        profile_min_PV = Format(Smart_Display_comms.DM600_config.config_input_float(0), "###0.000")
        profile_max_PV = Format(Smart_Display_comms.DM600_config.config_input_float(1), "###0.000")

        profile_out_min = Format(Smart_Display_comms.DM600_config.config_input_float(2), "###0.000")
        profile_out_max = Format(Smart_Display_comms.DM600_config.config_input_float(3), "###0.000")

        ' int(0) to int(7) default to 0, apart from int(2) (units), which defaults to 1.
        Smart_Display_comms.DM600_config.int(0) = 0
        Smart_Display_comms.DM600_config.int(1) = 0
        Smart_Display_comms.DM600_config.int(2) = 1
        Smart_Display_comms.DM600_config.int(3) = 0
        Smart_Display_comms.DM600_config.int(4) = 0
        Smart_Display_comms.DM600_config.int(5) = 0
        Smart_Display_comms.DM600_config.int(6) = 0
        Smart_Display_comms.DM600_config.int(7) = 0

        'CONFIGS set default
        Smart_Display_comms.DM600_config.int(8) = 0        ' DM600_temperature_units not present
        Smart_Display_comms.DM600_config.int(9) = 0        ' User correction off

        ' int(10) is the index the writer takes from cboDecimalPlaces, so a default of 2 selects
        ' that combo's third item.
        Smart_Display_comms.DM600_config.int(10) = 2        ' Decimal places 3 dp
        Smart_Display_comms.DM600_config.int(11) = 0        '  Alert messge on

        ' A null-digits code of 0 is what the writer produces for combo index 0.
        Smart_Display_comms.DM600_config.int(12) = 0                ' Null digits 5
        Smart_Display_comms.DM600_config.int(13) = 0                '  Avg.log update rate 10s
        Smart_Display_comms.DM600_config.int(14) = 4                '  Avg.log show rellay rate 1s
        Smart_Display_comms.DM600_config.int(15) = 0                '  Preset ON/OFF

        ' The cursor is restored here, before the message and manifest defaults.
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' The range thresholds start at config_input_float(2) (-0.05) and end at
        ' config_input_float(3) (1.05). Between them the five inner values step by about one
        ' sixth, and index 7 copies the top value.
        Smart_Display_comms.DM600_config.display_message_float(0) = Smart_Display_comms.DM600_config.config_input_float(2)
        Smart_Display_comms.DM600_config.display_message_float(1) = 0.1667
        Smart_Display_comms.DM600_config.display_message_float(2) = 0.3334
        Smart_Display_comms.DM600_config.display_message_float(3) = 0.5
        Smart_Display_comms.DM600_config.display_message_float(4) = 0.6667
        Smart_Display_comms.DM600_config.display_message_float(5) = 0.8334
        Smart_Display_comms.DM600_config.display_message_float(6) = Smart_Display_comms.DM600_config.config_input_float(3)
        Smart_Display_comms.DM600_config.display_message_float(7) = Smart_Display_comms.DM600_config.config_input_float(3)

        ' The seven default custom messages are stored already padded with spaces.
        Smart_Display_comms.DM600_config.display_message(0) = "Custom Message 1               "
        Smart_Display_comms.DM600_config.display_message(1) = "Custom Message 2               "
        Smart_Display_comms.DM600_config.display_message(2) = "Custom Message 3               "
        Smart_Display_comms.DM600_config.display_message(3) = "Custom Message 4               "
        Smart_Display_comms.DM600_config.display_message(4) = "Custom Message 5               "
        Smart_Display_comms.DM600_config.display_message(5) = "Custom Message 6               "
        Smart_Display_comms.DM600_config.display_message(6) = "Custom Message 7               "

        ' All eight temperature-display flags default to True, and all eight alert flags to False.
        Smart_Display_comms.DM600_config.display_temperature_on(0) = True
        Smart_Display_comms.DM600_config.display_temperature_on(1) = True
        Smart_Display_comms.DM600_config.display_temperature_on(2) = True
        Smart_Display_comms.DM600_config.display_temperature_on(3) = True
        Smart_Display_comms.DM600_config.display_temperature_on(4) = True
        Smart_Display_comms.DM600_config.display_temperature_on(5) = True
        Smart_Display_comms.DM600_config.display_temperature_on(6) = True

        Smart_Display_comms.DM600_config.display_temperature_on(7) = True
        Smart_Display_comms.DM600_config.display_alert(0) = False

        Smart_Display_comms.DM600_config.display_alert(1) = False
        Smart_Display_comms.DM600_config.display_alert(2) = False
        Smart_Display_comms.DM600_config.display_alert(3) = False
        Smart_Display_comms.DM600_config.display_alert(4) = False
        Smart_Display_comms.DM600_config.display_alert(5) = False
        Smart_Display_comms.DM600_config.display_alert(6) = False
        Smart_Display_comms.DM600_config.display_alert(7) = False

        ' Both sets of eight message selections default to 0.
        Smart_Display_comms.DM600_config.display_messageA_on(0) = 0
        Smart_Display_comms.DM600_config.display_messageA_on(1) = 0
        Smart_Display_comms.DM600_config.display_messageA_on(2) = 0
        Smart_Display_comms.DM600_config.display_messageA_on(3) = 0
        Smart_Display_comms.DM600_config.display_messageA_on(4) = 0
        Smart_Display_comms.DM600_config.display_messageA_on(5) = 0
        Smart_Display_comms.DM600_config.display_messageA_on(6) = 0
        Smart_Display_comms.DM600_config.display_messageA_on(7) = 0


        Smart_Display_comms.DM600_config.display_messageB_on(0) = 0
        Smart_Display_comms.DM600_config.display_messageB_on(1) = 0
        Smart_Display_comms.DM600_config.display_messageB_on(2) = 0
        Smart_Display_comms.DM600_config.display_messageB_on(3) = 0
        Smart_Display_comms.DM600_config.display_messageB_on(4) = 0
        Smart_Display_comms.DM600_config.display_messageB_on(5) = 0
        Smart_Display_comms.DM600_config.display_messageB_on(6) = 0
        Smart_Display_comms.DM600_config.display_messageB_on(7) = 0

        'SD7
        Smart_Display_comms.DM600_config.relay_message_on_A(0) = 6
        ' Only relay A's on/off message selections get defaults here; relay B's keep their current
        ' values.
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = 7

        ' The log manifest defaults to a log rate of 0, no rollover, a maximum of 5000 logs and no
        ' delayed start.
        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_rollover = 0
        smart_display_tag_manifest.Max_Logs = 5000
        smart_display_tag_manifest.delayed_start = 0
        Smart_Display_comms.DM600_config.relay_A_title = "RELAYA    " 'Used by editor
        Smart_Display_comms.DM600_config.relay_b_title = "RELAYB    " 'Used by editor

        ' The final title is also copied into pressure_units_string, and the writer later pads
        ' that string back into the title.
        Smart_Display_comms.DM600_config.title = "bar      "
        pressure_units_string = Smart_Display_comms.DM600_config.title
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"

        ' The first eight correction values match the default fp(0) to fp(7) profile points;
        ' entries 8 to 13 are zero.
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(0) = -0.05
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(1) = -0.05
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(2) = 0
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(3) = 0
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(4) = 1
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(5) = 1
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(6) = 1.05
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(7) = 1.05
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(8) = 0
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(9) = 0
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(10) = 0
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(11) = 0
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(12) = 0
        Smart_Display_comms.DM6x0PM_CORRECTION.calibration_correction(13) = 0
        ' The correction table's segment count defaults to 2, separate from the profile's 4.
        Smart_Display_comms.DM6x0PM_CORRECTION.segments_correction = 2

        ' The range label shows placeholders until real values are read in.
        TX_Pressure_Range.Text = "TX Pressure Range ??? To ??? bar"

        ' These calls run after every default is set, so they work from the new scale strings and
        ' record values.
        set_display_range()

        scale_ranges()

        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid1()

        ' loading was cleared at the start, so the form is refreshed from the record unless one of
        ' the calls above set it again.
        If loading = False Then
            write_DM670PM_config_to_editor()
        End If

    End Sub

    ''' <summary>
    ''' Copies the seven stored custom messages back into their text boxes, including the padding
    ''' spaces added when they were stored.
    ''' </summary>
    Sub Draw_X_Y_Grid_Sections()

        ' Nothing is copied while loading is set.
        If loading = False Then
            TextBoxmessage0.Text = Smart_Display_comms.DM600_config.display_message(0)
            TextBoxmessage1.Text = Smart_Display_comms.DM600_config.display_message(1)
            TextBoxmessage2.Text = Smart_Display_comms.DM600_config.display_message(2)
            TextBoxmessage3.Text = Smart_Display_comms.DM600_config.display_message(3)
            TextBoxmessage4.Text = Smart_Display_comms.DM600_config.display_message(4)
            TextBoxmessage5.Text = Smart_Display_comms.DM600_config.display_message(5)
            TextBoxmessage6.Text = Smart_Display_comms.DM600_config.display_message(6)

        End If

    End Sub




End Class
