' Loads a saved device configuration from an XML file into the form's shared configuration
' records. The file is either a fixed quick file under the common application data folder, named
' after the model string passed in, or one the user picks in Welcome's load dialog.
' get_DM650RT_xml reads the file into a DataSet whose tables are addressed by position, not by
' name. Table 2 holds the TYPE that must equal filename_quick, and tables 3 to 11 supply floats,
' integers, display flags, profile, coefficients and tag manifest values. These go into
' DM600_config, smart_display_tag_manifest, device_mode and total_decimal_place, and any error
' ends in a single failure message.
Imports System.Data
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D 'smooth
Imports System.Drawing.Text
Imports System.Xml
Imports System.Globalization
Imports System.Management
Imports Microsoft.Win32

Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' quick selects the fixed file path instead of the dialog. filename_quick is both the quick
    ''' file's base name and the TYPE value a row must match, even when the user picks a file.
    ''' Example: get_DM650RT_xml(True, "X") reads ...\quick\X.xml and accepts only rows whose TYPE
    ''' is "X".
    ''' </summary>
    Public Sub get_DM650RT_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Unstructured handler: from here on, any runtime error jumps to badstart. That includes a
        ' missing table, a missing column, a row index past the end, or a value that will not
        ' convert. Fields assigned before the error keep their new values, so a failed load can
        ' leave the records partly updated.
        On Error GoTo badstart
        Dim specialfolderspath As New specialfolder
        Dim ds As New DataSet
        ' Built here and rebuilt identically in the quick branch. The dialog branch replaces it
        ' with the chosen path or exits, so this first value is never read without one of those
        ' two steps.
        Dim filename_location As String = specialfolderspath.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Dim j As Integer
        Dim i As Byte
        If quick = True Then
            filename_location = specialfolderspath.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' A missing quick file is treated as an empty memory slot: the user is told, and
            ' nothing is read or changed.
            If File.Exists(filename_location) Then

            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            ' The dialog is configured on every call. FileName is seeded from config_apppath so
            ' the last chosen file is offered again.
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .FileName = config_apppath
                .Filter = "All files (*.xml)|*.xml|" & "All files (*.xml)|*.xml"
                ' FilterIndex is 1-based, so 2 selects the second entry; both entries show XML
                ' files.
                .FilterIndex = 2
                ' Puts the process's working directory back after the dialog closes.
                .RestoreDirectory = True
            End With

            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename_location = Welcome.LoadFileDialog.FileName
                ' Remembers the path for the next time the dialog opens. Cancelling leaves
                ' config_apppath and all configuration untouched.
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Exit Sub
            End If
        End If
        ' Without a schema, ReadXml infers tables and columns from the file's structure, so the
        ' table indexes used below depend on how the file's elements are nested and ordered.
        ds.ReadXml(filename_location)

        ' An empty DataSet skips the load silently, with no message.
        If ds.Tables.Count > 0 Then
            ' The row count of table 0 sets the loop, but each row j is read from tables 2 to 11
            ' at the same index. Every one of those tables must have at least as many rows as
            ' table 0, or the read jumps to badstart.
            For j = 0 To ds.Tables(0).Rows.Count - 1
                ' Rows whose TYPE differs from filename_quick are rejected. In a file with several
                ' rows, one message shows per mismatching row, and when several rows match, the
                ' last one's values remain.
                If ds.Tables(2).Rows(j).Item("TYPE") = filename_quick Then

                    ' Decimal values are parsed with the invariant culture, so a stored "12.5"
                    ' reads as twelve and a half even where the user's locale uses a comma as the
                    ' decimal separator.
                    DM600_config.floats(0) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_0"), CultureInfo.InvariantCulture)
                    DM600_config.floats(1) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_1"), CultureInfo.InvariantCulture)
                    DM600_config.floats(2) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_2"), CultureInfo.InvariantCulture)
                    DM600_config.floats(3) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_3"), CultureInfo.InvariantCulture)
                    DM600_config.floats(4) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_4"), CultureInfo.InvariantCulture)
                    DM600_config.floats(5) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_5"), CultureInfo.InvariantCulture)
                    DM600_config.floats(6) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_6"), CultureInfo.InvariantCulture)
                    DM600_config.floats(7) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_7"), CultureInfo.InvariantCulture)
                    DM600_config.floats(8) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_8"), CultureInfo.InvariantCulture)
                    DM600_config.floats(9) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_9"), CultureInfo.InvariantCulture)
                    DM600_config.floats(10) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_10"), CultureInfo.InvariantCulture)
                    DM600_config.floats(11) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_11"), CultureInfo.InvariantCulture)
                    DM600_config.floats(12) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_12"), CultureInfo.InvariantCulture)
                    DM600_config.floats(13) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_13"), CultureInfo.InvariantCulture)
                    DM600_config.floats(14) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_14"), CultureInfo.InvariantCulture)
                    DM600_config.floats(15) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("FLOAT_15"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(0) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("MESSAGE_FLOAT_0"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(1) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("MESSAGE_FLOAT_1"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(2) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("MESSAGE_FLOAT_2"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(3) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("MESSAGE_FLOAT_3"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(4) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("MESSAGE_FLOAT_4"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(5) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("MESSAGE_FLOAT_5"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(6) = Convert.ToDecimal(ds.Tables(3).Rows(j).Item("MESSAGE_FLOAT_6"), CultureInfo.InvariantCulture)

                    ' Integer and flag fields are assigned straight from the row item with no
                    ' explicit conversion, so how the value is converted depends on the target
                    ' field's type, not on an invariant-culture parse.
                    DM600_config.int(0) = ds.Tables(4).Rows(j).Item("INT_0")
                    DM600_config.int(1) = ds.Tables(4).Rows(j).Item("INT_1")
                    DM600_config.int(2) = ds.Tables(4).Rows(j).Item("INT_2")
                    DM600_config.int(3) = ds.Tables(4).Rows(j).Item("INT_3")
                    DM600_config.int(4) = ds.Tables(4).Rows(j).Item("INT_4")
                    DM600_config.int(5) = ds.Tables(4).Rows(j).Item("INT_5")
                    DM600_config.int(6) = ds.Tables(4).Rows(j).Item("INT_6")
                    DM600_config.int(7) = ds.Tables(4).Rows(j).Item("INT_7")
                    DM600_config.int(8) = ds.Tables(4).Rows(j).Item("INT_8")
                    DM600_config.int(9) = ds.Tables(4).Rows(j).Item("INT_9")
                    DM600_config.int(10) = ds.Tables(4).Rows(j).Item("INT_10")
                    DM600_config.int(11) = ds.Tables(4).Rows(j).Item("INT_11")
                    DM600_config.int(12) = ds.Tables(4).Rows(j).Item("INT_12")
                    DM600_config.int(13) = ds.Tables(4).Rows(j).Item("INT_13")
                    DM600_config.int(14) = ds.Tables(4).Rows(j).Item("INT_14")
                    DM600_config.int(15) = ds.Tables(4).Rows(j).Item("INT_15")

                    ' There are eight alert and eight temperature flags, but seven entries each
                    ' for message A, message B and message text, and two relay entries. The index
                    ' ranges must match the column names present in the file.
                    DM600_config.display_alert(0) = ds.Tables(4).Rows(j).Item("ALERT0")
                    DM600_config.display_alert(1) = ds.Tables(4).Rows(j).Item("ALERT1")
                    DM600_config.display_alert(2) = ds.Tables(4).Rows(j).Item("ALERT2")
                    DM600_config.display_alert(3) = ds.Tables(4).Rows(j).Item("ALERT3")
                    DM600_config.display_alert(4) = ds.Tables(4).Rows(j).Item("ALERT4")
                    DM600_config.display_alert(5) = ds.Tables(4).Rows(j).Item("ALERT5")
                    DM600_config.display_alert(6) = ds.Tables(4).Rows(j).Item("ALERT6")
                    DM600_config.display_alert(7) = ds.Tables(4).Rows(j).Item("ALERT7")
                    DM600_config.display_temperature_on(0) = ds.Tables(4).Rows(j).Item("TEMP_ON0")
                    DM600_config.display_temperature_on(1) = ds.Tables(4).Rows(j).Item("TEMP_ON1")
                    DM600_config.display_temperature_on(2) = ds.Tables(4).Rows(j).Item("TEMP_ON2")
                    DM600_config.display_temperature_on(3) = ds.Tables(4).Rows(j).Item("TEMP_ON3")
                    DM600_config.display_temperature_on(4) = ds.Tables(4).Rows(j).Item("TEMP_ON4")
                    DM600_config.display_temperature_on(5) = ds.Tables(4).Rows(j).Item("TEMP_ON5")
                    DM600_config.display_temperature_on(6) = ds.Tables(4).Rows(j).Item("TEMP_ON6")
                    DM600_config.display_temperature_on(7) = ds.Tables(4).Rows(j).Item("TEMP_ON7")
                    DM600_config.display_messageA_on(0) = ds.Tables(4).Rows(j).Item("MESSAGE_ON0")
                    DM600_config.display_messageA_on(1) = ds.Tables(4).Rows(j).Item("MESSAGE_ON1")
                    DM600_config.display_messageA_on(2) = ds.Tables(4).Rows(j).Item("MESSAGE_ON2")
                    DM600_config.display_messageA_on(3) = ds.Tables(4).Rows(j).Item("MESSAGE_ON3")
                    DM600_config.display_messageA_on(4) = ds.Tables(4).Rows(j).Item("MESSAGE_ON4")
                    DM600_config.display_messageA_on(5) = ds.Tables(4).Rows(j).Item("MESSAGE_ON5")
                    DM600_config.display_messageA_on(6) = ds.Tables(4).Rows(j).Item("MESSAGE_ON6")
                    DM600_config.display_messageB_on(0) = ds.Tables(4).Rows(j).Item("MESSAGEB_ON0")
                    DM600_config.display_messageB_on(1) = ds.Tables(4).Rows(j).Item("MESSAGEB_ON1")
                    DM600_config.display_messageB_on(2) = ds.Tables(4).Rows(j).Item("MESSAGEB_ON2")
                    DM600_config.display_messageB_on(3) = ds.Tables(4).Rows(j).Item("MESSAGEB_ON3")
                    DM600_config.display_messageB_on(4) = ds.Tables(4).Rows(j).Item("MESSAGEB_ON4")
                    DM600_config.display_messageB_on(5) = ds.Tables(4).Rows(j).Item("MESSAGEB_ON5")
                    DM600_config.display_messageB_on(6) = ds.Tables(4).Rows(j).Item("MESSAGEB_ON6")
                    DM600_config.relay_message_on_A(0) = ds.Tables(4).Rows(j).Item("RELAY_MESSAGE_0")
                    DM600_config.relay_message_on_A(1) = ds.Tables(4).Rows(j).Item("RELAY_MESSAGE_1")
                    DM600_config.display_message(0) = ds.Tables(4).Rows(j).Item("MESSAGE_0")
                    DM600_config.display_message(1) = ds.Tables(4).Rows(j).Item("MESSAGE_1")
                    DM600_config.display_message(2) = ds.Tables(4).Rows(j).Item("MESSAGE_2")
                    DM600_config.display_message(3) = ds.Tables(4).Rows(j).Item("MESSAGE_3")
                    DM600_config.display_message(4) = ds.Tables(4).Rows(j).Item("MESSAGE_4")
                    DM600_config.display_message(5) = ds.Tables(4).Rows(j).Item("MESSAGE_5")
                    DM600_config.display_message(6) = ds.Tables(4).Rows(j).Item("MESSAGE_6")

                    ' Table 5 supplies the profile: title, units, the input range values and the
                    ' linearisation bytes.
                    DM600_config.title = ds.Tables(5).Rows(j).Item("TAG")
                    DM600_config.title = ds.Tables(5).Rows(j).Item("PROFILE_TITLE")
                    DM600_config.units = ds.Tables(5).Rows(j).Item("PROFILE_UNITS")
                    ' config_input_float indexes 0 to 3 hold signal low, signal high, process low
                    ' and process high, in that order.
                    DM600_config.config_input_float(0) = Convert.ToDecimal(ds.Tables(5).Rows(j).Item("PROFILE_SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(1) = Convert.ToDecimal(ds.Tables(5).Rows(j).Item("PROFILE_SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(2) = Convert.ToDecimal(ds.Tables(5).Rows(j).Item("PROFILE_PROCESS_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(3) = Convert.ToDecimal(ds.Tables(5).Rows(j).Item("PROFILE_PROCESS_HIGH"), CultureInfo.InvariantCulture)
                    ' Linearisation settings fill config_input_byte 0 to 3 as type, order,
                    ' segments and input type.
                    DM600_config.config_input_byte(0) = ds.Tables(5).Rows(j).Item("PROFILE_LIN_TYPE")
                    DM600_config.config_input_byte(1) = ds.Tables(5).Rows(j).Item("PROFILE_LIN_ORDER")
                    DM600_config.config_input_byte(2) = ds.Tables(5).Rows(j).Item("PROFILE_LIN_SEGMENTS")
                    DM600_config.config_input_byte(3) = ds.Tables(5).Rows(j).Item("PROFILE_LIN_INPUT_TYPE")

                    ' Columns C1 to C44 map to fp(0) to fp(43), with i - 1 keeping fp zero-based.
                    ' i is a Byte, which holds 44 without overflow.
                    For i = 1 To 44
                        DM600_config.fp(i - 1) = Convert.ToDecimal(ds.Tables(6).Rows(j).Item("C" & i), CultureInfo.InvariantCulture)
                    Next


                    ' Each of the four CJ values comes from its own table, 7 to 10, and they fill
                    ' fp(44) to fp(47) right after the 44 coefficients.
                    DM600_config.fp(44) = Convert.ToDecimal(ds.Tables(7).Rows(j).Item("CJ_1"), CultureInfo.InvariantCulture)
                    DM600_config.fp(45) = Convert.ToDecimal(ds.Tables(8).Rows(j).Item("CJ_2"), CultureInfo.InvariantCulture)
                    DM600_config.fp(46) = Convert.ToDecimal(ds.Tables(9).Rows(j).Item("CJ_3"), CultureInfo.InvariantCulture)
                    DM600_config.fp(47) = Convert.ToDecimal(ds.Tables(10).Rows(j).Item("CJ_4"), CultureInfo.InvariantCulture)


                    ' Table 11 carries the tag manifest: identity, logging state, position, PV
                    ' ranges and password bytes, plus two form-level settings at the end.
                    smart_display_tag_manifest.ID = ds.Tables(11).Rows(j).Item("ID")

                    smart_display_tag_manifest.Tag_No = ds.Tables(11).Rows(j).Item("TAG_NUMBER")
                    smart_display_tag_manifest.web_address = ds.Tables(11).Rows(j).Item("WEB_ADDRESS")
                    smart_display_tag_manifest.log_pointer = ds.Tables(11).Rows(j).Item("LOG_POINTER")
                    smart_display_tag_manifest.Log_Rate = ds.Tables(11).Rows(j).Item("LOG_RATE")
                    smart_display_tag_manifest.Log_Type = ds.Tables(11).Rows(j).Item("LOG_TYPE")

                    smart_display_tag_manifest.model = ds.Tables(11).Rows(j).Item("MODEL") '0 = not programmed yet
                    smart_display_tag_manifest.sensor = ds.Tables(11).Rows(j).Item("SENSOR")
                    smart_display_tag_manifest.battery = ds.Tables(11).Rows(j).Item("BATTERY")
                    smart_display_tag_manifest.delayed_start = ds.Tables(11).Rows(j).Item("DELAYED_START")
                    smart_display_tag_manifest.delayed_start_state = ds.Tables(11).Rows(j).Item("DELAYED_START_STATE")

                    smart_display_tag_manifest.log_full = ds.Tables(11).Rows(j).Item("LOG_FULL")
                    smart_display_tag_manifest.Log_rollover = ds.Tables(11).Rows(j).Item("LOG_ROLLOVER")
                    smart_display_tag_manifest.no_logs = ds.Tables(11).Rows(j).Item("NO_LOGS")
                    smart_display_tag_manifest.Max_Logs = ds.Tables(11).Rows(j).Item("MAX_LOGS")
                    ' Latitude, longitude and the PV range fields use the same invariant-culture
                    ' decimal parse as the configuration floats.
                    smart_display_tag_manifest.latitude = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("LATITUDE"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.longitude = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("LONGITUDE"), CultureInfo.InvariantCulture)

                    smart_display_tag_manifest.low_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("LOW_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.high_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("HIGH_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.min_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("MIN_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.max_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("MAX_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.float_1 = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("DECIMAL_1"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.PV = Convert.ToDecimal(ds.Tables(11).Rows(j).Item("PV"), CultureInfo.InvariantCulture)

                    smart_display_tag_manifest.file_No_Logs = ds.Tables(11).Rows(j).Item("FILE_NO_LOGS") '4 bytes
                    smart_display_tag_manifest.spare_int = ds.Tables(11).Rows(j).Item("INT_1") '4 bytes
                    ' The four PASS columns are copied one by one into separate password fields.
                    smart_display_tag_manifest.password_byte_0 = ds.Tables(11).Rows(j).Item("PASS_0")
                    smart_display_tag_manifest.password_byte_1 = ds.Tables(11).Rows(j).Item("PASS_1")
                    smart_display_tag_manifest.password_byte_2 = ds.Tables(11).Rows(j).Item("PASS_2")
                    smart_display_tag_manifest.password_byte_3 = ds.Tables(11).Rows(j).Item("PASS_3")
                    smart_display_tag_manifest.log_unit_string = ds.Tables(11).Rows(j).Item("LOG_UNIT_STRING")
                    ' INT_16 and INT_17 from the manifest table set the form's device_mode and
                    ' total_decimal_place, not manifest fields.
                    device_mode = ds.Tables(11).Rows(j).Item("INT_16")
                    total_decimal_place = ds.Tables(11).Rows(j).Item("INT_17")

                Else
                    ' Shown without leaving the loop, so later rows are still checked and may
                    ' still load.
                    MessageBox.Show("Incorrect  file for this model")

                End If
            Next

        End If
        ' A normal exit must skip the badstart label, or the failure message would show after
        ' every successful load.
        Exit Sub
' Reached for any error raised after the On Error line. One message covers file, structure and
' conversion failures alike, and does not say which value failed.
badstart:
        MessageBox.Show("Read failed, memory may be empty")
        Exit Sub

    End Sub
End Class
