' Manages the °C/°F display controls of the DM670TM form, keeps two linked display-offset boxes in
' step, syncs the device clock, and saves the DM600_config settings to an XML file. The °C and °F
' radio buttons decide which set of range and offset controls is visible. The two offset handlers
' mirror each other through the shared loading flag, and both store the Celsius value in
' DM600_config.floats(1). SyncClock_Click fills the shared ecodin_ date, time and day fields
' before it calls Command_SYNC_DM600_RTC. Save_DM670_Xml reads DM600_config and ecodin_tag_number
' and writes them in one pass, either to a fixed quick folder or to a path the user picks.
Option Strict On
Imports System.Xml
Imports System.Threading


Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the seven range spinners for the selected unit and hides the other seven. It then
    ''' copies the visible set's values into the LabelCopyRange labels, so the labels always match
    ''' the unit on screen. If neither radio button is checked, nothing changes.
    ''' </summary>
    Private Sub ChangeAdMessageRangeUnit()
        If RadioButton_degC.Checked Then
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

            ' The label index is one lower than the spinner number: NumericUpDownRange1 goes to
            ' LabelCopyRange0, through NumericUpDownRange7 to LabelCopyRange6.
            LabelCopyRange0.Text = CStr(NumericUpDownRange1.Value)
            LabelCopyRange1.Text = CStr(NumericUpDownRange2.Value)
            LabelCopyRange2.Text = CStr(NumericUpDownRange3.Value)
            LabelCopyRange3.Text = CStr(NumericUpDownRange4.Value)
            LabelCopyRange4.Text = CStr(NumericUpDownRange5.Value)
            LabelCopyRange5.Text = CStr(NumericUpDownRange6.Value)
            LabelCopyRange6.Text = CStr(NumericUpDownRange7.Value)

        ElseIf RadioButton_degF.Checked Then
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

            ' The same shifted mapping is used here, but it reads from the Fahrenheit spinners, so
            ' the labels show °F values.
            LabelCopyRange0.Text = CStr(NumericUpDownRange1_F.Value)
            LabelCopyRange1.Text = CStr(NumericUpDownRange2_F.Value)
            LabelCopyRange2.Text = CStr(NumericUpDownRange3_F.Value)
            LabelCopyRange3.Text = CStr(NumericUpDownRange4_F.Value)
            LabelCopyRange4.Text = CStr(NumericUpDownRange5_F.Value)
            LabelCopyRange5.Text = CStr(NumericUpDownRange6_F.Value)
            LabelCopyRange6.Text = CStr(NumericUpDownRange7_F.Value)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the range method, this uses a plain Else, so the Fahrenheit offset and setpoint label
    ''' also show when neither radio button is checked.
    ''' </summary>
    Private Sub DisplayDiffrentSetpoints()
        If (RadioButton_degC.Checked) Then
            display_bias.Visible = True
            display_bias_F.Visible = False
            lblSetpointDegC.Visible = True
            lblSetpointDegF.Visible = False
        Else
            display_bias.Visible = False
            display_bias_F.Visible = True
            lblSetpointDegC.Visible = False
            lblSetpointDegF.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors a Celsius offset edit into the Fahrenheit box. The loading flag blocks the
    ''' ValueChanged event that this raises on display_bias_F from writing back. It also makes both
    ''' handlers do nothing while loading is already set elsewhere.
    ''' </summary>
    Private Sub display_bias_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles display_bias.ValueChanged
        If Not loading Then
            loading = True
            ' The value is only scaled, with no 32 added. For example, 2.5 °C gives 2.5 * 1.8 =
            ' 4.5 in the Fahrenheit box.
            display_bias_F.Value = CDec(CDbl(display_bias.Value) * 1.8)
            loading = False
            ' The config always receives the Celsius box's value, whichever box the user edited.
            ' ToolStripWarning is then shown to flag the change.
            DM600_config.floats(1) = display_bias.Value
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Reverse of the Celsius handler. It scales the Fahrenheit offset back into display_bias under
    ''' the same loading guard.
    ''' </summary>
    Private Sub display_bias_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles display_bias_F.ValueChanged
        If Not loading Then
            loading = True
            ' 0.55555 is close to 1/1.8, so the round trip is near but not exact. For example, 4.5
            ' °F gives 4.5 * 0.55555 = 2.499975 in the Celsius box.
            display_bias.Value = CDec(CDbl(display_bias_F.Value) * 0.55555)
            loading = False
            ' It stores display_bias, not display_bias_F, so floats(1) holds the converted Celsius
            ' value.
            DM600_config.floats(1) = display_bias.Value
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sends the PC's current date, time and weekday to the device. The values go through the
    ''' shared ecodin_ fields, which are set just before Command_SYNC_DM600_RTC is called.
    ''' </summary>
    Private Sub SyncClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncClock.Click
        ' Any runtime error in the steps below jumps to bad, just like a command result that is
        ' not FT_OK.
        On Error GoTo bad
        ' Timer1 is stopped for the length of the command and restarted on both the success path
        ' and the error path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The backslash escapes the slash, so it is written literally whatever the culture's date
        ' separator is. For example, 5 March 2024 gives "05/03/24". HH gives a 24-hour time.
        ecodin_date = Date.Now.ToString("dd\/MM\/yy")
        ecodin_time = Date.Now.ToString("HH:mm:ss")
        ' With VB's default first day of week, Weekday returns 1 for Sunday through 7 for
        ' Saturday. Subtracting 1 gives 0 for Sunday through 6 for Saturday.
        ecodin_Day = CByte(Weekday(Date.Now) - 1)

        ' The empty Then branch means only a non-OK result takes the jump to bad.
        If Command_SYNC_DM600_RTC(dserial, 1) = FT_ERRORS.FT_OK Then
        Else
            GoTo bad
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Error path. It shows a message, then restores the timer and cursor just as the success path
' does.
bad:
        MsgBox("Clear Max Min did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes every DM600_config section as nested XML elements. When quick is True, the file goes
    ''' straight to the quick folder, named filename_quick plus ".xml". Otherwise the user picks a
    ''' path. Any runtime error ends in DoneError.
    ''' </summary>
    Sub Save_DM670_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        On Error GoTo DoneError
        Dim i As Decimal
        Dim currentDate As DateTime = DateTime.Now
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim filename As String = DM670_MODEL
        Dim val_fp As Decimal
        Dim xmlW As XmlTextWriter
        Dim h As Byte
        Dim f_config As New specialfolder

        ' The quick path is built under the common application data folder and Supplier_Name, and
        ' no dialog is shown.
        If (quick) Then
            filename = f_config.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            ' The dialog belongs to the Welcome form and opens in the Config folder, with
            ' config_apppath as the suggested name.
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.InitialDirectory = f_config.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
            Welcome.SaveFileDialog.Filter _
             = "All files (*.xml)|*.xml|" & _
             "All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = config_apppath
            ' FilterIndex is 1-based, so 2 selects the second of the two identical *.xml entries.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = Welcome.SaveFileDialog.FileName
                ' The chosen path is kept in config_apppath, so the next manual save suggests the
                ' same file.
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' On cancel, the method returns before any writer is created, so no file is
                ' touched.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' The writer creates the file, replacing any existing file at that path, and encodes it as
        ' UTF-8.
        xmlW = New XmlTextWriter(filename, System.Text.Encoding.UTF8)
        ' The True argument writes standalone="yes" in the XML declaration.
        xmlW.WriteStartDocument(True)
        ' Indentation must be set before the first element is written to take effect on the whole
        ' document.
        xmlW.Formatting = Formatting.Indented
        xmlW.Indentation = 2

        xmlW.WriteStartElement("DataSet")
        xmlW.WriteStartElement("DATE")
        xmlW.WriteStartElement("FILE_CREATED")
        ' CStr formats the timestamp in the current culture, so the text in FILE_CREATED differs
        ' between machines.
        xmlW.WriteString(CStr(currentDate))
        xmlW.WriteEndElement() '  </FILE_CREATED>
        xmlW.WriteEndElement() '  </DATE>

        xmlW.WriteStartElement("FILE")
        xmlW.WriteStartElement("NAME")
        ' Stores the full path the file was written to, not just its name.
        xmlW.WriteString(filename)
        xmlW.WriteEndElement() '  </NAME>
        xmlW.WriteEndElement() '  </FILE>

        xmlW.WriteStartElement("MODEL")
        xmlW.WriteStartElement("TYPE")
        ' TYPE takes filename_quick as passed by the caller, in both quick and manual mode.
        xmlW.WriteString(filename_quick)
        xmlW.WriteEndElement() '  </TYPE>
        xmlW.WriteEndElement() '  </MODEL>

        ' FLOATS mixes two styles. Elements written with WriteValue use XmlConvert's
        ' culture-independent number format. Elements written with WriteString(CStr(...)) follow
        ' the current culture, so they may contain a comma as the decimal separator.
        xmlW.WriteStartElement("FLOATS")
        xmlW.WriteStartElement("SENSOR_OFFSET")
        xmlW.WriteValue(DM600_config.floats(0))
        xmlW.WriteEndElement() '  </SENSOR_OFFSET>

        xmlW.WriteStartElement("DISPLAY_OFFSET")
        xmlW.WriteValue(DM600_config.floats(1))
        xmlW.WriteEndElement() '  </DISPLAY_OFFSET>

        xmlW.WriteStartElement("BAR_LOW")
        ' BAR_LOW, BAR_HIGH, SETPOINT_A, DEADBAND_A, LOWBAND_B, DEADBAND_B, FLOAT_12 and FLOAT_15
        ' use the culture-dependent CStr form.
        xmlW.WriteString(CStr(DM600_config.floats(2)))
        xmlW.WriteEndElement() '  </BAR_LOW>

        xmlW.WriteStartElement("BAR_HIGH")
        xmlW.WriteString(CStr(DM600_config.floats(3)))
        xmlW.WriteEndElement() '  </BAR_HIGH>

        xmlW.WriteStartElement("SETPOINT_A")
        xmlW.WriteString(CStr(DM600_config.floats(4)))
        xmlW.WriteEndElement() '  </SETPOINT_A>

        xmlW.WriteStartElement("HIGHBAND_A")
        xmlW.WriteValue(DM600_config.floats(5))
        xmlW.WriteEndElement() '  </HIGHBAND_A>

        xmlW.WriteStartElement("LOWBAND_A")
        xmlW.WriteValue(DM600_config.floats(6))
        xmlW.WriteEndElement() '  </LOWBAND_A>

        xmlW.WriteStartElement("DEADBAND_A")
        xmlW.WriteString(CStr(DM600_config.floats(7)))
        xmlW.WriteEndElement() '  </DEADBAND_A>

        xmlW.WriteStartElement("SETPOINT_B")
        xmlW.WriteValue(DM600_config.floats(8))
        xmlW.WriteEndElement() '  </SETPOINT_B>

        xmlW.WriteStartElement("HIGHBAND_B")
        xmlW.WriteValue(DM600_config.floats(9))
        xmlW.WriteEndElement() '  </HIGHBAND_B>

        xmlW.WriteStartElement("LOWBAND_B")
        xmlW.WriteString(CStr(DM600_config.floats(10)))
        xmlW.WriteEndElement() '  </LOWBAND_B>

        xmlW.WriteStartElement("DEADBAND_B")
        xmlW.WriteString(CStr(DM600_config.floats(11)))
        xmlW.WriteEndElement() '  </DEADBAND_B>

        xmlW.WriteStartElement("FLOAT_12")
        xmlW.WriteString(CStr(DM600_config.floats(12)))
        xmlW.WriteEndElement() '  </FLOAT_12>

        xmlW.WriteStartElement("FLOAT_13")
        xmlW.WriteValue(DM600_config.floats(13))
        xmlW.WriteEndElement() '  </FLOAT_13>

        xmlW.WriteStartElement("FLOAT_14")
        xmlW.WriteValue(DM600_config.floats(14))
        xmlW.WriteEndElement() '  </FLOAT_14>

        xmlW.WriteStartElement("FLOAT_15")
        xmlW.WriteString(CStr(DM600_config.floats(15)))
        xmlW.WriteEndElement() '  </FLOAT_15>


        ' Indexes 0 to 6 of display_message_float are written inside FLOATS, after the sixteen
        ' floats entries.
        xmlW.WriteStartElement("MESSAGE_FLOAT_0")
        xmlW.WriteValue(DM600_config.display_message_float(0))
        xmlW.WriteEndElement() '  </MESSAGE_FLOAT_0>
        xmlW.WriteStartElement("MESSAGE_FLOAT_1")
        xmlW.WriteValue(DM600_config.display_message_float(1))
        xmlW.WriteEndElement() '  </MESSAGE_FLOAT_1>
        xmlW.WriteStartElement("MESSAGE_FLOAT_2")
        xmlW.WriteValue(DM600_config.display_message_float(2))
        xmlW.WriteEndElement() '  </MESSAGE_FLOAT_2>
        xmlW.WriteStartElement("MESSAGE_FLOAT_3")
        xmlW.WriteValue(DM600_config.display_message_float(3))
        xmlW.WriteEndElement() '  </MESSAGE_FLOAT_3>
        xmlW.WriteStartElement("MESSAGE_FLOAT_4")
        xmlW.WriteValue(DM600_config.display_message_float(4))
        xmlW.WriteEndElement() '  </MESSAGE_FLOAT_4>
        xmlW.WriteStartElement("MESSAGE_FLOAT_5")
        xmlW.WriteValue(DM600_config.display_message_float(5))
        xmlW.WriteEndElement() '  </MESSAGE_FLOAT_5>
        xmlW.WriteStartElement("MESSAGE_FLOAT_6")
        xmlW.WriteValue(DM600_config.display_message_float(6))
        xmlW.WriteEndElement() '  </MESSAGE_FLOAT_6>

        xmlW.WriteEndElement() '  </FLOATS>

        ' INTS stays open until the last WriteEndElement. Every element from SENSOR through the CJ
        ' profiles is therefore nested inside INTS.
        xmlW.WriteStartElement("INTS")
        xmlW.WriteStartElement("SENSOR")
        ' DM600_config.int entries 0 to 15 map one-to-one onto the sixteen named elements that
        ' follow.
        xmlW.WriteValue(DM600_config.int(0))
        xmlW.WriteEndElement() '  </SENSOR>
        xmlW.WriteStartElement("NO_WIRES")
        xmlW.WriteValue(DM600_config.int(1))
        xmlW.WriteEndElement() '  </NO_WIRES>
        xmlW.WriteStartElement("UNITS")
        xmlW.WriteValue(DM600_config.int(2))
        xmlW.WriteEndElement() '  </UNITS>
        xmlW.WriteStartElement("DISPLAY_RATE")
        xmlW.WriteValue(DM600_config.int(3))
        xmlW.WriteEndElement() '  </DISPLAY_RATE>
        xmlW.WriteStartElement("DISPLAY_MODE")
        xmlW.WriteValue(DM600_config.int(4))
        xmlW.WriteEndElement() '  </DISPLAY_MODE>
        xmlW.WriteStartElement("DISPLAY_DATE")
        xmlW.WriteValue(DM600_config.int(5))
        xmlW.WriteEndElement() '  </DISPLAY_DATE>
        xmlW.WriteStartElement("RELAYA_ON")
        xmlW.WriteValue(DM600_config.int(6))
        xmlW.WriteEndElement() '  </RELAYA_ON>
        xmlW.WriteStartElement("RELAYA_ACTION")
        xmlW.WriteValue(DM600_config.int(7))
        xmlW.WriteEndElement() '  </RELAYA_ACTION>
        xmlW.WriteStartElement("RELAYA_LATCHED")
        xmlW.WriteValue(DM600_config.int(8))
        xmlW.WriteEndElement() '  </RELAYA_LATCHED>
        xmlW.WriteStartElement("RELAYB_ON")
        xmlW.WriteValue(DM600_config.int(9))
        xmlW.WriteEndElement() '  </RELAYB_ON>
        xmlW.WriteStartElement("RELAYB_ACTION")
        xmlW.WriteValue(DM600_config.int(10))
        xmlW.WriteEndElement() '  </RELAYB_ACTION>
        xmlW.WriteStartElement("RELAYB_LATCHED")
        xmlW.WriteValue(DM600_config.int(11))
        xmlW.WriteEndElement() '  </RELAYB_LATCHED>
        xmlW.WriteStartElement("NO_AVG_LOGS")
        xmlW.WriteValue(DM600_config.int(12))
        xmlW.WriteEndElement() '  </NO_AVG_LOGS>
        xmlW.WriteStartElement("AVG_RATE")
        xmlW.WriteValue(DM600_config.int(13))
        xmlW.WriteEndElement() '  </AVG_RATE>
        xmlW.WriteStartElement("BATTERY_ALERT")
        xmlW.WriteValue(DM600_config.int(14))
        xmlW.WriteEndElement() '  </BATTERY_ALERT>
        xmlW.WriteStartElement("TRIP_ALERT")
        xmlW.WriteValue(DM600_config.int(15))
        xmlW.WriteEndElement() '  </TRIP_ALERT>
        
        ' Indexes 0 to 7 of display_alert are written as ALERT0 to ALERT7. The same 0 to 7 pattern
        ' follows for display_temperature_on, display_messageA_on and display_messageB_on.
        xmlW.WriteStartElement("ALERT0")
        xmlW.WriteValue(DM600_config.display_alert(0))
        xmlW.WriteEndElement() '  </ALERT0>
        xmlW.WriteStartElement("ALERT1")
        xmlW.WriteValue(DM600_config.display_alert(1))
        xmlW.WriteEndElement() '  </ALERT1>
        xmlW.WriteStartElement("ALERT2")
        xmlW.WriteValue(DM600_config.display_alert(2))
        xmlW.WriteEndElement() '  </ALERT2>
        xmlW.WriteStartElement("ALERT3")
        xmlW.WriteValue(DM600_config.display_alert(3))
        xmlW.WriteEndElement() '  </ALERT3>
        xmlW.WriteStartElement("ALERT4")
        xmlW.WriteValue(DM600_config.display_alert(4))
        xmlW.WriteEndElement() '  </ALERT4>
        xmlW.WriteStartElement("ALERT5")
        xmlW.WriteValue(DM600_config.display_alert(5))
        xmlW.WriteEndElement() '  </ALERT5>
        xmlW.WriteStartElement("ALERT6")
        xmlW.WriteValue(DM600_config.display_alert(6))
        xmlW.WriteEndElement() '  </ALERT6>
        xmlW.WriteStartElement("ALERT7")
        xmlW.WriteValue(DM600_config.display_alert(7))
        xmlW.WriteEndElement() '  </ALERT7>

        xmlW.WriteStartElement("TEMP_ON0")
        xmlW.WriteValue(DM600_config.display_temperature_on(0))
        xmlW.WriteEndElement() '  </TEMP_ON0>
        xmlW.WriteStartElement("TEMP_ON1")
        xmlW.WriteValue(DM600_config.display_temperature_on(1))
        xmlW.WriteEndElement() '  </TEMP_ON1>
        xmlW.WriteStartElement("TEMP_ON2")
        xmlW.WriteValue(DM600_config.display_temperature_on(2))
        xmlW.WriteEndElement() '  </TEMP_ON2>
        xmlW.WriteStartElement("TEMP_ON3")
        xmlW.WriteValue(DM600_config.display_temperature_on(3))
        xmlW.WriteEndElement() '  </TEMP_ON3>
        xmlW.WriteStartElement("TEMP_ON4")
        xmlW.WriteValue(DM600_config.display_temperature_on(4))
        xmlW.WriteEndElement() '  </TEMP_ON4>
        xmlW.WriteStartElement("TEMP_ON5")
        xmlW.WriteValue(DM600_config.display_temperature_on(5))
        xmlW.WriteEndElement() '  </TEMP_ON5>
        xmlW.WriteStartElement("TEMP_ON6")
        xmlW.WriteValue(DM600_config.display_temperature_on(6))
        xmlW.WriteEndElement() '  </TEMP_ON6>
        xmlW.WriteStartElement("TEMP_ON7")
        xmlW.WriteValue(DM600_config.display_temperature_on(7))
        xmlW.WriteEndElement() '  </TEMP_ON7>

        xmlW.WriteStartElement("MESSAGE_ON0")
        xmlW.WriteValue(DM600_config.display_messageA_on(0))
        xmlW.WriteEndElement() '  </MESSAGE_ON0>

        xmlW.WriteStartElement("MESSAGE_ON1")
        xmlW.WriteValue(DM600_config.display_messageA_on(1))
        xmlW.WriteEndElement() '  </MESSAGE_ON1>

        xmlW.WriteStartElement("MESSAGE_ON2")
        xmlW.WriteValue(DM600_config.display_messageA_on(2))
        xmlW.WriteEndElement() '  </MESSAGE_ON2>

        xmlW.WriteStartElement("MESSAGE_ON3")
        xmlW.WriteValue(DM600_config.display_messageA_on(3))
        xmlW.WriteEndElement() '  </MESSAGE_ON3>

        xmlW.WriteStartElement("MESSAGE_ON4")
        xmlW.WriteValue(DM600_config.display_messageA_on(4))
        xmlW.WriteEndElement() '  </MESSAGE_ON4>

        xmlW.WriteStartElement("MESSAGE_ON5")
        xmlW.WriteValue(DM600_config.display_messageA_on(5))
        xmlW.WriteEndElement() '  </MESSAGE_ON5>

        xmlW.WriteStartElement("MESSAGE_ON6")
        xmlW.WriteValue(DM600_config.display_messageA_on(6))
        xmlW.WriteEndElement() '  </MESSAGE_ON6>

        xmlW.WriteStartElement("MESSAGE_ON7")
        xmlW.WriteValue(DM600_config.display_messageA_on(7))
        xmlW.WriteEndElement() '  </MESSAGE_ON7>

        xmlW.WriteStartElement("MESSAGEB_ON0")
        xmlW.WriteValue(DM600_config.display_messageB_on(0))
        xmlW.WriteEndElement() '  </MESSAGEB_ON0>

        xmlW.WriteStartElement("MESSAGEB_ON1")
        xmlW.WriteValue(DM600_config.display_messageB_on(1))
        xmlW.WriteEndElement() '  </MESSAGEB_ON1>

        xmlW.WriteStartElement("MESSAGEB_ON2")
        xmlW.WriteValue(DM600_config.display_messageB_on(2))
        xmlW.WriteEndElement() '  </MESSAGEB_ON2>

        xmlW.WriteStartElement("MESSAGEB_ON3")
        xmlW.WriteValue(DM600_config.display_messageB_on(3))
        xmlW.WriteEndElement() '  </MESSAGEB_ON3>
        
        xmlW.WriteStartElement("MESSAGEB_ON4")
        xmlW.WriteValue(DM600_config.display_messageB_on(4))
        xmlW.WriteEndElement() '  </MESSAGEB_ON4>

        xmlW.WriteStartElement("MESSAGEB_ON5")
        xmlW.WriteValue(DM600_config.display_messageB_on(5))
        xmlW.WriteEndElement() '  </MESSAGEB_ON5>

        xmlW.WriteStartElement("MESSAGEB_ON6")
        xmlW.WriteValue(DM600_config.display_messageB_on(6))
        xmlW.WriteEndElement() '  </MESSAGEB_ON6>

        xmlW.WriteStartElement("MESSAGEB_ON7")
        xmlW.WriteValue(DM600_config.display_messageB_on(7))
        xmlW.WriteEndElement() '  </MESSAGEB_ON7>

        ' Only indexes 0 and 1 of relay_message_on_A and relay_message_on_B are written.
        xmlW.WriteStartElement("RELAYA_MESSAGE_0")
        xmlW.WriteValue(DM600_config.relay_message_on_A(0))
        xmlW.WriteEndElement() '  </RELAYA_MESSAGE_0>

        xmlW.WriteStartElement("RELAYA_MESSAGE_1")
        xmlW.WriteValue(DM600_config.relay_message_on_A(1))
        xmlW.WriteEndElement() '  </RELAYA_MESSAGE_1>


        xmlW.WriteStartElement("RELAYB_MESSAGE_0")
        xmlW.WriteValue(DM600_config.relay_message_on_B(0))
        xmlW.WriteEndElement() '  </RELAYB_MESSAGE_0>

        xmlW.WriteStartElement("RELAYB_MESSAGE_1")
        xmlW.WriteValue(DM600_config.relay_message_on_B(1))
        xmlW.WriteEndElement() '  </RELAYB_MESSAGE_1>


        ' Indexes 0 to 6 of display_message are written as MESSAGE_0 to MESSAGE_6.
        xmlW.WriteStartElement("MESSAGE_0")
        xmlW.WriteValue(DM600_config.display_message(0))
        xmlW.WriteEndElement() '  </MESSAGE_0>

        xmlW.WriteStartElement("MESSAGE_1")
        xmlW.WriteValue(DM600_config.display_message(1))
        xmlW.WriteEndElement() '  </MESSAGE_1>

        xmlW.WriteStartElement("MESSAGE_2")
        xmlW.WriteValue(DM600_config.display_message(2))
        xmlW.WriteEndElement() '  </MESSAGE_2>

        xmlW.WriteStartElement("MESSAGE_3")
        xmlW.WriteValue(DM600_config.display_message(3))
        xmlW.WriteEndElement() '  </MESSAGE_3>

        xmlW.WriteStartElement("MESSAGE_4")
        xmlW.WriteValue(DM600_config.display_message(4))
        xmlW.WriteEndElement() '  </MESSAGE_4>

        xmlW.WriteStartElement("MESSAGE_5")
        xmlW.WriteValue(DM600_config.display_message(5))
        xmlW.WriteEndElement() '  </MESSAGE_5>

        xmlW.WriteStartElement("MESSAGE_6")
        xmlW.WriteValue(DM600_config.display_message(6))
        xmlW.WriteEndElement() '  </MESSAGE_6>

        ' PROFILE is opened while INTS is still open, so it is a child of INTS.
        xmlW.WriteStartElement("PROFILE")
        xmlW.WriteStartElement("PROFILE_TITLE")
        ' WriteString escapes characters such as < and &, so any text in title or units still
        ' gives valid XML.
        xmlW.WriteString(DM600_config.title)
        xmlW.WriteEndElement() '  </PROFILE_TITLE>

        xmlW.WriteStartElement("PROFILE_UNITS")
        xmlW.WriteString(DM600_config.units)
        xmlW.WriteEndElement() '  </PROFILE_UNITS>

        ' The first two config_input_float values use the invariant WriteValue form. The process
        ' low and high values below use CStr and so follow the culture.
        xmlW.WriteStartElement("PROFILE_SIGNAL_LOW")
        xmlW.WriteValue(DM600_config.config_input_float(0))
        xmlW.WriteEndElement() '  </PROFILE_SIGNAL_LOW>

        xmlW.WriteStartElement("PROFILE_SIGNAL_HIGH")
        xmlW.WriteValue(DM600_config.config_input_float(1))
        xmlW.WriteEndElement() '  </PROFILE_SIGNAL_HIGH>

        xmlW.WriteStartElement("PROFILE_PROCESS_LOW")
        xmlW.WriteString(CStr(DM600_config.config_input_float(2)))
        xmlW.WriteEndElement() '  </PROFILE_PROCESS_LOW>

        xmlW.WriteStartElement("PROFILE_PROCESS_HIGH")
        xmlW.WriteString(CStr(DM600_config.config_input_float(3)))
        xmlW.WriteEndElement() '  </PROFILE_PROCESS_HIGH>

        ' Indexes 0 to 3 of config_input_byte become the four PROFILE_LIN_ elements.
        xmlW.WriteStartElement("PROFILE_LIN_TYPE")
        xmlW.WriteValue(DM600_config.config_input_byte(0))
        xmlW.WriteEndElement() '  </PROFILE_LIN_TYPE>

        xmlW.WriteStartElement("PROFILE_LIN_ORDER")
        xmlW.WriteValue(DM600_config.config_input_byte(1))
        xmlW.WriteEndElement() '  </PROFILE_LIN_ORDER>

        xmlW.WriteStartElement("PROFILE_LIN_SEGMENTS")
        xmlW.WriteValue(DM600_config.config_input_byte(2))
        xmlW.WriteEndElement() '  </PROFILE_LIN_SEGMENTS>

        xmlW.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        xmlW.WriteValue(DM600_config.config_input_byte(3))
        xmlW.WriteEndElement() '  </PROFILE_LIN_INPUT_TYPE>

        xmlW.WriteStartElement("TAG")
        ' The shared ecodin_tag_number is saved inside PROFILE alongside DM600_config's fields.
        xmlW.WriteValue(ecodin_tag_number)
        xmlW.WriteEndElement() '  </TAG>

        xmlW.WriteEndElement() '  </PROFILE>

        ' LIN holds fp(0) to fp(43) in descending element order.
        xmlW.WriteStartElement("LIN")


        ' i counts down as h counts up. When h = 0, i = 44 and C44 gets fp(43). When h = 43, i = 1
        ' and C1 gets fp(0). Each Cn therefore holds fp(n - 1).
        For h = 0 To 43
            i = 44 - h
            ' Under Option Strict, this assignment compiles only because fp's element type
            ' converts to Decimal without narrowing.
            val_fp = DM600_config.fp(CInt(i - 1))
            ' i is a Decimal with no fraction, so CStr gives plain names such as "C44".
            xmlW.WriteStartElement("C" & CStr(i))
            xmlW.WriteValue(val_fp)
            xmlW.WriteEndElement() '  </C>
        Next h
        xmlW.WriteEndElement() '  </LIN>

        xmlW.WriteStartElement("CJ_PROFILE_1")
        xmlW.WriteStartElement("CJ_1")
        ' fp(44) to fp(47) follow the 44 LIN entries, each in its own CJ_PROFILE element, so fp
        ' must hold at least 48 entries.
        xmlW.WriteValue(DM600_config.fp(44))
        xmlW.WriteEndElement() '  </CJ_1>
        xmlW.WriteEndElement() '  </CJ_PROFILE_1>

        xmlW.WriteStartElement("CJ_PROFILE_2")
        xmlW.WriteStartElement("CJ_2")
        xmlW.WriteValue(DM600_config.fp(45))
        xmlW.WriteEndElement() '  </CJ_2>
        xmlW.WriteEndElement() '  </CJ_PROFILE_2>

        xmlW.WriteStartElement("CJ_PROFILE_3")
        xmlW.WriteStartElement("CJ_3")
        xmlW.WriteValue(DM600_config.fp(46))
        xmlW.WriteEndElement() '  </CJ_3>
        xmlW.WriteEndElement() '  </CJ_PROFILE_3>

        xmlW.WriteStartElement("CJ_PROFILE_4")
        xmlW.WriteStartElement("CJ_4")
        xmlW.WriteValue(DM600_config.fp(47))
        xmlW.WriteEndElement() '  </CJ_4>
        xmlW.WriteEndElement() '  </CJ_PROFILE_4>

        ' This closes INTS. DataSet is still open at this point and is ended when Close completes
        ' the document.
        xmlW.WriteEndElement()

        ' Close ends any open elements, flushes, and releases the file.
        xmlW.Close()
        Exit Sub
' Reached on any runtime error after On Error was set. xmlW is Nothing if the error came before
' the writer was created, for example when the path could not be opened.
DoneError:
        If xmlW IsNot Nothing Then xmlW.Close()
        MessageBox.Show("Save did not work")
    End Sub
End Class
