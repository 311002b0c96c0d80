' Moves DM600 display-module settings between the form's editor controls and the shared
' DM600_config arrays. write_editor_into_DM600_config reads every editor control into the config.
' DefaultToEditor loads input settings from an XML file under common application data and fills
' the config with fixed defaults. Draw_X_Y_Grid1 pushes config values back into the message, alert
' and selector controls. The table functions turn config arrays into one-column DataTables. A
' shared loading flag keeps the draw routine and the unit handlers from acting while values are
' being loaded.
Imports System.Data.SqlClient
Imports System.Text.ASCIIEncoding
Imports System.Math


Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the editor state into DM600_config slot by slot. Each int() or floats() index has one
    ''' fixed meaning, so moving a control to another index changes what the config holds. It always
    ''' returns False and clears loading on the way out, which lets later change handlers act again.
    ''' </summary>
    Public Function write_editor_into_DM600_config() As Boolean


        ' Picks the unit code and label. If neither radio button is checked, it falls back to °C
        ' but skips DisplayDiffrentSetpoints.
        If (RadioButton_degC.Checked) Then
            DM600_config.int(2) = 0
            input_units = "°C"
            DisplayDiffrentSetpoints()
        ElseIf (RadioButton_degF.Checked) Then
            DM600_config.int(2) = 1
            input_units = "°F"
            DisplayDiffrentSetpoints()
        Else
            DM600_config.int(2) = 0
            input_units = "°C"


        End If


        ' Slots 5 to 7 are zeroed further down and then overwritten by the relay A band values, so
        ' the relay A values are what they end up holding.
        DM600_config.floats(0) = SensorOffset.Value
        DM600_config.floats(1) = display_bias.Value
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100

        If AdvancedModeCheckBox.Checked Then
            DM600_config.int(4) = 1
        Else

            DM600_config.int(4) = 0
        End If

        ' Encodes three exclusive radio buttons as 0, 1 or 2. Any state other than the first two,
        ' including neither checked, gives 2.
        If MaxMinAvgDate.Checked Then
            DM600_config.int(5) = 0
        ElseIf MaxMin.Checked Then
            DM600_config.int(5) = 1
        Else
            DM600_config.int(5) = 2
        End If

        DM600_config.floats(5) = 0
        DM600_config.floats(6) = 0
        DM600_config.floats(7) = 0
        DM600_config.int(11) = cbo_I_phone.SelectedIndex

        ' Only seven range bounds, 0 to 6, are taken from the editor. Index 7 keeps whatever
        ' DefaultToEditor or earlier code set.
        DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        DM600_config.display_message_float(6) = NumericUpDownRange7.Value

        ' Stores the CheckState enum value: Unchecked is 0, Checked is 1 and Indeterminate is 2.
        DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        DM600_config.display_alert(7) = CheckBoxAlert7.CheckState


        ' Stores each combo's selected item text. Every combo needs a selection, because a Nothing
        ' SelectedItem makes ToString throw here.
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


        DM600_config.relay_message_on_B(0) = ComboBoxrelaymessage_on_B.SelectedIndex
        DM600_config.relay_message_on_B(1) = ComboBoxrelaymessage_off_B.SelectedIndex


        ' PadRight makes each message at least 33 characters, so "Hi" becomes 2 letters plus 31
        ' spaces. Longer text is kept at its full length and is not cut.
        DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " ")
        DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " ")
        DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " ")
        DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " ")
        DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " ")
        DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " ")
        DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " ")

        ' Relay A uses floats 4 to 7 and relay B uses 8 to 11, each as setpoint, dead band, low
        ' band and high band in that index order.
        DM600_config.floats(4) = SetPoint_A.Value
        DM600_config.floats(7) = HighBand_A.Value
        DM600_config.floats(6) = LowBand_A.Value
        DM600_config.floats(5) = DeadBand_A.Value
        DM600_config.int(6) = cboRelay_A_Action.SelectedIndex


        ' Writes the same relay message indices as above again, with the same values.
        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        DM600_config.floats(8) = SetPoint_b.Value
        DM600_config.floats(11) = HighBand_B.Value
        DM600_config.floats(10) = LowBand_B.Value
        DM600_config.floats(9) = DeadBand_B.Value
        DM600_config.int(7) = cboRelay_B_Action.SelectedIndex

        DM600_config.relay_message_on_B(0) = ComboBoxrelaymessage_on_B.SelectedIndex
        DM600_config.relay_message_on_B(1) = ComboBoxrelaymessage_off_B.SelectedIndex

        ' Relay titles are padded to at least 10 characters, matching the width of the default
        ' "RELAY 1   ".
        DM600_config.relay_A_title = RelayA_title.Text.PadRight(10, " ")
        DM600_config.relay_b_title = RelayB_Title.Text.PadRight(10, " ")

        DM600_config.floats(15) = presetSensorC.Value


        If PresetInput.Checked Then
            DM600_config.int(1) = 1
        Else
            DM600_config.int(1) = 0
        End If


        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(9) = 1
        Else
            DM600_config.int(9) = 0
        End If

        If Relay_on_timestamp.Checked = True Then
            DM600_config.int(14) = 0
        ElseIf Relay_button.Checked = True Then
            DM600_config.int(14) = 1
        Else
            DM600_config.int(14) = 2
        End If

        If TripAlert.Checked = True Then
            DM600_config.int(15) = 1
        Else
            DM600_config.int(15) = 0
        End If

        ' Maps the list position to a stored interval: index 0 gives 10 and index 4 gives 120. Any
        ' index past 8, or -1 when nothing is selected, falls to 7200.
        If cboAvgLogUpdateRate.SelectedIndex = 0 Then
            DM600_config.int(13) = 10
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 1 Then
            DM600_config.int(13) = 20
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 2 Then
            DM600_config.int(13) = 30
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 3 Then
            DM600_config.int(13) = 60
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 4 Then
            DM600_config.int(13) = 120
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 5 Then
            DM600_config.int(13) = 300
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 6 Then
            DM600_config.int(13) = 600
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 7 Then
            DM600_config.int(13) = 1800
        ElseIf cboAvgLogUpdateRate.SelectedIndex = 8 Then
            DM600_config.int(13) = 3600
        Else
            DM600_config.int(13) = 7200
        End If
        ' This copies the averaging count from the control into int(12).
        DM600_config.int(12) = NoAvgReadings.Value

        write_editor_into_DM600_config = False
        loading = False


    End Function


    ''' <summary>
    ''' Resets the editor's backing config to factory defaults for an RTD input in °C. It loads the
    ''' input definition from the XML first, because in_min, in_max and the outer display range
    ''' bounds are read from config_input_float after the load.
    ''' </summary>
    Public Sub DefaultToEditor()
        By_part_pages.tabTM11_input.Visible = True

        Dim specialfolder As New specialfolder()

        Dim app_data_path As String



        ' Any runtime error from here on is skipped and execution goes on with the next statement.
        ' A failed XML load or a missing control does not stop the defaults from being applied.
        On Error Resume Next

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        loading = False

        ' Builds the path from the common application data folder, Supplier_Name and a fixed
        ' relative path to one XML file.
        app_data_path = (specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)).ToString + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"

        'load module config from app data


        loading = False
        get_DM600_input_xml(app_data_path)


        Mode = "RTD"
        input_units = "°C"
        ' Forces the first input config byte to 1 after the XML load, so this value wins over
        ' whatever the file held.
        DM600_config.config_input_byte(0) = 1

        in_min = DM600_config.config_input_float(2)
        in_max = DM600_config.config_input_float(3)


        ' Offset and bias are kept from the current controls, while every other float slot is
        ' reset to a fixed default.
        DM600_config.floats(0) = SensorOffset.Value
        DM600_config.floats(1) = display_bias.Value
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100
        ' Relay A and relay B get the same defaults: setpoint 25, dead band 1, low band 20 and
        ' high band 30.
        DM600_config.floats(4) = 25
        DM600_config.floats(5) = 1
        DM600_config.floats(6) = 20
        DM600_config.floats(7) = 30
        DM600_config.floats(8) = 25
        DM600_config.floats(9) = 1
        DM600_config.floats(10) = 20
        DM600_config.floats(11) = 30
        DM600_config.floats(12) = 0
        DM600_config.floats(13) = 0
        DM600_config.floats(14) = 0
        DM600_config.floats(15) = 0
        DM600_config.int(0) = 4
        DM600_config.int(1) = 0
        DM600_config.int(2) = 0
        DM600_config.int(3) = 1
        DM600_config.int(4) = 0
        DM600_config.int(5) = 1
        DM600_config.int(6) = 0                         'no relay setpoint
        DM600_config.int(7) = 0                         'no relay setpoint
        DM600_config.int(8) = 0                         'no port C
        DM600_config.int(9) = 0
        DM600_config.int(10) = 0                         ' baudrate 1200 port c
        DM600_config.int(11) = 0
        DM600_config.int(12) = 500                       ' samples to average 500
        DM600_config.int(13) = 10
        ' int(14) = 1 is the value write_editor_into_DM600_config stores when Relay_button is
        ' checked.
        DM600_config.int(14) = 1
        DM600_config.int(15) = 0   'no trip alert date and  time


        Cursor = System.Windows.Forms.Cursors.Default

        cboRTD.Visible = False
        cboTC.Visible = False

        ' The first and last range bounds follow the input's span from config_input_float(2) and
        ' (3). The six inner bounds are fixed at 0, 10, 18, 22, 30 and 100.
        DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
        DM600_config.display_message_float(1) = 0
        DM600_config.display_message_float(2) = 10
        DM600_config.display_message_float(3) = 18
        DM600_config.display_message_float(4) = 22
        DM600_config.display_message_float(5) = 30
        DM600_config.display_message_float(6) = 100
        DM600_config.display_message_float(7) = DM600_config.config_input_float(3)

        DM600_config.display_message(0) = ("Custom Message 1               ")
        DM600_config.display_message(1) = ("Custom Message 2               ")
        DM600_config.display_message(2) = ("Custom Message 3               ")
        DM600_config.display_message(3) = ("Custom Message 4               ")
        DM600_config.display_message(4) = ("Custom Message 5               ")
        DM600_config.display_message(5) = ("Custom Message 6               ")
        DM600_config.display_message(6) = ("Custom Message 7               ")

        ' The string arrays are given the integer 0, which VB converts to the text "0" if the
        ' element type is String.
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

        ' Both relays use message index 6 for on and 7 for off by default.
        DM600_config.relay_message_on_A(0) = 6
        DM600_config.relay_message_on_A(1) = 7
        DM600_config.relay_message_on_B(0) = 6
        DM600_config.relay_message_on_B(1) = 7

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


        cbo_I_phone.SelectedIndex = 0
        DM600_config.relay_A_title = "RELAY 1   "
        DM600_config.relay_b_title = "RELAY 2   "

        ' Placeholder text shown until the tag details are read from the device.
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"


        ' loading was set to False earlier in this method, so scale_ranges runs unless the XML
        ' load or other called code sets it again.
        If loading = False Then


            scale_ranges()
        End If


    End Sub

    ''' <summary>
    ''' Copies custom messages, alert flags, message selections and the alert option from
    ''' DM600_config into their controls. It does nothing while loading is True. It is called again
    ''' from the unit radio-button handlers.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        If loading = False Then
            ' TrimEnd removes the padding that write_editor_into_DM600_config adds, so a
            ' 33-character padded "Hi" shows as "Hi".
            TextBoxmessage0.Text = DM600_config.display_message(0).TrimEnd()
            TextBoxmessage1.Text = DM600_config.display_message(1).TrimEnd()
            TextBoxmessage2.Text = DM600_config.display_message(2).TrimEnd()
            TextBoxmessage3.Text = DM600_config.display_message(3).TrimEnd()
            TextBoxmessage4.Text = DM600_config.display_message(4).TrimEnd()
            TextBoxmessage5.Text = DM600_config.display_message(5).TrimEnd()
            TextBoxmessage6.Text = DM600_config.display_message(6).TrimEnd()

            CheckBoxAlert0.Checked = DM600_config.display_alert(0)
            CheckBoxAlert1.Checked = DM600_config.display_alert(1)
            CheckBoxAlert2.Checked = DM600_config.display_alert(2)
            CheckBoxAlert3.Checked = DM600_config.display_alert(3)
            CheckBoxAlert4.Checked = DM600_config.display_alert(4)
            CheckBoxAlert5.Checked = DM600_config.display_alert(5)
            CheckBoxAlert6.Checked = DM600_config.display_alert(6)
            CheckBoxAlert7.Checked = DM600_config.display_alert(7)

            ' Each stored value must be a valid index for its combo. An index past the item count
            ' makes the SelectedIndex setter throw.
            ComboBoxMsgA0.SelectedIndex = DM600_config.display_messageA_on(0)
            ComboBoxMsgA1.SelectedIndex = DM600_config.display_messageA_on(1)
            ComboBoxMsgA2.SelectedIndex = DM600_config.display_messageA_on(2)
            ComboBoxMsgA3.SelectedIndex = DM600_config.display_messageA_on(3)
            ComboBoxMsgA4.SelectedIndex = DM600_config.display_messageA_on(4)
            ComboBoxMsgA5.SelectedIndex = DM600_config.display_messageA_on(5)
            ComboBoxMsgA6.SelectedIndex = DM600_config.display_messageA_on(6)
            ComboBoxMsgA7.SelectedIndex = DM600_config.display_messageA_on(7)

            ComboBoxMsgB0.SelectedIndex = DM600_config.display_messageB_on(0)
            ComboBoxMsgB1.SelectedIndex = DM600_config.display_messageB_on(1)
            ComboBoxMsgB2.SelectedIndex = DM600_config.display_messageB_on(2)
            ComboBoxMsgB3.SelectedIndex = DM600_config.display_messageB_on(3)
            ComboBoxMsgB4.SelectedIndex = DM600_config.display_messageB_on(4)
            ComboBoxMsgB5.SelectedIndex = DM600_config.display_messageB_on(5)
            ComboBoxMsgB6.SelectedIndex = DM600_config.display_messageB_on(6)
            ComboBoxMsgB7.SelectedIndex = DM600_config.display_messageB_on(7)

            ' Only the exact value 1 checks the box; 0 or anything else leaves it cleared.
            If DM600_config.int(9) = 1 Then
                AlertMessageCheckBox.Checked = True
            Else
                AlertMessageCheckBox.Checked = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns a one-column Decimal table with the seven range bounds, indices 0 to 6. The column
    ''' title carries the current units, for example "Range °C".
    ''' </summary>
    Function X_Y_Table1() As DataTable

        Dim range_table As New DataTable

        range_table.Columns.Add("Range " + input_units, GetType(Decimal))

        ' The Byte loop runs 1 to 7 and reads index idx - 1, so rows hold elements 0 to 6 in
        ' order.
        For idx As Byte = 1 To 7

            ' Format rounds to two decimals and returns text, which the Decimal column turns back
            ' into a number: 22 becomes "22.00" and then 22.00.
            range_table.Rows.Add(Format(DM600_config.display_message_float(idx - 1), "##0.00"))


        Next

        Return range_table

    End Function


    ''' <summary>
    ''' Builds an eight-row Boolean table from display_temperature_on elements 0 to 7.
    ''' </summary>
    Function temperature_selection() As DataTable

        Dim temperature_table As New DataTable

        temperature_table.Columns.Add("temperature_select", GetType(Boolean))

        For idx As Byte = 1 To 8
            temperature_table.Rows.Add(DM600_config.display_temperature_on(idx - 1))
        Next
        Return temperature_table

    End Function

    ''' <summary>
    ''' Builds an eight-row Boolean table from display_alert elements 0 to 7. Eight rows are read
    ''' here while the editor has eight alert check boxes, one more than the seven range rows.
    ''' </summary>
    Function alert_selection() As DataTable

        Dim alert_table As New DataTable

        alert_table.Columns.Add("alert_select", GetType(Boolean))

        For idx As Byte = 1 To 8
            alert_table.Rows.Add(DM600_config.display_alert(idx - 1))
        Next
        Return alert_table

    End Function

    ''' <summary>
    ''' Builds an eight-row Byte table of message selections for relay A. Each stored value must
    ''' convert to a number from 0 to 255, or adding the row fails.
    ''' </summary>
    Function message_selection_A() As DataTable

        Dim message_table_A As New DataTable

        message_table_A.Columns.Add("Message", GetType(Byte))

        For idx As Byte = 1 To 8
            message_table_A.Rows.Add(DM600_config.display_messageA_on(idx - 1))
        Next
        Return message_table_A

    End Function

    ''' <summary>
    ''' Same as message_selection_A, but reads display_messageB_on for relay B.
    ''' </summary>
    Function message_selection_B() As DataTable

        Dim message_table_B As New DataTable

        message_table_B.Columns.Add("Message", GetType(Byte))

        For idx As Byte = 1 To 8
            message_table_B.Rows.Add(DM600_config.display_messageB_on(idx - 1))
        Next
        Return message_table_B

    End Function


    ''' <summary>
    ''' Shows ToolStripWarning once the user edits the text. There is no Handles clause, so it runs
    ''' only if it is attached with AddHandler.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then
            ToolStripWarning.Visible = True
        End If
    End Sub



    ''' <summary>
    ''' CheckedChanged fires when a button is unchecked as well as when it is checked, so this runs
    ''' whenever the °C button's state flips. It stores the unit code and refreshes the messages,
    ''' setpoints and range units. While loading, nothing changes.
    ''' </summary>
    Private Sub RadioButton_degC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_degC.CheckedChanged
        If Not loading Then
            DM600_config.int(2) = 0
            ToolStripWarning.Visible = True
            Draw_X_Y_Grid1()
            DisplayDiffrentSetpoints()
            ChangeAdMessageRangeUnit()

        End If


    End Sub


    ''' <summary>
    ''' Mirrors the °C handler with unit code 1. Switching units raises both handlers, because one
    ''' button becomes unchecked and the other checked.
    ''' </summary>
    Private Sub RadioButton_degF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_degF.CheckedChanged
        If Not loading Then
            DM600_config.int(2) = 1
            ToolStripWarning.Visible = True
            Draw_X_Y_Grid1()
            DisplayDiffrentSetpoints()
            ChangeAdMessageRangeUnit()
        End If


    End Sub


End Class
