' Loads a saved device configuration from an XML file into the shared Smart_Display_comms
' structures DM600_config and smart_display_tag_manifest. The file is either the quick-save file
' named by filename_quick or one the user picks in a dialog. It is read into a DataSet, and for
' each row of the first table whose TYPE in table 2 equals filename_quick, the values at the same
' row index in tables 3 to 11 are copied into those structures. Tables are found by position, so
' the file's element order must match the layout read here. Any runtime error jumps to a single
' handler that shows one message.
Imports System.IO
Imports System.Management
Imports System.Security.Cryptography

Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' quick selects the stored file directly; otherwise the user chooses a file. In both modes
    ''' filename_quick is also the expected TYPE value, so the caller's model name decides which
    ''' rows are accepted whatever file is opened.
    ''' </summary>
    Public Sub get_DM650VI_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Every error below lands at L0: missing file, bad XML, a missing table, row or column, or
        ' a failed conversion. Fields assigned before the error keep their new values, so a failed
        ' load can leave the configuration partly updated.
        On Error GoTo L0

        ' The path is the common application data folder, then Customise.Supplier_Name, then the
        ' fixed quick subfolder and filename_quick with ".xml" appended. For example,
        ' filename_quick "A1" ends in "\USB Speed Link Data\USB_Link\quick\A1.xml".
        Dim special_folder As New specialfolder
        Dim ds As New DataSet
        Dim row As Integer
        ' This path is kept only in quick mode; the dialog branch replaces it with the chosen
        ' file.
        Dim filename_in As String = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        If quick = True Then
            filename_in = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' Checking existence first gives the user a specific message and returns before
            ' ReadXml, so the configuration is left untouched.
            If System.IO.File.Exists(filename_in) = True Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            ' The open dialog belongs to the Welcome form and is reused here, so every property
            ' that matters is set again before each use.
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The dialog opens at the last file chosen, and the path chosen here is stored back
            ' into Globals.config_apppath for next time.
            Welcome.LoadFileDialog.FileName = Globals.config_apppath
            ' FilterIndex is 1-based, so the value 2 picks the second pair of the filter string;
            ' both pairs show the same *.xml text.
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            ' ShowDialog blocks until the user closes the dialog. Only OK continues; any other
            ' result exits before anything is read.
            If Welcome.LoadFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                filename_in = Welcome.LoadFileDialog.FileName
                ' The full chosen path is remembered, so the next call opens the dialog at this
                ' same file.
                Globals.config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' On cancel the stored path and the configuration stay as they were.
                Exit Sub
            End If


        End If
        ' With no schema loaded, ReadXml infers its tables from the file's element structure. The
        ' numeric table indexes used below depend on that inferred order.
        ds.ReadXml(filename_in)


        ' This only confirms that at least one table exists. The body reads tables 2 to 11, so a
        ' file with fewer tables raises an error and ends at L0.
        If ds.Tables.Count > 0 Then
            ' Rows are counted from table 0 but read from tables 2 to 11 at the same index. Each
            ' of those tables therefore needs at least as many rows as table 0, or the read fails.
            ' If several rows match, each overwrites the same fields, so the last matching row
            ' wins.
            For row = 0 To ds.Tables(0).Rows.Count - 1
                'get coefficients
                If ds.Tables(2).Rows(row)("TYPE") = filename_quick Then


                    ' Byte is enough for the coefficient loop, whose counter runs from 1 to 44.
                    Dim g As Byte


                    ' Decimal values are parsed with the invariant culture, so a stored "1.5"
                    ' reads as 1.5 even where the system uses a comma as the decimal separator.
                    ' Table 3 fills floats 0 to 15 and display_message_float 0 to 6 from columns
                    ' of matching names.
                    Smart_Display_comms.DM600_config.floats(0) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_0"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(1) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(2) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(3) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(4) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_4"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(5) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_5"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(6) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_6"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(7) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_7"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(8) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_8"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(9) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_9"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(10) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_10"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(11) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_11"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(12) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_12"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(13) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_13"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(14) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_14"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(15) = Convert.ToDecimal(ds.Tables(3).Rows(row)("FLOAT_15"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(0) = Convert.ToDecimal(ds.Tables(3).Rows(row)("MESSAGE_FLOAT_0"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(1) = Convert.ToDecimal(ds.Tables(3).Rows(row)("MESSAGE_FLOAT_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(2) = Convert.ToDecimal(ds.Tables(3).Rows(row)("MESSAGE_FLOAT_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(3) = Convert.ToDecimal(ds.Tables(3).Rows(row)("MESSAGE_FLOAT_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(4) = Convert.ToDecimal(ds.Tables(3).Rows(row)("MESSAGE_FLOAT_4"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(5) = Convert.ToDecimal(ds.Tables(3).Rows(row)("MESSAGE_FLOAT_5"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(6) = Convert.ToDecimal(ds.Tables(3).Rows(row)("MESSAGE_FLOAT_6"), System.Globalization.CultureInfo.InvariantCulture)


                    ' From here on, table 4 values are assigned as stored objects without an
                    ' explicit conversion. The target field types decide the conversion at run
                    ' time, and a value that cannot convert goes to L0.
                    Smart_Display_comms.DM600_config.int(0) = ds.Tables(4).Rows(row)("INT_0")
                    Smart_Display_comms.DM600_config.int(1) = ds.Tables(4).Rows(row)("INT_1")
                    Smart_Display_comms.DM600_config.int(2) = ds.Tables(4).Rows(row)("INT_2")
                    Smart_Display_comms.DM600_config.int(3) = ds.Tables(4).Rows(row)("INT_3")
                    Smart_Display_comms.DM600_config.int(4) = ds.Tables(4).Rows(row)("INT_4")
                    Smart_Display_comms.DM600_config.int(5) = ds.Tables(4).Rows(row)("INT_5")
                    Smart_Display_comms.DM600_config.int(6) = ds.Tables(4).Rows(row)("INT_6")
                    Smart_Display_comms.DM600_config.int(7) = ds.Tables(4).Rows(row)("INT_7")
                    Smart_Display_comms.DM600_config.int(8) = ds.Tables(4).Rows(row)("INT_8")
                    Smart_Display_comms.DM600_config.int(9) = ds.Tables(4).Rows(row)("INT_9")
                    Smart_Display_comms.DM600_config.int(10) = ds.Tables(4).Rows(row)("INT_10")
                    Smart_Display_comms.DM600_config.int(11) = ds.Tables(4).Rows(row)("INT_11")
                    Smart_Display_comms.DM600_config.int(12) = ds.Tables(4).Rows(row)("INT_12")
                    Smart_Display_comms.DM600_config.int(13) = ds.Tables(4).Rows(row)("INT_13")
                    Smart_Display_comms.DM600_config.int(14) = ds.Tables(4).Rows(row)("INT_14")
                    Smart_Display_comms.DM600_config.int(15) = ds.Tables(4).Rows(row)("INT_15")
                    ' The eight alert flags and eight temperature flags use indexes 0 to 7. The A
                    ' and B message flags that follow use only 0 to 6.
                    Smart_Display_comms.DM600_config.display_alert(0) = ds.Tables(4).Rows(row)("ALERT0")
                    Smart_Display_comms.DM600_config.display_alert(1) = ds.Tables(4).Rows(row)("ALERT1")
                    Smart_Display_comms.DM600_config.display_alert(2) = ds.Tables(4).Rows(row)("ALERT2")
                    Smart_Display_comms.DM600_config.display_alert(3) = ds.Tables(4).Rows(row)("ALERT3")
                    Smart_Display_comms.DM600_config.display_alert(4) = ds.Tables(4).Rows(row)("ALERT4")
                    Smart_Display_comms.DM600_config.display_alert(5) = ds.Tables(4).Rows(row)("ALERT5")
                    Smart_Display_comms.DM600_config.display_alert(6) = ds.Tables(4).Rows(row)("ALERT6")
                    Smart_Display_comms.DM600_config.display_alert(7) = ds.Tables(4).Rows(row)("ALERT7")
                    Smart_Display_comms.DM600_config.display_temperature_on(0) = ds.Tables(4).Rows(row)("TEMP_ON0")
                    Smart_Display_comms.DM600_config.display_temperature_on(1) = ds.Tables(4).Rows(row)("TEMP_ON1")
                    Smart_Display_comms.DM600_config.display_temperature_on(2) = ds.Tables(4).Rows(row)("TEMP_ON2")
                    Smart_Display_comms.DM600_config.display_temperature_on(3) = ds.Tables(4).Rows(row)("TEMP_ON3")
                    Smart_Display_comms.DM600_config.display_temperature_on(4) = ds.Tables(4).Rows(row)("TEMP_ON4")
                    Smart_Display_comms.DM600_config.display_temperature_on(5) = ds.Tables(4).Rows(row)("TEMP_ON5")
                    Smart_Display_comms.DM600_config.display_temperature_on(6) = ds.Tables(4).Rows(row)("TEMP_ON6")
                    Smart_Display_comms.DM600_config.display_temperature_on(7) = ds.Tables(4).Rows(row)("TEMP_ON7")
                    Smart_Display_comms.DM600_config.display_messageA_on(0) = ds.Tables(4).Rows(row)("MESSAGE_ON0")
                    Smart_Display_comms.DM600_config.display_messageA_on(1) = ds.Tables(4).Rows(row)("MESSAGE_ON1")
                    Smart_Display_comms.DM600_config.display_messageA_on(2) = ds.Tables(4).Rows(row)("MESSAGE_ON2")
                    Smart_Display_comms.DM600_config.display_messageA_on(3) = ds.Tables(4).Rows(row)("MESSAGE_ON3")
                    Smart_Display_comms.DM600_config.display_messageA_on(4) = ds.Tables(4).Rows(row)("MESSAGE_ON4")
                    Smart_Display_comms.DM600_config.display_messageA_on(5) = ds.Tables(4).Rows(row)("MESSAGE_ON5")
                    Smart_Display_comms.DM600_config.display_messageA_on(6) = ds.Tables(4).Rows(row)("MESSAGE_ON6")
                    Smart_Display_comms.DM600_config.display_messageB_on(0) = ds.Tables(4).Rows(row)("MESSAGEB_ON0")
                    Smart_Display_comms.DM600_config.display_messageB_on(1) = ds.Tables(4).Rows(row)("MESSAGEB_ON1")
                    Smart_Display_comms.DM600_config.display_messageB_on(2) = ds.Tables(4).Rows(row)("MESSAGEB_ON2")
                    Smart_Display_comms.DM600_config.display_messageB_on(3) = ds.Tables(4).Rows(row)("MESSAGEB_ON3")
                    Smart_Display_comms.DM600_config.display_messageB_on(4) = ds.Tables(4).Rows(row)("MESSAGEB_ON4")
                    Smart_Display_comms.DM600_config.display_messageB_on(5) = ds.Tables(4).Rows(row)("MESSAGEB_ON5")
                    Smart_Display_comms.DM600_config.display_messageB_on(6) = ds.Tables(4).Rows(row)("MESSAGEB_ON6")


                    ' Only two relay message entries, indexes 0 and 1, are read from the file.
                    Smart_Display_comms.DM600_config.relay_message_on_A(0) = ds.Tables(4).Rows(row)("RELAY_MESSAGE_0")
                    Smart_Display_comms.DM600_config.relay_message_on_A(1) = ds.Tables(4).Rows(row)("RELAY_MESSAGE_1")

                    ' The seven display messages, indexes 0 to 6, come from the MESSAGE_0 to
                    ' MESSAGE_6 columns of table 4.
                    Smart_Display_comms.DM600_config.display_message(0) = ds.Tables(4).Rows(row)("MESSAGE_0")
                    Smart_Display_comms.DM600_config.display_message(1) = ds.Tables(4).Rows(row)("MESSAGE_1")
                    Smart_Display_comms.DM600_config.display_message(2) = ds.Tables(4).Rows(row)("MESSAGE_2")
                    Smart_Display_comms.DM600_config.display_message(3) = ds.Tables(4).Rows(row)("MESSAGE_3")
                    Smart_Display_comms.DM600_config.display_message(4) = ds.Tables(4).Rows(row)("MESSAGE_4")
                    Smart_Display_comms.DM600_config.display_message(5) = ds.Tables(4).Rows(row)("MESSAGE_5")
                    Smart_Display_comms.DM600_config.display_message(6) = ds.Tables(4).Rows(row)("MESSAGE_6")
                    ' This runs before PROFILE_TITLE is assigned, so title ends up holding PROFILE_TITLE.
                    Smart_Display_comms.DM600_config.title = ds.Tables(5).Rows(row)("TAG")
                    ' The title, units and input range values all come from table 5 at the same
                    ' row index as the TYPE match.
                    Smart_Display_comms.DM600_config.title = ds.Tables(5).Rows(row)("PROFILE_TITLE")
                    Smart_Display_comms.DM600_config.units = ds.Tables(5).Rows(row)("PROFILE_UNITS")

                    ' Entries 0 and 1 hold the signal low and high values, and entries 2 and 3
                    ' hold the process low and high values, all parsed in the invariant culture.
                    Smart_Display_comms.DM600_config.config_input_float(0) = Convert.ToDecimal(ds.Tables(5).Rows(row)("PROFILE_SIGNAL_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(1) = Convert.ToDecimal(ds.Tables(5).Rows(row)("PROFILE_SIGNAL_HIGH"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(2) = Convert.ToDecimal(ds.Tables(5).Rows(row)("PROFILE_PROCESS_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(3) = Convert.ToDecimal(ds.Tables(5).Rows(row)("PROFILE_PROCESS_HIGH"), System.Globalization.CultureInfo.InvariantCulture)
                    ' The four PROFILE_LIN_ columns fill config_input_byte 0 to 3 in the order
                    ' shown.
                    Smart_Display_comms.DM600_config.config_input_byte(0) = ds.Tables(5).Rows(row)("PROFILE_LIN_TYPE")
                    Smart_Display_comms.DM600_config.config_input_byte(1) = ds.Tables(5).Rows(row)("PROFILE_LIN_ORDER")
                    Smart_Display_comms.DM600_config.config_input_byte(2) = ds.Tables(5).Rows(row)("PROFILE_LIN_SEGMENTS")
                    Smart_Display_comms.DM600_config.config_input_byte(3) = ds.Tables(5).Rows(row)("PROFILE_LIN_INPUT_TYPE")

                    ' Columns C1 to C44 of table 6 fill fp indexes 0 to 43, offset by one. For
                    ' example, g = 1 reads "C1" into fp(0), and g = 44 reads "C44" into fp(43).
                    For g = 1 To 44
                        Smart_Display_comms.DM600_config.fp(g - 1) = Convert.ToDecimal(ds.Tables(6).Rows(row)("C" & g), System.Globalization.CultureInfo.InvariantCulture)
                    Next
                    ' fp 44 to 47 come from CJ_1 to CJ_4, each held in its own table (7 to 10) and
                    ' read at the same row index as the rest.
                    Smart_Display_comms.DM600_config.fp(44) = Convert.ToDecimal(ds.Tables(7).Rows(row)("CJ_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(45) = Convert.ToDecimal(ds.Tables(8).Rows(row)("CJ_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(46) = Convert.ToDecimal(ds.Tables(9).Rows(row)("CJ_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(47) = Convert.ToDecimal(ds.Tables(10).Rows(row)("CJ_4"), System.Globalization.CultureInfo.InvariantCulture)

                    ' Table 11 fills the tag manifest. Its column names can repeat names from
                    ' other tables; for example, INT_1 here goes to spare_int, not to
                    ' DM600_config.int(1).
                    Smart_Display_comms.smart_display_tag_manifest.ID = ds.Tables(11).Rows(row)("ID")
                    Smart_Display_comms.smart_display_tag_manifest.Tag_No = ds.Tables(11).Rows(row)("TAG_NUMBER")
                    Smart_Display_comms.smart_display_tag_manifest.web_address = ds.Tables(11).Rows(row)("WEB_ADDRESS")
                    Smart_Display_comms.smart_display_tag_manifest.log_pointer = ds.Tables(11).Rows(row)("LOG_POINTER")
                    Smart_Display_comms.smart_display_tag_manifest.Log_Rate = ds.Tables(11).Rows(row)("LOG_RATE")
                    Smart_Display_comms.smart_display_tag_manifest.Log_Type = ds.Tables(11).Rows(row)("LOG_TYPE")
                    Smart_Display_comms.smart_display_tag_manifest.model = ds.Tables(11).Rows(row)("MODEL")
                    Smart_Display_comms.smart_display_tag_manifest.sensor = ds.Tables(11).Rows(row)("SENSOR")
                    Smart_Display_comms.smart_display_tag_manifest.battery = ds.Tables(11).Rows(row)("BATTERY")
                    Smart_Display_comms.smart_display_tag_manifest.delayed_start = ds.Tables(11).Rows(row)("DELAYED_START")
                    Smart_Display_comms.smart_display_tag_manifest.delayed_start_state = ds.Tables(11).Rows(row)("DELAYED_START_STATE")
                    Smart_Display_comms.smart_display_tag_manifest.log_full = ds.Tables(11).Rows(row)("LOG_FULL")
                    Smart_Display_comms.smart_display_tag_manifest.Log_rollover = ds.Tables(11).Rows(row)("LOG_ROLLOVER")
                    Smart_Display_comms.smart_display_tag_manifest.no_logs = ds.Tables(11).Rows(row)("NO_LOGS")
                    Smart_Display_comms.smart_display_tag_manifest.Max_Logs = ds.Tables(11).Rows(row)("MAX_LOGS")
                    ' Location, range, PV and DECIMAL_1 values go through the invariant-culture
                    ' decimal parse. The other manifest fields are assigned directly, like the
                    ' table 4 values.
                    Smart_Display_comms.smart_display_tag_manifest.latitude = Convert.ToDecimal(ds.Tables(11).Rows(row)("LATITUDE"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.longitude = Convert.ToDecimal(ds.Tables(11).Rows(row)("LONGITUDE"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.low_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(row)("LOW_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.high_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(row)("HIGH_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.min_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(row)("MIN_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.max_PV_range = Convert.ToDecimal(ds.Tables(11).Rows(row)("MAX_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.float_1 = Convert.ToDecimal(ds.Tables(11).Rows(row)("DECIMAL_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.PV = Convert.ToDecimal(ds.Tables(11).Rows(row)("PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.file_No_Logs = ds.Tables(11).Rows(row)("FILE_NO_LOGS")
                    Smart_Display_comms.smart_display_tag_manifest.spare_int = ds.Tables(11).Rows(row)("INT_1")
                    ' The four PASS_ columns are copied into separate password byte fields in the
                    ' same order.
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_0 = ds.Tables(11).Rows(row)("PASS_0")
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_1 = ds.Tables(11).Rows(row)("PASS_1")
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_2 = ds.Tables(11).Rows(row)("PASS_2")
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_3 = ds.Tables(11).Rows(row)("PASS_3")
                    Smart_Display_comms.smart_display_tag_manifest.log_unit_string = ds.Tables(11).Rows(row)("LOG_UNIT_STRING")

                Else
                    ' One message is shown for each non-matching row, and nothing from that row is
                    ' copied. Matching rows elsewhere in the loop are still loaded.
                    MessageBox.Show("Incorrect  file for this model")

                End If
            Next
        End If

        ' This exit stops a successful load from falling through into the error handler below.
        Exit Sub
L0:
        ' The same message appears for every kind of failure, including a chosen file that is not
        ' valid XML or lacks expected columns.
        MessageBox.Show("Read failed, memory may be empty")
    End Sub

End Class
