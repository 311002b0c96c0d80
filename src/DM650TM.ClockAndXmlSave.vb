' Reads process values and the real-time clock from the connected device into the form's labels,
' sets the device clock from the PC time, converts a Fahrenheit setpoint entry into its Celsius
' twin, and writes the in-memory configuration and tag manifest to an XML file. Each routine that
' issues a device command disables Timer1 and shows the wait cursor while it runs, then re-enables
' the timer and restores the cursor whether the command reports success or failure. Syncing the
' clock ends by calling the process-read handler, which calls read_clock, so the labels end up
' showing what the device reports back after the sync. Device results reach the form through
' shared module state such as DM600_PROCESS_DATA, smart_display_tag_manifest and
' Economy_DIN_Comms. The save routine serialises DM600_config and the manifest as they stand in
' memory and sends no command to the device. Globals.testing makes both clock routines return
' before any device command.
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    ' Declare variables

    Private Sub read_clock()
        ' Focus is taken off whichever control holds it before the testing check, so focus is
        ' cleared even when no device call is made.
        Me.ActiveControl = Nothing
        ' With Globals.testing set, the routine returns before Timer1 or the cursor is touched, so
        ' there is nothing to restore.
        If Globals.testing = True Then Exit Sub
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' From here any runtime error jumps to CLOCK_ERROR, which re-enables Timer1 and restores
        ' the cursor but leaves ReadTime and ReadDate showing their previous text.
        On Error GoTo CLOCK_ERROR
        Dim hours As String
        Dim minutes As String
        Dim seconds As String
        Dim day As String
        Dim month As String

        Dim ftStatus As FT_ERRORS
        ' Only an FT_OK status lets the code below read smart_display_tag_manifest.log_time_now;
        ' any other status takes the same exit as a runtime error.
        ftStatus = Smart_Display_comms.Command_READ_DM600_TIME(Globals.dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo CLOCK_ERROR
        Else
            ' Each field is padded to two characters by prefixing "0" when the value is 9 or less:
            ' 7 becomes "07", 0 becomes "00", and 12 is kept as "12". The same rule is applied to
            ' minutes, seconds, day and month.
            If smart_display_tag_manifest.log_time_now.hours > 9 Then
                hours = smart_display_tag_manifest.log_time_now.hours
            Else
                hours = "0" & smart_display_tag_manifest.log_time_now.hours
            End If
            If smart_display_tag_manifest.log_time_now.minutes > 9 Then
                minutes = smart_display_tag_manifest.log_time_now.minutes
            Else
                minutes = "0" & smart_display_tag_manifest.log_time_now.minutes
            End If
            If smart_display_tag_manifest.log_time_now.seconds > 9 Then
                seconds = smart_display_tag_manifest.log_time_now.seconds
            Else
                seconds = "0" & smart_display_tag_manifest.log_time_now.seconds
            End If
            If smart_display_tag_manifest.log_time_now.day > 9 Then
                day = smart_display_tag_manifest.log_time_now.day
            Else
                day = "0" & smart_display_tag_manifest.log_time_now.day
            End If
            If smart_display_tag_manifest.log_time_now.month > 9 Then
                month = smart_display_tag_manifest.log_time_now.month
            Else
                month = "0" & smart_display_tag_manifest.log_time_now.month
            End If
            ' Example: hours 9, minutes 5 and seconds 30 give "09:05:30". These shared fields are
            ' overwritten with the device's own time, so after butSyncClock_Click they hold this
            ' read-back rather than the PC-derived values that handler set.
            Economy_DIN_Comms.ecodin_time = hours & ":" & minutes & ":" & seconds
            ' The year is appended unpadded, so its digit count depends on the value stored on the
            ' device, unlike the two-digit year that butSyncClock_Click formats.
            Economy_DIN_Comms.ecodin_date = day & "/" & month & "/" & smart_display_tag_manifest.log_time_now.year
            ReadTime.Text = Economy_DIN_Comms.ecodin_time
            ReadDate.Text = Economy_DIN_Comms.ecodin_date
            ' The success path restores Timer1 and the cursor itself and then exits, so it never
            ' falls into the error block below.
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Errors
CLOCK_ERROR:
        ' Reached on a non-OK status or a runtime error; no message is shown to the user.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ButtonReadLog_Click(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub display_bias_F_ValueChanged(sender As System.Object, e As System.EventArgs) Handles updDisplaySetpointF.ValueChanged
        If Globals.loading Then Exit Sub
        ' The flag is raised around the write so that handlers checking Globals.loading ignore the
        ' change this causes. It also makes this handler do nothing while the form is being
        ' populated.
        Globals.loading = True
        ' The Fahrenheit entry is scaled by 0.55555, close to 5/9, with no 32-degree offset, so it
        ' converts a difference rather than an absolute temperature: 18 °F gives 9.9999 in the
        ' Celsius box. The result has to fall within updDisplaySetpointC's Minimum and Maximum,
        ' since NumericUpDown raises an exception for a value outside that range.
        updDisplaySetpointC.Value = updDisplaySetpointF.Value * 0.55555
        Globals.loading = False
        ' floats(1) takes the value read back from the Celsius control rather than the Fahrenheit
        ' one, and Save_DM650TM_Xml later writes it as FLOAT_1.
        Smart_Display_comms.DM600_config.floats(1) = updDisplaySetpointC.Value
        ' Shown on every accepted edit; this handler never hides it again.
        ToolStripWarning.Visible = True
    End Sub

    Private Sub butSyncClock_Click(sender As Object, e As EventArgs) Handles butSyncClock.Click
        ' Under Globals.testing the handler returns before any device command, timer or cursor
        ' change.
        If Globals.testing = True Then Exit Sub
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Sort out the date and time
        Economy_DIN_Comms.ecodin_date = Date.Now.ToString("dd\/MM\/yy")
        ' HH is the 24-hour clock, so a quarter past two in the afternoon is written "14:15:00".
        Economy_DIN_Comms.ecodin_time = Date.Now.ToString("HH:mm:ss")
        ' Weekday counted from Sunday returns 1 to 7; subtracting 1 maps Sunday to 0 and Saturday
        ' to 6.
        Economy_DIN_Comms.ecodin_Day = DateAndTime.Weekday(Date.Now, FirstDayOfWeek.Sunday) - 1
        'sync clock should be SC<LF>11,22,33,06/11/12,19:53<LF><CR>
        ' The command is SC<lf>33,11,22,06/11/12,19:53<CR> Seconds,Minutes,hours,date,time
        Dim ftStatus As FT_ERRORS
        ' The status is kept here but only checked after the refresh below. The date, time and
        ' weekday fields are all set before this command is issued.
        ftStatus = Smart_Display_comms.Command_SYNC_DM600_RTC(Globals.dserial, 1)
        ' The refresh runs even when the sync failed. It re-enables Timer1 and restores the cursor
        ' on its way out, and through read_clock it replaces ecodin_time and ecodin_date with the
        ' device's read-back, so by the status check the timer is already running again.
        ToolStripButton1_Click(sender, New System.EventArgs())

        ' A non-OK status only adds a message box; on either path Timer1 ends enabled and the
        ' cursor at its default.
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo SYNCCRTC_ERROR
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
SYNCCRTC_ERROR:
        MsgBox("Clear Max Min did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads the process values into the readout labels (as DM670TM does, without relay B), then
    ''' the clock. On a failed read the labels keep their previous text.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' A runtime error in the read or the formatting jumps to errorhandler and skips
        ' read_clock; the normal path also falls through that label, so both paths restore Timer1
        ' and the cursor.
        On Error GoTo errorhandler
        If Command_READ_SMART_DISPLAY_PROCESS(dserial, 0) = FT_ERRORS.FT_OK Then
            ' The "###0.000" pattern always shows three decimals and at least one integer digit:
            ' 12.3456 becomes "12.346" and 0.5 becomes "0.500".
            OhmsSignal.Text = Format(DM600_PROCESS_DATA.DATA(8), "###0.000")
            mVSignal.Text = Format(DM600_PROCESS_DATA.DATA(9), "###0.000")
            ' One-decimal pattern with a unit suffix: 21.96 shows as "22.0 °C". The °F label below
            ' shows slot 4 as delivered; no conversion is done in this method.
            Temperature.Text = Format(DM600_PROCESS_DATA.DATA(1), "###0.0") + " °C"
            CJ.Text = Format(DM600_PROCESS_DATA.DATA(2), "###0.0") + " °C"
            Deg_C.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0") + " °C"
            Deg_F.Text = Format(DM600_PROCESS_DATA.DATA(4), "###0.0") + " °F"
            ' Slot 6 is treated as a flag: exactly 0 shows "Off" and any other value shows "On".
            RLYA.Text = If(DM600_PROCESS_DATA.DATA(6) = 0, "Off", "On")
        End If
        ' The clock is read whether or not the process read succeeded; read_clock disables and
        ' re-enables Timer1 itself, and this method re-enables it again at errorhandler.
        read_clock()
errorhandler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes DM600_config and smart_display_tag_manifest as held in memory. With quick True the
    ''' file goes straight to the quick folder under filename_quick; otherwise the user picks the
    ''' path. In both modes filename_quick is also written as the MODEL TYPE value.
    ''' </summary>
    Public Sub Save_DM650TM_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Any runtime error, including failure to create the file, jumps to ERR1, which shows a
        ' message instead of raising the error to the caller.
        On Error GoTo ERR1
        ' The common application data path from this helper is the base for both the quick path
        ' and the dialog's starting folder.
        Dim convert As New specialfolder

        Dim writer As Xml.XmlTextWriter
        Dim mytime As Date = DateTime.Now
        Dim doc As New Xml.XmlDocument
        Dim file_path As String

        file_path = Customise.DM650_MODEL ' Could be many - but this is the most likely to avoid a crash
        ' if quick option
        If quick = True Then
            ' A quick save asks nothing: the writer below creates the file afresh, so any earlier
            ' quick file with the same name is replaced.
            file_path = convert.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            With Welcome.SaveFileDialog
                .Title = "Save File"
                .InitialDirectory = convert.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
                ' Both filter entries are identical; FilterIndex is 1-based, so 2 selects the
                ' second one.
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' The dialog is pre-filled with the last chosen path, and a confirmed choice is
                ' stored back into Globals.config_apppath so the next save proposes it again.
                .FileName = Globals.config_apppath
                .FilterIndex = 2
                .RestoreDirectory = True
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    file_path = Welcome.SaveFileDialog.FileName
                    Globals.config_apppath = Welcome.SaveFileDialog.FileName
                Else
                    ' Cancelling leaves before any writer exists, so no file is created or
                    ' changed.
                    MessageBox.Show("File save abandoned")
                    Exit Sub
                End If
            End With
        End If
        ' Constructing the writer creates or truncates the target file at once, so from here an
        ' error can leave a partly written file behind.
        writer = New Xml.XmlTextWriter(file_path, System.Text.Encoding.UTF8)
        ' True puts standalone="yes" in the XML declaration; formatting is set before the first
        ' element, so the whole file is indented by two spaces.
        writer.WriteStartDocument(True)
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2

        ' The tree is DataSet holding DATE, FILE and MODEL headers, then FLOATS, INTS, PROFILE,
        ' LIN, four CJ_PROFILE wrappers and MANIFEST. Nesting is tracked only by call order, so
        ' every WriteStartElement needs its matching WriteEndElement in the right place.
        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' The Date goes through VB's string conversion, so FILE_CREATED uses the current culture's
        ' date format rather than an XML date format.
        writer.WriteString(mytime)
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        ' NAME records the full path the file is being written to.
        writer.WriteString(file_path)
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' FLOATS holds FLOAT_0 to FLOAT_15 and then MESSAGE_FLOAT_0 to MESSAGE_FLOAT_6 before it
        ' is closed.
        writer.WriteStartElement("FLOATS")
        writer.WriteStartElement("FLOAT_0")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(0))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_1")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(1))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_2")
        ' FLOAT_2, 3, 4, 7, 10, 11, 12 and 15 go through WriteString, so their text comes from
        ' VB's culture-aware conversion, while the others use WriteValue, which writes XML schema
        ' format whatever the culture; under a culture with a comma decimal separator the two
        ' kinds of element are formatted differently.
        writer.WriteString(Smart_Display_comms.DM600_config.floats(2))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_3")
        writer.WriteString(Smart_Display_comms.DM600_config.floats(3))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_4")
        writer.WriteString(Smart_Display_comms.DM600_config.floats(4))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_5")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(5))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_6")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(6))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_7")
        writer.WriteString(Smart_Display_comms.DM600_config.floats(7))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_8")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(8))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_9")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(9))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_10")
        writer.WriteString(Smart_Display_comms.DM600_config.floats(10))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_11")
        writer.WriteString(Smart_Display_comms.DM600_config.floats(11))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_12")
        writer.WriteString(Smart_Display_comms.DM600_config.floats(12))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_13")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(13))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_14")
        writer.WriteValue(Smart_Display_comms.DM600_config.floats(14))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_15")
        writer.WriteString(Smart_Display_comms.DM600_config.floats(15))
        writer.WriteEndElement()

        writer.WriteStartElement("MESSAGE_FLOAT_0")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message_float(0))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_FLOAT_1")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message_float(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_FLOAT_2")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message_float(2))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_FLOAT_3")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message_float(3))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_FLOAT_4")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message_float(4))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_FLOAT_5")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message_float(5))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_FLOAT_6")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message_float(6))
        writer.WriteEndElement()

        ' Closes FLOATS, which is why the MESSAGE_FLOAT entries sit inside it.
        writer.WriteEndElement()
        ' INTS holds INT_0 to INT_15 and then the alert, temperature-on, message A and B, relay
        ' message and display message entries; it is closed only after MESSAGE_6.
        writer.WriteStartElement("INTS")
        writer.WriteStartElement("INT_0")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(0))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_1")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(1))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_2")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(2))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_3")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(3))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_4")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(4))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_5")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(5))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_6")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(6))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_7")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(7))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_8")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(8))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_9")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(9))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_10")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(10))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_11")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(11))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_12")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(12))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_13")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(13))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_14")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(14))
        writer.WriteEndElement()
        writer.WriteStartElement("INT_15")
        writer.WriteValue(Smart_Display_comms.DM600_config.int(15))
        writer.WriteEndElement()

        writer.WriteStartElement("ALERT0")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(0))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT1")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(1))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT2")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(2))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT3")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(3))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT4")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(4))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT5")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(5))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT6")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(6))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT7")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_alert(7))
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_ON0")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(0))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_ON1")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(1))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_ON2")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(2))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_ON3")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(3))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_ON4")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(4))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_ON5")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(5))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_ON6")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(6))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_ON7")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(7))
        writer.WriteEndElement()

        writer.WriteStartElement("MESSAGE_ON0")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(0))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON1")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON2")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(2))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON3")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(3))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON4")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(4))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON5")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(5))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON6")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(6))
        writer.WriteEndElement()

        writer.WriteStartElement("MESSAGEB_ON0")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(0))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON1")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON2")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(2))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON3")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(3))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON4")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(4))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON5")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(5))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON6")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(6))
        writer.WriteEndElement()
        writer.WriteStartElement("RELAY_MESSAGE_0")
        writer.WriteValue(Smart_Display_comms.DM600_config.relay_message_on_A(0))
        writer.WriteEndElement()
        writer.WriteStartElement("RELAY_MESSAGE_1")
        writer.WriteValue(Smart_Display_comms.DM600_config.relay_message_on_A(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_0")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message(0))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_1")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_2")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message(2))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_3")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message(3))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_4")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message(4))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_5")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message(5))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_6")
        writer.WriteValue(Smart_Display_comms.DM600_config.display_message(6))
        writer.WriteEndElement()

        writer.WriteEndElement()
        ' PROFILE writes the signal limits with WriteValue but the process limits with
        ' WriteString, with the same culture difference as the floats; the four config_input_byte
        ' values follow in index order 0 to 3.
        writer.WriteStartElement("PROFILE")

        writer.WriteStartElement("PROFILE_TITLE")
        writer.WriteString(Smart_Display_comms.DM600_config.title)
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_UNITS")
        writer.WriteString(Smart_Display_comms.DM600_config.units)
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_SIGNAL_LOW")
        writer.WriteValue(Smart_Display_comms.DM600_config.config_input_float(0))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_SIGNAL_HIGH")
        writer.WriteValue(Smart_Display_comms.DM600_config.config_input_float(1))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_PROCESS_LOW")
        writer.WriteString(Smart_Display_comms.DM600_config.config_input_float(2))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_PROCESS_HIGH")
        writer.WriteString(Smart_Display_comms.DM600_config.config_input_float(3))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_LIN_TYPE")
        writer.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(0))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_LIN_ORDER")
        writer.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(1))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_LIN_SEGMENTS")
        writer.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(2))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        writer.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(3))
        writer.WriteEndElement()
        writer.WriteStartElement("TAG")
        ' TAG always holds two spaces, written as they are.
        writer.WriteValue("  ")
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("LIN")
        ' The loop counts down: v = 0 gives n = 44 and writes C44 from fp(43), and v = 43 gives n
        ' = 1 and writes C1 from fp(0). The 44 LIN points therefore appear from C44 down to C1,
        ' each name matching its 1-based position, and fp(0) to fp(43) are all written.
        For v As Byte = 0 To 43
            Dim n As Decimal = 44 - v
            ' Each point is converted to Decimal before it is written, so WriteValue emits it as
            ' plain decimal text.
            Dim x As Decimal = Smart_Display_comms.DM600_config.fp(n - 1)
            writer.WriteStartElement("C" & n)
            writer.WriteValue(x)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_PROFILE_1")
        writer.WriteStartElement("CJ_1")
        ' The cold-junction values follow the LIN points in fp at indexes 44 to 47, so fp must
        ' hold at least 48 entries; each one gets its own CJ_PROFILE_n wrapper.
        writer.WriteValue(Smart_Display_comms.DM600_config.fp(44))
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_PROFILE_2")
        writer.WriteStartElement("CJ_2")
        writer.WriteValue(Smart_Display_comms.DM600_config.fp(45))
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_PROFILE_3")
        writer.WriteStartElement("CJ_3")
        writer.WriteValue(Smart_Display_comms.DM600_config.fp(46))
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_PROFILE_4")
        writer.WriteStartElement("CJ_4")
        writer.WriteValue(Smart_Display_comms.DM600_config.fp(47))
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' MANIFEST reuses the element names MODEL and INT_1, which also appear under DataSet and
        ' INTS, so a reader has to select them by their parent to tell them apart.
        writer.WriteStartElement("MANIFEST")
        writer.WriteStartElement("ID")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.ID)
        writer.WriteEndElement()
        writer.WriteStartElement("TAG_NUMBER")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Tag_No)
        writer.WriteEndElement()
        writer.WriteStartElement("WEB_ADDRESS")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.web_address)
        writer.WriteEndElement()
        writer.WriteStartElement("LOG_POINTER")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.log_pointer)
        writer.WriteEndElement()
        writer.WriteStartElement("LOG_RATE")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Log_Rate)
        writer.WriteEndElement()
        writer.WriteStartElement("LOG_TYPE")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Log_Type)
        writer.WriteEndElement()
        writer.WriteStartElement("MODEL")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.model)
        writer.WriteEndElement()
        writer.WriteStartElement("SENSOR")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.sensor)
        writer.WriteEndElement()
        writer.WriteStartElement("BATTERY")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.battery)
        writer.WriteEndElement()
        writer.WriteStartElement("DELAYED_START")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.delayed_start)
        writer.WriteEndElement()
        writer.WriteStartElement("DELAYED_START_STATE")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.delayed_start_state)
        writer.WriteEndElement()
        writer.WriteStartElement("LOG_FULL")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.log_full)
        writer.WriteEndElement()
        writer.WriteStartElement("LOG_ROLLOVER")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Log_rollover)
        writer.WriteEndElement()
        writer.WriteStartElement("NO_LOGS")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.no_logs)
        writer.WriteEndElement()
        writer.WriteStartElement("MAX_LOGS")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Max_Logs)
        writer.WriteEndElement()
        writer.WriteStartElement("LATITUDE")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.latitude)
        writer.WriteEndElement()
        writer.WriteStartElement("LONGITUDE")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.longitude)
        writer.WriteEndElement()
        writer.WriteStartElement("LOW_PV")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.low_PV_range)
        writer.WriteEndElement()
        writer.WriteStartElement("HIGH_PV")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.high_PV_range)
        writer.WriteEndElement()
        writer.WriteStartElement("MIN_PV")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.min_PV_range)
        writer.WriteEndElement()
        writer.WriteStartElement("MAX_PV")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.max_PV_range)
        writer.WriteEndElement()
        writer.WriteStartElement("DECIMAL_1")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.float_1)
        writer.WriteEndElement()
        writer.WriteStartElement("PV")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.PV)
        writer.WriteEndElement()
        writer.WriteStartElement("FILE_NO_LOGS")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.file_No_Logs)
        writer.WriteEndElement()
        writer.WriteStartElement("INT_1")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.spare_int)
        writer.WriteEndElement()
        writer.WriteStartElement("PASS_0")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_0)
        writer.WriteEndElement()
        writer.WriteStartElement("PASS_1")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_1)
        writer.WriteEndElement()
        writer.WriteStartElement("PASS_2")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_2)
        writer.WriteEndElement()
        writer.WriteStartElement("PASS_3")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_3)
        writer.WriteEndElement()

        writer.WriteStartElement("LOG_UNIT_STRING")
        writer.WriteValue(Smart_Display_comms.smart_display_tag_manifest.log_unit_string)
        writer.WriteEndElement()

        ' Closes MANIFEST and then DataSet; Close below flushes the document and releases the
        ' file.
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.Close()
        Exit Sub
ERR1:
        ' The writer is closed only if it was created, so a failure in its constructor goes
        ' straight to the message; nothing already written to the file is removed.
        If writer IsNot Nothing Then writer.Close()
        MessageBox.Show("Save did not work")
    End Sub
End Class
