' Supports a device configuration form with two jobs: setting the connected device's clock from
' the PC clock, and saving the device settings to an XML file. The clock handler puts the current
' date, time and weekday into shared fields, then calls Command_SYNC_DM600_RTC with dserial. While
' the call runs, Timer1 is paused and the wait cursor is shown, and both are restored whether the
' call succeeds or fails. The save routine reads DM600_config and smart_display_tag_manifest and
' writes them, section by section, under one DataSet root. It writes either to a fixed "quick"
' folder or to a path the user picks in Welcome's save dialog.
Imports System.Threading
Imports System.Math
Imports System.Xml.Serialization
Imports System.Xml
Imports System.IO
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.Text

Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer1 is off for the whole device exchange so its ticks cannot run during it. Both exit
    ''' paths below turn it back on and reset the cursor, so neither outcome leaves the timer
    ''' stopped or the wait cursor showing.
    ''' </summary>
    Private Sub SyncClock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncClock.Click
        Timer1.Enabled = False 'switch off timer until download complete
        Cursor = Cursors.WaitCursor
        ' The backslash escapes make each slash a literal character, so the text is always a
        ' two-digit day, month and year joined by "/", even where the culture's date separator is
        ' "." or "-".
        ecodin_date = Date.Now.ToString("dd\/MM\/yy")
        ' HH is the 24-hour clock, so three in the afternoon becomes "15", never "03" with an
        ' AM/PM marker.
        ecodin_time = Date.Now.ToString("HH:mm:ss")
        ' Weekday with its default first day counts Sunday as 1 through Saturday as 7. Subtracting
        ' one gives 0 for Sunday up to 6 for Saturday, which fits in a Byte.
        ecodin_Day = CByte(Weekday(Date.Now) - 1)

        ' The Then branch is empty, so success just falls through. Only FT_OK counts as success,
        ' and every other FT_ERRORS value jumps to error_1.
        If Command_SYNC_DM600_RTC(dserial, 1) = FT_ERRORS.FT_OK Then
        Else

            GoTo error_1

        End If
        ' This is the success path: it restores the timer and cursor and leaves before reaching
        ' the error label.
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

' This is the failure path: it shows a message box, then restores the timer and cursor just as the
' success path does.
error_1:
        MsgBox("Clear Max Min did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


    End Sub

    ''' <summary>
    ''' When quick is True, the file goes to a fixed folder without prompting, and filename_quick
    ''' becomes the file name. In both modes, filename_quick is also written as the MODEL/TYPE text.
    ''' </summary>
    Public Sub Save_DM650PM_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' From here on, any runtime error jumps to Catch_error. Examples are a folder that does
        ' not exist, a denied file, or an array index that is out of range.
        On Error GoTo Catch_error
        Dim spec As New specialfolder
        ' The timestamp is taken once at entry, so FILE_CREATED shows when the save started, not
        ' when it finished.
        Dim date_created As Date = Date.Now

        Dim config_output_path As String

        Dim doc As New XmlDocument
        Dim chanel_model As String = DM650PM_MODEL
        Dim chanel_temp As Decimal
        Dim out_file As XmlTextWriter

        ' The quick path is common application data, then Supplier_Name, then the fixed
        ' USB_Link\quick folder, then filename_quick plus ".xml". The folder is not created here.
        ' If it is missing, the writer constructor throws and the handler reports the failure.
        If quick = True Then
            config_output_path = spec.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml" 'determine file path
        Else
            ' In dialog mode, the dialog opens in the Config folder under the same common
            ' application data root.
            Welcome.SaveFileDialog.Title = "Save File" 'When that file is clicked 
            Welcome.SaveFileDialog.InitialDirectory = spec.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\" + "USB Speed Link Data\USB_Link\Config"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml" 'Filter out other file types
            ' The default name is config_apppath, so the dialog offers the path of the last
            ' successful dialog save.
            Welcome.SaveFileDialog.FileName = config_apppath  'provide a default filename
            ' FilterIndex is one-based, so 2 selects the second filter entry.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            ' Cancelling shows a message and returns before any writer is opened, so no file is
            ' created or overwritten.
            If Welcome.SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then 'dialog box prompts for user to provide file name
                config_output_path = Welcome.SaveFileDialog.FileName 'set the file name to that provided in the dialog box for subsequent file saving
                ' The chosen path is kept in config_apppath only when the user confirms, so the
                ' next save offers this file again.
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If

        End If

        ' The writer is created only after the path is settled. It creates or truncates the target
        ' file. If this constructor throws, out_file stays Nothing, and the handler checks for
        ' that before closing.
        out_file = New XmlTextWriter(config_output_path, System.Text.Encoding.UTF8) 'open a file for writing 8 bit unicode text
        ' Passing True writes the XML declaration with standalone="yes".
        out_file.WriteStartDocument(True) 'We are about to write an xml document, so the first thing is to write this declaration at the top of the file
        ' Formatting is set before the first element is written, so every element that follows is
        ' indented two spaces per level.
        out_file.Formatting = Formatting.Indented  ' this just tells the xml writer how to layout the source code in the file 
        out_file.Indentation = 2
        ' DataSet is the root. Every start below must be matched by an end in reverse order, and
        ' the last end before Close closes this root.
        out_file.WriteStartElement("DataSet") 'begin a new section of our xml output file called dataset
        out_file.WriteStartElement("DATE")
        out_file.WriteStartElement("FILE_CREATED")
        ' CStr on a Date uses the current culture's format, so this text differs between machines
        ' with different regional settings.
        out_file.WriteString(CStr(date_created))
        out_file.WriteEndElement()
        out_file.WriteEndElement()
        out_file.WriteStartElement("FILE")
        out_file.WriteStartElement("NAME")
        ' NAME holds the full path actually written, whether it came from the quick folder or from
        ' the dialog.
        out_file.WriteString(config_output_path)
        out_file.WriteEndElement()
        out_file.WriteEndElement()
        out_file.WriteStartElement("MODEL")
        out_file.WriteStartElement("TYPE")
        out_file.WriteString(filename_quick)
        out_file.WriteEndElement()
        out_file.WriteEndElement()
        ' FLOATS holds floats 0 to 15 and then display_message_float 0 to 6. Some entries use
        ' WriteValue and some use CStr with WriteString. WriteValue formats numbers in the
        ' invariant culture, while CStr follows the current culture. On a machine that uses a
        ' comma decimal separator, FLOAT_2 would read "1,5" where FLOAT_0 reads "1.5".
        out_file.WriteStartElement("FLOATS")
        out_file.WriteStartElement("FLOAT_0")
        out_file.WriteValue(DM600_config.floats(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_1")
        out_file.WriteValue(DM600_config.floats(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_2")
        out_file.WriteString(CStr(DM600_config.floats(2)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_3")
        out_file.WriteString(CStr(DM600_config.floats(3)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_4")
        out_file.WriteString(CStr(DM600_config.floats(4)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_5")
        out_file.WriteValue(DM600_config.floats(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_6")
        out_file.WriteValue(DM600_config.floats(6))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_7")
        out_file.WriteString(CStr(DM600_config.floats(7)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_8")
        out_file.WriteValue(DM600_config.floats(8))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_9")
        out_file.WriteValue(DM600_config.floats(9))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_10")
        out_file.WriteString(CStr(DM600_config.floats(10)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_11")
        out_file.WriteString(CStr(DM600_config.floats(11)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_12")
        out_file.WriteString(CStr(DM600_config.floats(12)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_13")
        out_file.WriteValue(DM600_config.floats(13))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_14")
        out_file.WriteValue(DM600_config.floats(14))
        out_file.WriteEndElement()
        out_file.WriteStartElement("FLOAT_15")
        out_file.WriteString(CStr(DM600_config.floats(15)))
        out_file.WriteEndElement()
        ' The seven message floats, indices 0 to 6, sit inside FLOATS, not in a section of their
        ' own.
        out_file.WriteStartElement("MESSAGE_FLOAT_0")
        out_file.WriteValue(DM600_config.display_message_float(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_FLOAT_1")
        out_file.WriteValue(DM600_config.display_message_float(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_FLOAT_2")
        out_file.WriteValue(DM600_config.display_message_float(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_FLOAT_3")
        out_file.WriteValue(DM600_config.display_message_float(3))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_FLOAT_4")
        out_file.WriteValue(DM600_config.display_message_float(4))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_FLOAT_5")
        out_file.WriteValue(DM600_config.display_message_float(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_FLOAT_6")
        out_file.WriteValue(DM600_config.display_message_float(6))
        out_file.WriteEndElement()
        ' This closes FLOATS, which must happen before INTS opens so that INTS becomes a sibling
        ' and not a child.
        out_file.WriteEndElement()
        ' INTS holds, in order: int 0 to 15, display_alert 0 to 7, display_temperature_on 0 to 7,
        ' display_messageA_on 0 to 6, display_messageB_on 0 to 6, relay_message_on_A 0 to 1, and
        ' display_message 0 to 6. Each array needs at least these indices. A shorter array raises
        ' an error, and the file then stops at the element that failed.
        out_file.WriteStartElement("INTS")
        out_file.WriteStartElement("INT_0")
        out_file.WriteValue(DM600_config.int(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_1")
        out_file.WriteValue(DM600_config.int(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_2")
        out_file.WriteValue(DM600_config.int(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_3")
        out_file.WriteValue(DM600_config.int(3))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_4")
        out_file.WriteValue(DM600_config.int(4))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_5")
        out_file.WriteValue(DM600_config.int(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_6")
        out_file.WriteValue(DM600_config.int(6))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_7")
        out_file.WriteValue(DM600_config.int(7))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_8")
        out_file.WriteValue(DM600_config.int(8))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_9")
        out_file.WriteValue(DM600_config.int(9))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_10")
        out_file.WriteValue(DM600_config.int(10))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_11")
        out_file.WriteValue(DM600_config.int(11))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_12")
        out_file.WriteValue(DM600_config.int(12))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_13")
        out_file.WriteValue(DM600_config.int(13))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_14")
        out_file.WriteValue(DM600_config.int(14))
        out_file.WriteEndElement()
        out_file.WriteStartElement("INT_15")
        out_file.WriteValue(DM600_config.int(15))
        out_file.WriteEndElement()
        ' The ALERT, TEMP_ON and MESSAGE_ON names have no underscore before the digit, unlike
        ' INT_n. Anything reading the file must match these exact spellings.
        out_file.WriteStartElement("ALERT0")
        out_file.WriteValue(DM600_config.display_alert(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("ALERT1")
        out_file.WriteValue(DM600_config.display_alert(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("ALERT2")
        out_file.WriteValue(DM600_config.display_alert(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("ALERT3")
        out_file.WriteValue(DM600_config.display_alert(3))
        out_file.WriteEndElement()
        out_file.WriteStartElement("ALERT4")
        out_file.WriteValue(DM600_config.display_alert(4))
        out_file.WriteEndElement()
        out_file.WriteStartElement("ALERT5")
        out_file.WriteValue(DM600_config.display_alert(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("ALERT6")
        out_file.WriteValue(DM600_config.display_alert(6))
        out_file.WriteEndElement()
        out_file.WriteStartElement("ALERT7")
        out_file.WriteValue(DM600_config.display_alert(7))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON0")
        out_file.WriteValue(DM600_config.display_temperature_on(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON1")
        out_file.WriteValue(DM600_config.display_temperature_on(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON2")
        out_file.WriteValue(DM600_config.display_temperature_on(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON3")
        out_file.WriteValue(DM600_config.display_temperature_on(3))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON4")
        out_file.WriteValue(DM600_config.display_temperature_on(4))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON5")
        out_file.WriteValue(DM600_config.display_temperature_on(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON6")
        out_file.WriteValue(DM600_config.display_temperature_on(6))
        out_file.WriteEndElement()
        out_file.WriteStartElement("TEMP_ON7")
        out_file.WriteValue(DM600_config.display_temperature_on(7))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_ON0")
        out_file.WriteValue(DM600_config.display_messageA_on(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_ON1")
        out_file.WriteValue(DM600_config.display_messageA_on(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_ON2")
        out_file.WriteValue(DM600_config.display_messageA_on(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_ON3")
        out_file.WriteValue(DM600_config.display_messageA_on(3))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_ON4")
        out_file.WriteValue(DM600_config.display_messageA_on(4))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_ON5")
        out_file.WriteValue(DM600_config.display_messageA_on(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_ON6")
        out_file.WriteValue(DM600_config.display_messageA_on(6))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGEB_ON0")
        out_file.WriteValue(DM600_config.display_messageB_on(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGEB_ON1")
        out_file.WriteValue(DM600_config.display_messageB_on(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGEB_ON2")
        out_file.WriteValue(DM600_config.display_messageB_on(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGEB_ON3")
        out_file.WriteValue(DM600_config.display_messageB_on(3))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGEB_ON4")
        out_file.WriteValue(DM600_config.display_messageB_on(4))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGEB_ON5")
        out_file.WriteValue(DM600_config.display_messageB_on(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGEB_ON6")
        out_file.WriteValue(DM600_config.display_messageB_on(6))
        out_file.WriteEndElement()
        ' Only two relay entries are written, indices 0 and 1.
        out_file.WriteStartElement("RELAY_MESSAGE_0")
        out_file.WriteValue(DM600_config.relay_message_on_A(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("RELAY_MESSAGE_1")
        out_file.WriteValue(DM600_config.relay_message_on_A(1))
        out_file.WriteEndElement()
        ' MESSAGE_n here comes from display_message and is a separate element from MESSAGE_FLOAT_n
        ' in FLOATS.
        out_file.WriteStartElement("MESSAGE_0")
        out_file.WriteValue(DM600_config.display_message(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_1")
        out_file.WriteValue(DM600_config.display_message(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_2")
        out_file.WriteValue(DM600_config.display_message(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_3")
        out_file.WriteValue(DM600_config.display_message(3))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_4")
        out_file.WriteValue(DM600_config.display_message(4))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_5")
        out_file.WriteValue(DM600_config.display_message(5))
        out_file.WriteEndElement()
        out_file.WriteStartElement("MESSAGE_6")
        out_file.WriteValue(DM600_config.display_message(6))
        out_file.WriteEndElement()
        out_file.WriteEndElement() 'INTS

        ' PROFILE holds the title and units text, four input floats and four input bytes. As in
        ' FLOATS, the signal limits use WriteValue while the process limits use CStr, so the
        ' process limits follow the current culture's number format.
        out_file.WriteStartElement("PROFILE")
        out_file.WriteStartElement("PROFILE_TITLE")
        out_file.WriteString(DM600_config.title)
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_UNITS")
        out_file.WriteString(DM600_config.units)
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_SIGNAL_LOW")
        out_file.WriteValue(DM600_config.config_input_float(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_SIGNAL_HIGH")
        out_file.WriteValue(DM600_config.config_input_float(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_PROCESS_LOW")
        out_file.WriteString(CStr(DM600_config.config_input_float(2)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_PROCESS_HIGH")
        out_file.WriteString(CStr(DM600_config.config_input_float(3)))
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_LIN_TYPE")
        out_file.WriteValue(DM600_config.config_input_byte(0))
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_LIN_ORDER")
        out_file.WriteValue(DM600_config.config_input_byte(1))
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_LIN_SEGMENTS")
        out_file.WriteValue(DM600_config.config_input_byte(2))
        out_file.WriteEndElement()
        out_file.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        out_file.WriteValue(DM600_config.config_input_byte(3))
        out_file.WriteEndElement()
        ' TAG is written with a fixed two-space value, not with anything from DM600_config.
        out_file.WriteStartElement("TAG")
        out_file.WriteValue("  ")
        out_file.WriteEndElement()
        out_file.WriteEndElement() 'PROFILE

        ' LIN holds 44 points from fp, written in descending order. When heart is 0, a is 44, so
        ' element C44 gets fp(43). When heart is 43, a is 1, so C1 gets fp(0), which comes last.
        ' CStr on a whole Decimal gives "44" with no fraction, so the names run from C44 down to
        ' C1.
        out_file.WriteStartElement("LIN")

        For heart = 0 To 43
            Dim a As Decimal = CDec(44 - heart)
            chanel_temp = DM600_config.fp(Convert.ToInt32(a - 1))

            out_file.WriteStartElement("C" & CStr(a))
            out_file.WriteValue(chanel_temp)
            out_file.WriteEndElement()
        Next

        out_file.WriteEndElement() 'LIN

        ' fp indices 44 to 47 each get their own CJ_PROFILE_n wrapper holding a single CJ_n child.
        ' Together with LIN, this means fp must have at least 48 entries.
        out_file.WriteStartElement("CJ_PROFILE_1")
        out_file.WriteStartElement("CJ_1")
        out_file.WriteValue(DM600_config.fp(44))
        out_file.WriteEndElement()
        out_file.WriteEndElement() 'CJ_PROFILE 1

        out_file.WriteStartElement("CJ_PROFILE_2")
        out_file.WriteStartElement("CJ_2")
        out_file.WriteValue(DM600_config.fp(45))
        out_file.WriteEndElement()
        out_file.WriteEndElement() 'CJ_PROFILE 2

        out_file.WriteStartElement("CJ_PROFILE_3")
        out_file.WriteStartElement("CJ_3")
        out_file.WriteValue(DM600_config.fp(46))
        out_file.WriteEndElement()
        out_file.WriteEndElement() 'CJ_PROFILE 3

        out_file.WriteStartElement("CJ_PROFILE_4")
        out_file.WriteStartElement("CJ_4")
        out_file.WriteValue(DM600_config.fp(47))
        out_file.WriteEndElement()
        out_file.WriteEndElement() 'CJ_PROFILE 4
        ' MANIFEST copies every field of smart_display_tag_manifest in a fixed order, each through
        ' WriteValue. Each field's type must therefore be one that WriteValue accepts, or the
        ' handler runs and the file is cut short.
        out_file.WriteStartElement("MANIFEST")
        out_file.WriteStartElement("ID")
        out_file.WriteValue(smart_display_tag_manifest.ID)
        out_file.WriteEndElement()
        out_file.WriteStartElement("TAG_NUMBER")
        out_file.WriteValue(smart_display_tag_manifest.Tag_No)
        out_file.WriteEndElement()
        out_file.WriteStartElement("WEB_ADDRESS")
        out_file.WriteValue(smart_display_tag_manifest.web_address)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LOG_POINTER")
        out_file.WriteValue(smart_display_tag_manifest.log_pointer)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LOG_RATE")
        out_file.WriteValue(smart_display_tag_manifest.Log_Rate)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LOG_TYPE")
        out_file.WriteValue(smart_display_tag_manifest.Log_Type)
        out_file.WriteEndElement()
        ' This MODEL sits inside MANIFEST and holds the manifest's model field. It is a different
        ' element from the top-level MODEL/TYPE, so readers must select it by its full path.
        out_file.WriteStartElement("MODEL")
        out_file.WriteValue(smart_display_tag_manifest.model)
        out_file.WriteEndElement()
        out_file.WriteStartElement("SENSOR")
        out_file.WriteValue(smart_display_tag_manifest.sensor)
        out_file.WriteEndElement()
        out_file.WriteStartElement("BATTERY")
        out_file.WriteValue(smart_display_tag_manifest.battery)
        out_file.WriteEndElement()
        out_file.WriteStartElement("DELAYED_START")
        out_file.WriteValue(smart_display_tag_manifest.delayed_start)
        out_file.WriteEndElement()
        out_file.WriteStartElement("DELAYED_START_STATE")
        out_file.WriteValue(smart_display_tag_manifest.delayed_start_state)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LOG_FULL")
        out_file.WriteValue(smart_display_tag_manifest.log_full)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LOG_ROLLOVER")
        out_file.WriteValue(smart_display_tag_manifest.Log_rollover)
        out_file.WriteEndElement()
        out_file.WriteStartElement("NO_LOGS")
        out_file.WriteValue(smart_display_tag_manifest.no_logs)
        out_file.WriteEndElement()
        out_file.WriteStartElement("MAX_LOGS")
        out_file.WriteValue(smart_display_tag_manifest.Max_Logs)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LATITUDE")
        out_file.WriteValue(smart_display_tag_manifest.latitude)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LONGITUDE")
        out_file.WriteValue(smart_display_tag_manifest.longitude)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LOW_PV")
        out_file.WriteValue(smart_display_tag_manifest.low_PV_range)
        out_file.WriteEndElement()
        out_file.WriteStartElement("HIGH_PV")
        out_file.WriteValue(smart_display_tag_manifest.high_PV_range)
        out_file.WriteEndElement()
        out_file.WriteStartElement("MIN_PV")
        out_file.WriteValue(smart_display_tag_manifest.min_PV_range)
        out_file.WriteEndElement()
        out_file.WriteStartElement("MAX_PV")
        out_file.WriteValue(smart_display_tag_manifest.max_PV_range)
        out_file.WriteEndElement()
        out_file.WriteStartElement("DECIMAL_1")
        out_file.WriteValue(smart_display_tag_manifest.float_1)
        out_file.WriteEndElement()
        out_file.WriteStartElement("PV")
        out_file.WriteValue(smart_display_tag_manifest.PV)
        out_file.WriteEndElement()
        out_file.WriteStartElement("FILE_NO_LOGS")
        out_file.WriteValue(smart_display_tag_manifest.file_No_Logs)
        out_file.WriteEndElement()
        ' INT_1 here holds spare_int and shares its name with INTS/INT_1, so again the parent
        ' element decides which value is meant.
        out_file.WriteStartElement("INT_1")
        out_file.WriteValue(smart_display_tag_manifest.spare_int)
        out_file.WriteEndElement()
        ' The four password bytes are written as four separate elements, PASS_0 to PASS_3, in byte
        ' order.
        out_file.WriteStartElement("PASS_0")
        out_file.WriteValue(smart_display_tag_manifest.password_byte_0)
        out_file.WriteEndElement()
        out_file.WriteStartElement("PASS_1")
        out_file.WriteValue(smart_display_tag_manifest.password_byte_1)
        out_file.WriteEndElement()
        out_file.WriteStartElement("PASS_2")
        out_file.WriteValue(smart_display_tag_manifest.password_byte_2)
        out_file.WriteEndElement()
        out_file.WriteStartElement("PASS_3")
        out_file.WriteValue(smart_display_tag_manifest.password_byte_3)
        out_file.WriteEndElement()
        out_file.WriteStartElement("LOG_UNIT_STRING")
        out_file.WriteValue(smart_display_tag_manifest.log_unit_string)
        out_file.WriteEndElement()
        out_file.WriteEndElement() 'Manifest

        ' This closes the DataSet root. Close then flushes the buffered output and releases the
        ' file. Without Close, the end of the document may never reach the disk.
        out_file.WriteEndElement() 'dataset 
        out_file.Close()

        ' This leaves before the label so that a successful save does not fall into the error
        ' handler.
        Exit Sub

' The writer is closed only if it was created, which releases the file so a later save can
' overwrite it. The user sees one fixed message, and the error details are not shown.
Catch_error:
        If out_file IsNot Nothing Then out_file.Close()
        MessageBox.Show("Save did not work")

    End Sub

End Class
