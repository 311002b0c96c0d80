' Loads a saved DM650TM configuration from an XML file into the shared
' Smart_Display_comms.DM600_config and smart_display_tag_manifest structures. The file comes from
' one of two places: a fixed quick-save folder under common application data, or a file dialog
' owned by the Welcome form, whose last choice is kept in Globals.config_apppath. ReadXml turns
' the file into a DataSet, and its tables are then read by fixed position. Row N of each table is
' treated as part of the same record as row N of the others. All reads run under one error
' handler, so any failure ends the load with a single message and leaves the fields already copied
' in place.
Imports System.IO.Ports
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System
Imports System.Security.Principal
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Data
Imports System.Globalization
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When quick is True, the file is the quick-save path built from filename_quick; when False,
    ''' the open dialog is shown. In both modes filename_quick is also the value the TYPE column
    ''' must equal before a record is applied, so a dialog load with a different filename_quick
    ''' rejects every row.
    ''' </summary>
    Sub get_DM650TM_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim quick_config As New DataSet
        Dim index As Integer
        ' j only counts 1 to 44 in the coefficient loop, and that range fits a Byte.
        Dim j As Byte
        Dim special_folder As New specialfolder
        Dim config_file As String
        ' From here on, any runtime error jumps to no_file: a missing file, a missing table or
        ' column, or a value Convert cannot parse. Nothing is restored, so fields assigned before
        ' the failing line keep their new values and later ones keep their old values.
        On Error GoTo no_file
        If quick = True Then
            ' The path is the COMMON_APPDATA location, then Supplier_Name, then the fixed
            ' USB_Link\quick subfolder, then filename_quick with ".xml" appended. For
            ' filename_quick "A" the file is ...\USB_Link\quick\A.xml.
            config_file = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' A missing quick file is reported as an empty memory slot and returns before ReadXml,
            ' so the error handler's message is not shown in this case.
            If (System.IO.File.Exists(config_file)) = False Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' Seeding FileName with the stored path makes the dialog reopen on the file picked
            ' last time, because a successful pick writes the path back below.
            Welcome.LoadFileDialog.FileName = Globals.config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' FilterIndex is 1-based, so 2 selects the second entry of the filter string; both
            ' entries match *.xml.
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
                config_file = Welcome.LoadFileDialog.FileName
                Globals.config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling the dialog returns without touching any config state or
                ' Globals.config_apppath.
                Exit Sub
            End If
        End If
        ' Without a schema, ReadXml infers one table per repeated or nested element kind, in the
        ' order the elements first appear. The table positions used below therefore depend on the
        ' element layout of the saved file. Values arrive as text and are converted as each field
        ' is assigned.
        quick_config.ReadXml(config_file)
        ' This check only proves that table 0 exists. The loop body reads tables 2 through 11, and
        ' if the file has fewer tables, the first such access raises an error that goes to
        ' no_file.
        If quick_config.Tables.Count > 0 Then
            ' The row count comes from table 0, but the same index is used in tables 2 to 11, so
            ' each of those tables needs at least as many rows as table 0. With one record, index
            ' is only 0. With several matching rows, each later row overwrites the fields set by
            ' the earlier one, so the last matching row wins.
            For index = 0 To quick_config.Tables(0).Rows.Count - 1
                ' TYPE in table 2 identifies the model the record was saved for, and only rows
                ' whose TYPE equals filename_quick are copied.
                If quick_config.Tables(2).Rows(index).Item("TYPE") = filename_quick Then
                    'DM650TM Floats
                    Smart_Display_comms.DM600_config.floats(0) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_0"), System.Globalization.CultureInfo.InvariantCulture)
                    ' Convert.ToDecimal with InvariantCulture parses the stored text with a period
                    ' as the decimal separator whatever the user's regional settings, so "1.25"
                    ' gives 1.25 everywhere. Slots 0 to 15 of floats match FLOAT_0 to FLOAT_15 one
                    ' to one.
                    Smart_Display_comms.DM600_config.floats(1) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(2) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(3) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(4) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_4"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(5) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_5"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(6) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_6"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(7) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_7"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(8) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_8"), System.Globalization.CultureInfo.InvariantCulture)

                    Smart_Display_comms.DM600_config.floats(9) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_9"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(10) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_10"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(11) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_11"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(12) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_12"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(13) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_13"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(14) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_14"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(15) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("FLOAT_15"), System.Globalization.CultureInfo.InvariantCulture)

                    ' display_message_float uses seven slots, 0 to 6, matching MESSAGE_FLOAT_0 to
                    ' MESSAGE_FLOAT_6 from the same table 3 row.
                    Smart_Display_comms.DM600_config.display_message_float(0) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("MESSAGE_FLOAT_0"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(1) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("MESSAGE_FLOAT_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(2) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("MESSAGE_FLOAT_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(3) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("MESSAGE_FLOAT_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(4) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("MESSAGE_FLOAT_4"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(5) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("MESSAGE_FLOAT_5"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(6) = Convert.ToDecimal(quick_config.Tables(3).Rows(index).Item("MESSAGE_FLOAT_6"), System.Globalization.CultureInfo.InvariantCulture)

                    'DM650TM INTS
                    Smart_Display_comms.DM600_config.int(0) = quick_config.Tables(4).Rows(index).Item("INT_0")
                    ' Settings from table 4 are assigned without an explicit Convert, so the text
                    ' from the DataSet is converted implicitly to each field's declared type.
                    Smart_Display_comms.DM600_config.int(1) = quick_config.Tables(4).Rows(index).Item("INT_1")
                    Smart_Display_comms.DM600_config.int(2) = quick_config.Tables(4).Rows(index).Item("INT_2")
                    Smart_Display_comms.DM600_config.int(3) = quick_config.Tables(4).Rows(index).Item("INT_3")
                    Smart_Display_comms.DM600_config.int(4) = quick_config.Tables(4).Rows(index).Item("INT_4")
                    Smart_Display_comms.DM600_config.int(5) = quick_config.Tables(4).Rows(index).Item("INT_5")
                    Smart_Display_comms.DM600_config.int(6) = quick_config.Tables(4).Rows(index).Item("INT_6")
                    Smart_Display_comms.DM600_config.int(7) = quick_config.Tables(4).Rows(index).Item("INT_7")
                    Smart_Display_comms.DM600_config.int(8) = quick_config.Tables(4).Rows(index).Item("INT_8")

                    Smart_Display_comms.DM600_config.int(9) = quick_config.Tables(4).Rows(index).Item("INT_9")
                    Smart_Display_comms.DM600_config.int(10) = quick_config.Tables(4).Rows(index).Item("INT_10")
                    Smart_Display_comms.DM600_config.int(11) = quick_config.Tables(4).Rows(index).Item("INT_11")
                    Smart_Display_comms.DM600_config.int(12) = quick_config.Tables(4).Rows(index).Item("INT_12")
                    Smart_Display_comms.DM600_config.int(13) = quick_config.Tables(4).Rows(index).Item("INT_13")
                    Smart_Display_comms.DM600_config.int(14) = quick_config.Tables(4).Rows(index).Item("INT_14")
                    Smart_Display_comms.DM600_config.int(15) = quick_config.Tables(4).Rows(index).Item("INT_15")

                    ' display_alert has eight slots, 0 to 7, read from ALERT0 to ALERT7; these
                    ' column names carry no underscore, unlike INT_n.
                    Smart_Display_comms.DM600_config.display_alert(0) = quick_config.Tables(4).Rows(index).Item("ALERT0")
                    Smart_Display_comms.DM600_config.display_alert(1) = quick_config.Tables(4).Rows(index).Item("ALERT1")
                    Smart_Display_comms.DM600_config.display_alert(2) = quick_config.Tables(4).Rows(index).Item("ALERT2")
                    Smart_Display_comms.DM600_config.display_alert(3) = quick_config.Tables(4).Rows(index).Item("ALERT3")
                    Smart_Display_comms.DM600_config.display_alert(4) = quick_config.Tables(4).Rows(index).Item("ALERT4")
                    Smart_Display_comms.DM600_config.display_alert(5) = quick_config.Tables(4).Rows(index).Item("ALERT5")
                    Smart_Display_comms.DM600_config.display_alert(6) = quick_config.Tables(4).Rows(index).Item("ALERT6")
                    Smart_Display_comms.DM600_config.display_alert(7) = quick_config.Tables(4).Rows(index).Item("ALERT7")

                    ' display_temperature_on also uses eight slots, while the two message-on
                    ' arrays below use seven, one per message slot.
                    Smart_Display_comms.DM600_config.display_temperature_on(0) = quick_config.Tables(4).Rows(index).Item("TEMP_ON0")
                    Smart_Display_comms.DM600_config.display_temperature_on(1) = quick_config.Tables(4).Rows(index).Item("TEMP_ON1")
                    Smart_Display_comms.DM600_config.display_temperature_on(2) = quick_config.Tables(4).Rows(index).Item("TEMP_ON2")
                    Smart_Display_comms.DM600_config.display_temperature_on(3) = quick_config.Tables(4).Rows(index).Item("TEMP_ON3")
                    Smart_Display_comms.DM600_config.display_temperature_on(4) = quick_config.Tables(4).Rows(index).Item("TEMP_ON4")
                    Smart_Display_comms.DM600_config.display_temperature_on(5) = quick_config.Tables(4).Rows(index).Item("TEMP_ON5")
                    Smart_Display_comms.DM600_config.display_temperature_on(6) = quick_config.Tables(4).Rows(index).Item("TEMP_ON6")
                    Smart_Display_comms.DM600_config.display_temperature_on(7) = quick_config.Tables(4).Rows(index).Item("TEMP_ON7")

                    Smart_Display_comms.DM600_config.display_messageA_on(0) = quick_config.Tables(4).Rows(index).Item("MESSAGE_ON0")
                    Smart_Display_comms.DM600_config.display_messageA_on(1) = quick_config.Tables(4).Rows(index).Item("MESSAGE_ON1")
                    Smart_Display_comms.DM600_config.display_messageA_on(2) = quick_config.Tables(4).Rows(index).Item("MESSAGE_ON2")
                    Smart_Display_comms.DM600_config.display_messageA_on(3) = quick_config.Tables(4).Rows(index).Item("MESSAGE_ON3")
                    Smart_Display_comms.DM600_config.display_messageA_on(4) = quick_config.Tables(4).Rows(index).Item("MESSAGE_ON4")
                    Smart_Display_comms.DM600_config.display_messageA_on(5) = quick_config.Tables(4).Rows(index).Item("MESSAGE_ON5")
                    Smart_Display_comms.DM600_config.display_messageA_on(6) = quick_config.Tables(4).Rows(index).Item("MESSAGE_ON6")

                    Smart_Display_comms.DM600_config.display_messageB_on(0) = quick_config.Tables(4).Rows(index).Item("MESSAGEB_ON0")
                    Smart_Display_comms.DM600_config.display_messageB_on(1) = quick_config.Tables(4).Rows(index).Item("MESSAGEB_ON1")
                    Smart_Display_comms.DM600_config.display_messageB_on(2) = quick_config.Tables(4).Rows(index).Item("MESSAGEB_ON2")
                    Smart_Display_comms.DM600_config.display_messageB_on(3) = quick_config.Tables(4).Rows(index).Item("MESSAGEB_ON3")
                    Smart_Display_comms.DM600_config.display_messageB_on(4) = quick_config.Tables(4).Rows(index).Item("MESSAGEB_ON4")
                    Smart_Display_comms.DM600_config.display_messageB_on(5) = quick_config.Tables(4).Rows(index).Item("MESSAGEB_ON5")
                    Smart_Display_comms.DM600_config.display_messageB_on(6) = quick_config.Tables(4).Rows(index).Item("MESSAGEB_ON6")

                    ' Only two relay message entries are stored, at slots 0 and 1 of
                    ' relay_message_on_A.
                    Smart_Display_comms.DM600_config.relay_message_on_A(0) = quick_config.Tables(4).Rows(index).Item("RELAY_MESSAGE_0")
                    Smart_Display_comms.DM600_config.relay_message_on_A(1) = quick_config.Tables(4).Rows(index).Item("RELAY_MESSAGE_1")

                    Smart_Display_comms.DM600_config.display_message(0) = quick_config.Tables(4).Rows(index).Item("MESSAGE_0")
                    Smart_Display_comms.DM600_config.display_message(1) = quick_config.Tables(4).Rows(index).Item("MESSAGE_1")
                    Smart_Display_comms.DM600_config.display_message(2) = quick_config.Tables(4).Rows(index).Item("MESSAGE_2")
                    Smart_Display_comms.DM600_config.display_message(3) = quick_config.Tables(4).Rows(index).Item("MESSAGE_3")
                    Smart_Display_comms.DM600_config.display_message(4) = quick_config.Tables(4).Rows(index).Item("MESSAGE_4")
                    Smart_Display_comms.DM600_config.display_message(5) = quick_config.Tables(4).Rows(index).Item("MESSAGE_5")
                    Smart_Display_comms.DM600_config.display_message(6) = quick_config.Tables(4).Rows(index).Item("MESSAGE_6")

                    ' Title, units and input scaling come from table 5. TAG and PROFILE_TITLE are
                    ' written to title in turn, so the value that remains is PROFILE_TITLE, but
                    ' the TAG column must still exist or the read jumps to no_file.
                    Smart_Display_comms.DM600_config.title = quick_config.Tables(5).Rows(index).Item("TAG")
                    Smart_Display_comms.DM600_config.title = quick_config.Tables(5).Rows(index).Item("PROFILE_TITLE")
                    Smart_Display_comms.DM600_config.units = quick_config.Tables(5).Rows(index).Item("PROFILE_UNITS")

                    ' config_input_float holds the input scaling as four values in fixed order:
                    ' signal low, signal high, process low and process high at slots 0 to 3.
                    Smart_Display_comms.DM600_config.config_input_float(0) = Convert.ToDecimal(quick_config.Tables(5).Rows(index).Item("PROFILE_SIGNAL_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(1) = Convert.ToDecimal(quick_config.Tables(5).Rows(index).Item("PROFILE_SIGNAL_HIGH"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(2) = Convert.ToDecimal(quick_config.Tables(5).Rows(index).Item("PROFILE_PROCESS_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(3) = Convert.ToDecimal(quick_config.Tables(5).Rows(index).Item("PROFILE_PROCESS_HIGH"), System.Globalization.CultureInfo.InvariantCulture)

                    ' config_input_byte slots 0 to 3 hold the linearisation type, order, segment
                    ' count and input type, converted implicitly from the stored text.
                    Smart_Display_comms.DM600_config.config_input_byte(0) = quick_config.Tables(5).Rows(index).Item("PROFILE_LIN_TYPE")
                    Smart_Display_comms.DM600_config.config_input_byte(1) = quick_config.Tables(5).Rows(index).Item("PROFILE_LIN_ORDER")
                    Smart_Display_comms.DM600_config.config_input_byte(2) = quick_config.Tables(5).Rows(index).Item("PROFILE_LIN_SEGMENTS")
                    Smart_Display_comms.DM600_config.config_input_byte(3) = quick_config.Tables(5).Rows(index).Item("PROFILE_LIN_INPUT_TYPE")

                    ' The 44 coefficient columns C1 to C44 in table 6 fill fp slots 0 to 43, with
                    ' the column name built as "C" & j. For example, j = 1 reads "C1" into fp(0),
                    ' and j = 44 reads "C44" into fp(43).
                    For j = 1 To 44
                        Smart_Display_comms.DM600_config.fp(j - 1) = Convert.ToDecimal(quick_config.Tables(6).Rows(index).Item("C" & j), System.Globalization.CultureInfo.InvariantCulture)
                    Next
                    ' The next four fp slots continue the same array: &H2C to &H2F are 44 to 47,
                    ' so CJ_1 to CJ_4 land directly after C44. Each comes from its own table, 7
                    ' through 10, at the same row index.
                    Smart_Display_comms.DM600_config.fp(&H2C) = Convert.ToDecimal(quick_config.Tables(7).Rows(index).Item("CJ_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(&H2D) = Convert.ToDecimal(quick_config.Tables(8).Rows(index).Item("CJ_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(&H2E) = Convert.ToDecimal(quick_config.Tables(9).Rows(index).Item("CJ_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(&H2F) = Convert.ToDecimal(quick_config.Tables(10).Rows(index).Item("CJ_4"), System.Globalization.CultureInfo.InvariantCulture)

                    ' The tag manifest fields come from table 11. Text and integer-like fields are
                    ' assigned implicitly, while the position, ranges and PV below go through the
                    ' invariant-culture Decimal conversion.
                    Smart_Display_comms.smart_display_tag_manifest.ID = quick_config.Tables(11).Rows(index).Item("ID")
                    Smart_Display_comms.smart_display_tag_manifest.Tag_No = quick_config.Tables(11).Rows(index).Item("TAG_NUMBER")
                    Smart_Display_comms.smart_display_tag_manifest.web_address = quick_config.Tables(11).Rows(index).Item("WEB_ADDRESS")
                    Smart_Display_comms.smart_display_tag_manifest.log_pointer = quick_config.Tables(11).Rows(index).Item("LOG_POINTER")
                    Smart_Display_comms.smart_display_tag_manifest.Log_Rate = quick_config.Tables(11).Rows(index).Item("LOG_RATE")
                    Smart_Display_comms.smart_display_tag_manifest.Log_Type = quick_config.Tables(11).Rows(index).Item("LOG_TYPE")
                    Smart_Display_comms.smart_display_tag_manifest.model = quick_config.Tables(11).Rows(index).Item("MODEL")
                    Smart_Display_comms.smart_display_tag_manifest.sensor = quick_config.Tables(11).Rows(index).Item("SENSOR")
                    Smart_Display_comms.smart_display_tag_manifest.battery = quick_config.Tables(11).Rows(index).Item("BATTERY")
                    Smart_Display_comms.smart_display_tag_manifest.delayed_start = quick_config.Tables(11).Rows(index).Item("DELAYED_START")
                    Smart_Display_comms.smart_display_tag_manifest.delayed_start_state = quick_config.Tables(11).Rows(index).Item("DELAYED_START_STATE")
                    Smart_Display_comms.smart_display_tag_manifest.log_full = quick_config.Tables(11).Rows(index).Item("LOG_FULL")
                    Smart_Display_comms.smart_display_tag_manifest.Log_rollover = quick_config.Tables(11).Rows(index).Item("LOG_ROLLOVER")
                    Smart_Display_comms.smart_display_tag_manifest.no_logs = quick_config.Tables(11).Rows(index).Item("NO_LOGS")
                    Smart_Display_comms.smart_display_tag_manifest.Max_Logs = quick_config.Tables(11).Rows(index).Item("MAX_LOGS")
                    ' Latitude and longitude are parsed invariantly too, so a stored "-33.5" is
                    ' read as minus 33.5 regardless of locale.
                    Smart_Display_comms.smart_display_tag_manifest.latitude = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("LATITUDE"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.longitude = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("LONGITUDE"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.low_PV_range = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("LOW_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.high_PV_range = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("HIGH_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.min_PV_range = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("MIN_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.max_PV_range = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("MAX_PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.float_1 = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("DECIMAL_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.PV = Convert.ToDecimal(quick_config.Tables(11).Rows(index).Item("PV"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.smart_display_tag_manifest.file_No_Logs = quick_config.Tables(11).Rows(index).Item("FILE_NO_LOGS")

                    ' spare_int is filled from table 11's INT_1 column, which is separate from
                    ' INT_1 in table 4 because each DataTable has its own columns.
                    Smart_Display_comms.smart_display_tag_manifest.spare_int = quick_config.Tables(11).Rows(index).Item("INT_1")
                    ' The four password bytes are copied one field each from PASS_0 to PASS_3,
                    ' with no further processing.
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_0 = quick_config.Tables(11).Rows(index).Item("PASS_0")
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_1 = quick_config.Tables(11).Rows(index).Item("PASS_1")
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_2 = quick_config.Tables(11).Rows(index).Item("PASS_2")
                    Smart_Display_comms.smart_display_tag_manifest.password_byte_3 = quick_config.Tables(11).Rows(index).Item("PASS_3")

                    ' log_unit_string is the last field copied, so if any earlier field fails,
                    ' this one keeps its previous value.
                    Smart_Display_comms.smart_display_tag_manifest.log_unit_string = quick_config.Tables(11).Rows(index).Item("LOG_UNIT_STRING")
                Else
                    ' The rejection message is shown once for each non-matching row, so a file
                    ' holding three records of another type shows it three times. Nothing from
                    ' those rows is applied.
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If
        ' Ending here on success keeps the normal path from falling through into no_file and
        ' showing the failure message after a good load.
        Exit Sub
' Reached by any runtime error after On Error GoTo, including a file that ReadXml cannot parse as
' XML.
no_file:
        ' The same message is shown for every kind of failure, so it does not tell a malformed
        ' file apart from a missing column or an unparsable number.
        MessageBox.Show("Read failed, memory may be empty")
    End Sub
End Class
