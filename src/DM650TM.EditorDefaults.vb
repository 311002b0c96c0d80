' Moves DM650TM settings between the form's controls and the shared
' Smart_Display_comms.DM600_config structure. write_editor_into_DM650TM_config copies control
' values into the config. DefaultToEditor loads a default input XML file and fills the config with
' fixed defaults. Draw_X_Y_Grid1 copies message, alert and message-selection values back into the
' controls. A shared loading flag decides whether that copy and the change handlers do any work,
' and the °C/°F handlers store the unit in int(2) and swap which setpoint and range controls are
' visible.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports Microsoft.Win32

Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form
    ''This file holds all of the functions for the user interface.

    Function write_editor_into_DM650TM_config() As Boolean
        ''Send user interface values into DM650TM serial com config

        If rbDisplayUnitC.Checked Then
            ' int(2) holds the display unit as 0 for °C and 1 for °F; the radio handlers and
            ' DefaultToEditor use the same mapping.
            Smart_Display_comms.DM600_config.int(2) = 0
            input_units = "°C"
            DisplayDiffrentSetpoints()
        ElseIf rbDisplayUnitF.Checked Then
            Smart_Display_comms.DM600_config.int(2) = 1
            input_units = "°F"
            DisplayDiffrentSetpoints()
        Else
            ' When neither radio button is checked the unit falls back to °C, and the setpoint
            ' controls keep whatever visibility they already had.
            Smart_Display_comms.DM600_config.int(2) = 0 'Centigrade
            input_units = "°C"
        End If

        'display_options
        Smart_Display_comms.DM600_config.floats(0) = updSensorOffset.Value 'sensor offset
        ' floats(1) always takes the °C control's value, even with °F selected; the °F control
        ' only holds the scaled copy that display_bias_ValueChanged writes.
        Smart_Display_comms.DM600_config.floats(1) = updDisplaySetpointC.Value ' the same display bias for °F and °C, default °C
        Smart_Display_comms.DM600_config.floats(2) = 0 'display bias  Fahrenheit bit disabled on the display, so ignore this 

        ' This is a fixed 100 on every write, whatever the form shows.
        Smart_Display_comms.DM600_config.floats(3) = 100 ' time in seconds
        Smart_Display_comms.DM600_config.int(4) = If(chkAdvancedMode.Checked = True, 1, 0)
        Smart_Display_comms.DM600_config.floats(5) = 0 'LP filter
        Smart_Display_comms.DM600_config.floats(6) = 0 'sensor 4/20 offset
        Smart_Display_comms.DM600_config.floats(7) = 0 'sensor 4/20 span
        ' A checked Resolution_1 maps to 0, anything else to 1.
        Smart_Display_comms.DM600_config.int(6) = If(Resolution_1.Checked = True, 0, 1) ' resolution

        'Ad_Messages

        Smart_Display_comms.DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        Smart_Display_comms.DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        Smart_Display_comms.DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        Smart_Display_comms.DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        Smart_Display_comms.DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        Smart_Display_comms.DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        Smart_Display_comms.DM600_config.display_message_float(6) = NumericUpDownRange7.Value

        ' display alarm alerts
        Smart_Display_comms.DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        Smart_Display_comms.DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        Smart_Display_comms.DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        Smart_Display_comms.DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        Smart_Display_comms.DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        Smart_Display_comms.DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        Smart_Display_comms.DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        Smart_Display_comms.DM600_config.display_alert(7) = CheckBoxAlert7.CheckState

        ' Each message combo box must have a selected item, because ToString is called on
        ' SelectedItem. DefaultToEditor selects the item "0" in all sixteen boxes.
        Smart_Display_comms.DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedItem.ToString

        Smart_Display_comms.DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedItem.ToString
        Smart_Display_comms.DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedItem.ToString

        'Ad_Aux Relay

        Smart_Display_comms.DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
        ' PadRight pads each text with spaces to at least 33 characters and never cuts longer
        ' text. Draw_X_Y_Grid1 trims the padding off again for display.
        Smart_Display_comms.DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33)
        Smart_Display_comms.DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33)
        Smart_Display_comms.DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33)
        Smart_Display_comms.DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33)
        Smart_Display_comms.DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33)
        Smart_Display_comms.DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33)
        Smart_Display_comms.DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33)

        ' These writes come after the display-option block, so floats(4) to floats(7) end up as
        ' the relay A setpoint, dead band, low band and high band. DefaultToEditor uses the same
        ' index layout.
        Smart_Display_comms.DM600_config.floats(4) = SetPoint_A.Value
        Smart_Display_comms.DM600_config.floats(7) = HighBand_A.Value
        Smart_Display_comms.DM600_config.floats(6) = LowBand_A.Value
        Smart_Display_comms.DM600_config.floats(5) = DeadBand_A.Value
        ' int(7) stores the position of the chosen relay function in the combo box list.
        Smart_Display_comms.DM600_config.int(7) = cboRelayFunctionSelection.SelectedIndex


        Smart_Display_comms.DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
        ' int(9) is 1 when the alert message box is checked; DefaultToEditor defaults it to 1.
        Smart_Display_comms.DM600_config.int(9) = If(AlertMessageCheckBox.Checked, 1, 0)



        ' The relay title is stored as typed, without the padding applied to the display messages.
        Smart_Display_comms.DM600_config.relay_A_title = txtRelayTitle.Text


        ' Battery and relay alerts are stored as 0/1 flags in int(14) and int(15).
        Smart_Display_comms.DM600_config.int(14) = If(chkBatteryAlert.Checked, 1, 0)
        Smart_Display_comms.DM600_config.int(15) = If(chkRelayAlert.Checked, 1, 0)


        ' Always returns False and clears loading, so after this call Draw_X_Y_Grid1 and the
        ' change handlers act on edits again.
        write_editor_into_DM650TM_config = False
        loading = False
    End Function

    ''' <summary>
    ''' Resets the config to defaults. It loads the default input file, sets fixed values in the
    ''' floats, int and message arrays, selects "0" in the message combo boxes, and resets the tag
    ''' manifest fields. It then calls scale_ranges, as long as loading is still False at the end.
    ''' </summary>
    Public Sub DefaultToEditor()
        Dim specialfolder As New specialfolder
        ' With On Error Resume Next, a failing statement below, such as the XML load, is skipped
        ' and the reset carries on with the next line.
        On Error Resume Next
        Dim default_file As String = Nothing

        'resets the input settings


        Me.Cursor = Cursors.WaitCursor

        ' The path is built from the common application data folder and Customise.Supplier_Name,
        ' so it doesn't depend on the signed-in user.
        default_file = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"

        ' loading is cleared here so that the scale_ranges call at the end runs, unless something
        ' in between sets it again.
        loading = False
        Smart_Display_comms.get_DM600_input_xml(default_file)
        Mode = "RTD"
        input_units = "°C" 'centigrade

        ' config_input_byte(0) is forced to 1 after the load, replacing whatever the file held.
        Smart_Display_comms.DM600_config.config_input_byte(0) = 1
        ' in_min and in_max come from config_input_float(2) and (3) of the loaded file. These same
        ' two values bound the default message ranges below.
        in_min = Smart_Display_comms.DM600_config.config_input_float(2)
        in_max = Smart_Display_comms.DM600_config.config_input_float(3)

        ''Reset all of the options



        ' display options
        Smart_Display_comms.DM600_config.floats(0) = updSensorOffset.Value 'sensor offset
        Smart_Display_comms.DM600_config.floats(1) = updDisplaySetpointC.Value ' display bias
        Smart_Display_comms.DM600_config.floats(2) = 0 ' display bias

        Smart_Display_comms.DM600_config.floats(3) = 100 'time in seconds
        Smart_Display_comms.DM600_config.floats(4) = 25 'rts box setpoint
        Smart_Display_comms.DM600_config.floats(5) = 1 ' rts deadband

        Smart_Display_comms.DM600_config.floats(6) = 20 ' rts low band
        Smart_Display_comms.DM600_config.floats(7) = 30 ' rts high band
        Smart_Display_comms.DM600_config.floats(8) = 25 'tc box setpoint
        Smart_Display_comms.DM600_config.floats(9) = 1 ' tc deadband

        Smart_Display_comms.DM600_config.floats(10) = 20 ' tc low band
        Smart_Display_comms.DM600_config.floats(11) = 30 ' tc high band
        Smart_Display_comms.DM600_config.floats(12) = 500 'compensating resistor
        Smart_Display_comms.DM600_config.floats(13) = 30 ' rate sample

        Smart_Display_comms.DM600_config.floats(14) = 0  '4/20ma offset
        Smart_Display_comms.DM600_config.floats(15) = 0 '4/20ma span

        ' The per-index comments give the meaning of each int slot. int(2)=0 matches the °C unit
        ' set in input_units above.
        Smart_Display_comms.DM600_config.int(0) = 4 '4 wire balco 500
        Smart_Display_comms.DM600_config.int(1) = 3 'rtd type 3
        Smart_Display_comms.DM600_config.int(2) = 0  ' centigrade display
        Smart_Display_comms.DM600_config.int(3) = 1  '1=rtd/tc sensor' 0=internal temperature sensor
        Smart_Display_comms.DM600_config.int(4) = 0  ' 0-3-4 version
        Smart_Display_comms.DM600_config.int(5) = 8  ' thermocouple type 8
        Smart_Display_comms.DM600_config.int(6) = 1  ' resolution .1 max

        Smart_Display_comms.DM600_config.int(7) = 0  'relay A function 0 relay A on off, 1 relay a setpoint 2 varification

        Smart_Display_comms.DM600_config.int(8) = 0  ' unused 
        Smart_Display_comms.DM600_config.int(9) = 1 'normal alarm type with choice of relay messages

        Smart_Display_comms.DM600_config.int(10) = 0 ' 4/20ma output type 0 = disabled
        Smart_Display_comms.DM600_config.int(11) = 0  'unused
        Smart_Display_comms.DM600_config.int(12) = 0  'unused
        Smart_Display_comms.DM600_config.int(13) = 0  'unused
        Smart_Display_comms.DM600_config.int(14) = 0
        Smart_Display_comms.DM600_config.int(15) = 0


        ' The wait cursor ends here, although the control updates below still run.
        Me.Cursor = Cursors.Default 'set the cursor back to the normal position

        cboRTDSelection.Visible = False
        cboTCSelection.Visible = False

        ' default alarm messages

        Smart_Display_comms.DM600_config.display_message_float(0) = Smart_Display_comms.DM600_config.config_input_float(2)
        Smart_Display_comms.DM600_config.display_message_float(1) = 0
        Smart_Display_comms.DM600_config.display_message_float(2) = 10
        Smart_Display_comms.DM600_config.display_message_float(3) = 18
        Smart_Display_comms.DM600_config.display_message_float(4) = 22
        Smart_Display_comms.DM600_config.display_message_float(5) = 30
        Smart_Display_comms.DM600_config.display_message_float(6) = 100
        Smart_Display_comms.DM600_config.display_message_float(7) = Smart_Display_comms.DM600_config.config_input_float(3)

        ' The default texts carry trailing spaces, which Draw_X_Y_Grid1 removes with TrimEnd
        ' before showing them.
        Smart_Display_comms.DM600_config.display_message(0) = "Custom  Message 1              "
        Smart_Display_comms.DM600_config.display_message(1) = "Custom  Message 2              "
        Smart_Display_comms.DM600_config.display_message(2) = "Custom  Message 3              "
        Smart_Display_comms.DM600_config.display_message(3) = "Custom  Message 4              "
        Smart_Display_comms.DM600_config.display_message(4) = "Custom  Message 5              "
        Smart_Display_comms.DM600_config.display_message(5) = "Custom  Message 6              "
        Smart_Display_comms.DM600_config.display_message(6) = "Custom  Message 7              "


        ' All eight temperature flags start True; temperature_selection exposes them as a Boolean
        ' table.
        Smart_Display_comms.DM600_config.display_temperature_on(0) = True
        Smart_Display_comms.DM600_config.display_temperature_on(1) = True
        Smart_Display_comms.DM600_config.display_temperature_on(2) = True
        Smart_Display_comms.DM600_config.display_temperature_on(3) = True
        Smart_Display_comms.DM600_config.display_temperature_on(4) = True
        Smart_Display_comms.DM600_config.display_temperature_on(5) = True
        Smart_Display_comms.DM600_config.display_temperature_on(6) = True
        Smart_Display_comms.DM600_config.display_temperature_on(7) = True


        ' All eight alerts start off, so Draw_X_Y_Grid1 unchecks every alert box.
        Smart_Display_comms.DM600_config.display_alert(0) = False
        Smart_Display_comms.DM600_config.display_alert(1) = False
        Smart_Display_comms.DM600_config.display_alert(2) = False
        Smart_Display_comms.DM600_config.display_alert(3) = False
        Smart_Display_comms.DM600_config.display_alert(4) = False
        Smart_Display_comms.DM600_config.display_alert(5) = False
        Smart_Display_comms.DM600_config.display_alert(6) = False
        Smart_Display_comms.DM600_config.display_alert(7) = False


        ' Message A and B selections start at 0. Draw_X_Y_Grid1 turns these into SelectedIndex 0
        ' in the combo boxes.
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

        'relay messages
        ComboBoxMsgA0.SelectedItem = "0"
        ComboBoxMsgA1.SelectedItem = "0"
        ComboBoxMsgA2.SelectedItem = "0"
        ComboBoxMsgA3.SelectedItem = "0"
        ComboBoxMsgA4.SelectedItem = "0"
        ComboBoxMsgA5.SelectedItem = "0"
        ComboBoxMsgA6.SelectedItem = "0"
        ComboBoxMsgA7.SelectedItem = "0"
        ComboBoxMsgB0.SelectedItem = "0"
        ComboBoxMsgB1.SelectedItem = "0"
        ComboBoxMsgB2.SelectedItem = "0"
        ComboBoxMsgB3.SelectedItem = "0"
        ComboBoxMsgB4.SelectedItem = "0"
        ComboBoxMsgB5.SelectedItem = "0"
        ComboBoxMsgB6.SelectedItem = "0"
        ComboBoxMsgB7.SelectedItem = "0"

        'relay alarm messages
        Smart_Display_comms.DM600_config.relay_message_on_A(0) = 6
        Smart_Display_comms.DM600_config.relay_message_on_A(1) = 7

        ' Logging defaults are a rate and rollover of 0, at most 5000 logs, and no delayed start.
        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_rollover = 0

        smart_display_tag_manifest.Max_Logs = 5000

        smart_display_tag_manifest.delayed_start = 0

        smart_display_tag_manifest.password_byte_0 = 0
        smart_display_tag_manifest.password_byte_1 = 0
        smart_display_tag_manifest.password_byte_2 = 0
        smart_display_tag_manifest.password_byte_3 = 0
        DM600_config.relay_A_title = "RELAY     "


        ' tag information
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"
        smart_display_tag_manifest.log_unit_string = "PV"


        ' scale_ranges runs only when loading is still False, which the assignment near the top
        ' sets unless a later step changed it.
        If loading = False Then
            scale_ranges()

        End If

    End Sub
    ''' <summary>
    ''' Copies the seven trimmed message texts, eight alert flags and sixteen message selections
    ''' from DM600_config into the controls. It does nothing while loading is True. Each stored
    ''' selection must be -1 or a valid index into its combo box, because WinForms rejects any other
    ''' SelectedIndex.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        ''this draws all of the editor items  for the DM650TM.

        'Ad_Message
        If Not loading Then
            ' TrimEnd strips the space padding added when the text was saved, so the user edits
            ' only the visible text.
            TextBoxmessage0.Text = DM600_config.display_message(0).TrimEnd
            TextBoxmessage1.Text = DM600_config.display_message(1).TrimEnd
            TextBoxmessage2.Text = DM600_config.display_message(2).TrimEnd
            TextBoxmessage3.Text = DM600_config.display_message(3).TrimEnd
            TextBoxmessage4.Text = DM600_config.display_message(4).TrimEnd
            TextBoxmessage5.Text = DM600_config.display_message(5).TrimEnd
            TextBoxmessage6.Text = DM600_config.display_message(6).TrimEnd

            'alert
            CheckBoxAlert0.Checked = DM600_config.display_alert(0)
            CheckBoxAlert1.Checked = DM600_config.display_alert(1)
            CheckBoxAlert2.Checked = DM600_config.display_alert(2)
            CheckBoxAlert3.Checked = DM600_config.display_alert(3)
            CheckBoxAlert4.Checked = DM600_config.display_alert(4)
            CheckBoxAlert5.Checked = DM600_config.display_alert(5)
            CheckBoxAlert6.Checked = DM600_config.display_alert(6)
            CheckBoxAlert7.Checked = DM600_config.display_alert(7)

            ''messageA
            ComboBoxMsgA0.SelectedIndex = DM600_config.display_messageA_on(0)
            ComboBoxMsgA1.SelectedIndex = DM600_config.display_messageA_on(1)
            ComboBoxMsgA2.SelectedIndex = DM600_config.display_messageA_on(2)
            ComboBoxMsgA3.SelectedIndex = DM600_config.display_messageA_on(3)
            ComboBoxMsgA4.SelectedIndex = DM600_config.display_messageA_on(4)
            ComboBoxMsgA5.SelectedIndex = DM600_config.display_messageA_on(5)
            ComboBoxMsgA6.SelectedIndex = DM600_config.display_messageA_on(6)
            ComboBoxMsgA7.SelectedIndex = DM600_config.display_messageA_on(7)

            'messageB
            ComboBoxMsgB0.SelectedIndex = DM600_config.display_messageB_on(0)
            ComboBoxMsgB1.SelectedIndex = DM600_config.display_messageB_on(1)
            ComboBoxMsgB2.SelectedIndex = DM600_config.display_messageB_on(2)
            ComboBoxMsgB3.SelectedIndex = DM600_config.display_messageB_on(3)
            ComboBoxMsgB4.SelectedIndex = DM600_config.display_messageB_on(4)
            ComboBoxMsgB5.SelectedIndex = DM600_config.display_messageB_on(5)
            ComboBoxMsgB6.SelectedIndex = DM600_config.display_messageB_on(6)
            ComboBoxMsgB7.SelectedIndex = DM600_config.display_messageB_on(7)
        End If

    End Sub
    ''' <summary>
    ''' Builds a one-column Decimal table whose header includes the current unit, with seven rows
    ''' from display_message_float(0) to (6). Each value is formatted with two decimals and
    ''' converted back to Decimal by the column. For example, 18 becomes "18.00" and then 18.00.
    ''' </summary>
    Function X_Y_Table1() As System.Data.DataTable
        ' Returns a System.Data.DataTable suitable for data binding.
        '   the x column
        Dim dt As New DataTable
        dt.Columns.Add("Range " & input_units, GetType(Decimal))


        '    the y column,
        For R As Integer = 1 To 7
            dt.Rows.Add(Format(DM600_config.display_message_float(R - 1), "##0.00"))
        Next
        '  Return the populated data table
        X_Y_Table1 = dt
    End Function
    ''' <summary>
    ''' Returns eight Boolean rows, one per display_temperature_on entry, in index order 0 to 7.
    ''' </summary>
    Function temperature_selection() As System.Data.DataTable
        ' Returns a System.Data.DataTable suitable for data binding.
        '   the x column
        Dim dt As New DataTable
        dt.Columns.Add("temperature_select", System.Type.GetType("System.Boolean"))
        For R As Byte = 1 To 8
            dt.Rows.Add(Smart_Display_comms.DM600_config.display_temperature_on(R - 1))
        Next

        '  Return the populated data table
        temperature_selection = dt
    End Function

    ''' <summary>
    ''' Returns a table that has only the Byte column Message and no rows.
    ''' </summary>
    Function message_selection_A() As System.Data.DataTable

        Dim dt As New DataTable
        dt.Columns.Add("Message", GetType(Byte))

        Return dt
    End Function
    ''' <summary>
    ''' Returns eight Byte rows, one per display_messageB_on entry, in index order 0 to 7.
    ''' </summary>
    Function message_selection_B() As System.Data.DataTable
        ' Returns a System.Data.DataTable suitable for data binding.
        '   the x column
        Dim dt As New DataTable
        dt.Columns.Add("Message", GetType(Byte))



        '    the y column,
        For R As Byte = 1 To 8
            dt.Rows.Add(Smart_Display_comms.DM600_config.display_messageB_on(R - 1))
        Next

        '  Return the populated data table
        message_selection_B = dt
    End Function

    ''' <summary>
    ''' Shows ToolStripWarning for text edits made while loading is False.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button is checked and when it is unchecked, so this
    ''' writes 0 to int(2) on both changes. The °F handler runs on the same switch and writes 1.
    ''' </summary>
    Private Sub RadioButton_degC_CheckedChanged(sender As Object, e As EventArgs) Handles rbDisplayUnitC.CheckedChanged
        If loading = False Then
            DM600_config.int(2) = 0 'temperature unit
            ToolStripWarning.Visible = True
            ' The grid is redrawn first. The two calls after it then set setpoint and range
            ' visibility from the current radio state.
            Draw_X_Y_Grid1()
            DisplayDiffrentSetpoints()
            ChangeAdMessageRangeUnit()

            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the °C handler with the value 1. It runs whenever the °F button is checked or
    ''' unchecked, and only while loading is False.
    ''' </summary>
    Private Sub RadioButton_degF_CheckedChanged(sender As Object, e As EventArgs) Handles rbDisplayUnitF.CheckedChanged
        If loading = False Then
            DM600_config.int(2) = 1  'temperature unit

            ToolStripWarning.Visible = True
            Draw_X_Y_Grid1()
            DisplayDiffrentSetpoints()
            ChangeAdMessageRangeUnit()
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Shows the seven °C or the seven °F range controls and copies the visible set's values into
    ''' LabelCopyRange0 to 6. If neither radio button is checked, nothing changes.
    ''' </summary>
    Private Sub ChangeAdMessageRangeUnit()
        If rbDisplayUnitC.Checked Then
            LabelRangeHeader.Text = "Range  °C"
            NumericUpDownRange1.Visible = True
            NumericUpDownRange2.Visible = True
            NumericUpDownRange3.Visible = True
            NumericUpDownRange4.Visible = True
            NumericUpDownRange5.Visible = True
            NumericUpDownRange6.Visible = True
            NumericUpDownRange7.Visible = True

            NumericUpDownRange1_F.Visible = False
            NumericUpDownRange2_F.Visible = False
            NumericUpDownRange3_F.Visible = False
            NumericUpDownRange4_F.Visible = False
            NumericUpDownRange5_F.Visible = False
            NumericUpDownRange6_F.Visible = False
            NumericUpDownRange7_F.Visible = False


            ' Each Decimal value is turned into label text using the current culture's number
            ' format.
            LabelCopyRange0.Text = NumericUpDownRange1.Value
            LabelCopyRange1.Text = NumericUpDownRange2.Value
            LabelCopyRange2.Text = NumericUpDownRange3.Value
            LabelCopyRange3.Text = NumericUpDownRange4.Value
            LabelCopyRange4.Text = NumericUpDownRange5.Value
            LabelCopyRange5.Text = NumericUpDownRange6.Value
            LabelCopyRange6.Text = NumericUpDownRange7.Value
        ElseIf rbDisplayUnitF.Checked Then
            LabelRangeHeader.Text = "Range  °F"

            NumericUpDownRange1.Visible = False
            NumericUpDownRange2.Visible = False
            NumericUpDownRange3.Visible = False
            NumericUpDownRange4.Visible = False
            NumericUpDownRange5.Visible = False
            NumericUpDownRange6.Visible = False
            NumericUpDownRange7.Visible = False

            NumericUpDownRange1_F.Visible = True
            NumericUpDownRange2_F.Visible = True
            NumericUpDownRange3_F.Visible = True
            NumericUpDownRange4_F.Visible = True
            NumericUpDownRange5_F.Visible = True
            NumericUpDownRange6_F.Visible = True
            NumericUpDownRange7_F.Visible = True

            LabelCopyRange0.Text = NumericUpDownRange1_F.Value
            LabelCopyRange1.Text = NumericUpDownRange2_F.Value
            LabelCopyRange2.Text = NumericUpDownRange3_F.Value
            LabelCopyRange3.Text = NumericUpDownRange4_F.Value
            LabelCopyRange4.Text = NumericUpDownRange5_F.Value
            LabelCopyRange5.Text = NumericUpDownRange6_F.Value
            LabelCopyRange6.Text = NumericUpDownRange7_F.Value
        End If
    End Sub


    ''' <summary>
    ''' Any state other than °C checked, including neither button checked, shows the °F setpoint
    ''' control and label.
    ''' </summary>
    Private Sub DisplayDiffrentSetpoints()
        If rbDisplayUnitC.Checked Then

            updDisplaySetpointC.Visible = True
            updDisplaySetpointF.Visible = False
            lblSetpointDegC.Visible = True
            lblSetpointDegF.Visible = False
        Else

            updDisplaySetpointC.Visible = False
            updDisplaySetpointF.Visible = True
            lblSetpointDegC.Visible = False
            lblSetpointDegF.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the °C bias into the °F control as value × 1.8, with no 32 added; for example, 5
    ''' becomes 9. The result must fall within updDisplaySetpointF's Minimum and Maximum, or
    ''' NumericUpDown rejects it.
    ''' </summary>
    Private Sub display_bias_ValueChanged(sender As Object, e As EventArgs) Handles updDisplaySetpointC.ValueChanged
        If Not loading Then
            ' loading is True during this write, so any handler that checks loading skips its work
            ' while the °F control changes.
            loading = True
            updDisplaySetpointF.Value = Convert.ToDouble(updDisplaySetpointC.Value) * 1.8

            ' loading can only have been False on entry, so resetting it here restores the earlier
            ' state.
            loading = False

            ' floats(1) keeps the °C value; write_editor_into_DM650TM_config also reads the °C
            ' control.
            DM600_config.floats(1) = updDisplaySetpointC.Value 'display bias  value of floats is held in C
            ToolStripWarning.Visible = True
        End If
    End Sub

End Class
