' Loads a saved smart-display configuration from an XML file into the shared DM600_config and
' smart_display_tag_manifest structures. The file comes from one of two places: the quick-recall
' folder under the common application data folder, named after filename_quick, or a file dialog
' whose choice is remembered in Globals.config_apppath. The file is read into a DataSet whose
' tables are addressed by position. Table 2 holds the TYPE that must match filename_quick, tables
' 3 to 6 hold the display, input and calibration values, tables 7 to 10 hold one cold-junction
' value each, and table 11 holds the tag manifest. Any runtime error during the load jumps to a
' single handler that shows a read-failure message.
Imports System.IO

Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

#Region "DM650LP XML EXPORT NEW //VERSION 3.0///////////////"


    ''' <summary>
    ''' quick selects the quick-recall path with no dialog. In both modes filename_quick is also the
    ''' TYPE value a record must carry to be loaded. Fields already copied stay changed if a later
    ''' conversion fails, because the handler does not restore them.
    ''' </summary>
    Public Sub get_DM650LP_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Every runtime error below transfers control to error_catch instead of reaching the
        ' caller. This includes a missing column, too few rows in a table and a value that can't
        ' be converted.
        On Error GoTo error_catch
        Dim special As New specialfolder          'shared location
        Dim x As Integer
        Dim path_to_xml As String                 ' save this 
        Dim myData As New DataSet                  'create a temporary dataset
        ' Byte is wide enough for the 1 to 44 calibration loop.
        Dim xx As Byte                           'temporary counter

        ' check QUICK FILE CONFIG FILE IF QUICK IS SET

        ' check quick files associated with front screen smart display
        path_to_xml = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
        & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"          ' quick recall data

        ' In quick mode a missing file is reported and nothing is loaded, so the shared structures
        ' keep their previous values.
        If quick = True Then
            path_to_xml = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
           & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"          ' nominal config data

            If (File.Exists(path_to_xml) = True) Then
            Else

                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else   ' used in GUI instruments or manual recalling smart display data file

            ' These dialog properties are set again on every call, so earlier uses of the same
            ' dialog don't change how it opens here.
            With Welcome.LoadFileDialog     'standard //configs directory is a good place to save files
                .Title = "Open Existing File"
                ' Preselects the last file opened this way; the choice is written back after OK,
                ' so the next manual load starts from it.
                .FileName = Globals.config_apppath
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' FilterIndex is 1-based, so 2 selects the second filter entry.
                .FilterIndex = 2
                ' RestoreDirectory puts the process's current directory back to what it was before
                ' the dialog, so browsing doesn't change it for the rest of the program.
                .RestoreDirectory = True 'open in last directory
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    path_to_xml = .FileName
                    Globals.config_apppath = .FileName
                Else ' cancel
                    ' Cancelling leaves all shared data untouched.
                    Exit Sub
                End If
            End With
        End If


        ' With DTD processing prohibited, a file containing a DTD makes reading throw, which goes
        ' to error_catch. The Nothing resolver keeps the reader from fetching any external
        ' resource.
        Dim reader_settings As New Xml.XmlReaderSettings
        reader_settings.DtdProcessing = Xml.DtdProcessing.Prohibit
        reader_settings.XmlResolver = Nothing
        Dim xml_reader As Xml.XmlReader = Xml.XmlReader.Create(path_to_xml, reader_settings)
        ' ReadXml infers tables from the element structure, so the table indexes used below depend
        ' on the layout the file was written with, not on table names.
        myData.ReadXml(xml_reader)
        xml_reader.Close()

        ' A file that yields no tables loads nothing and shows no message.
        If (myData.Tables.Count > 0) Then    'if tables exist carry on
            ' The row count of table 0 sets how many records are processed, and record x is read
            ' from row x of every other table. A table with fewer rows raises an index error that
            ' goes to error_catch. For example, with 2 rows in table 0 but 1 in table 3, record 0
            ' loads fully, and record 1 fails if its TYPE matches.
            For x = 0 To myData.Tables(0).Rows.Count - 1 ' can use any table to see how many records to retrieve

                ' check quick files associated with front screen smart display

                If (myData.Tables(2).Rows(x).Item("TYPE") = filename_quick) Then

                    ' Reached only when the record's TYPE in table 2 equals filename_quick. When
                    ' several records match, each one overwrites the same fields, so the last
                    ' matching record's values remain.
                    With DM600_config

                        ' InvariantCulture makes the text parse with a dot as the decimal
                        ' separator whatever the PC's regional settings. For example, "12.5" gives
                        ' 12.5 even where a comma is the local separator.
                        .floats(0) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_0"), Globalization.CultureInfo.InvariantCulture)
                        .floats(1) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_1"), Globalization.CultureInfo.InvariantCulture)
                        .floats(2) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_2"), Globalization.CultureInfo.InvariantCulture)
                        .floats(3) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_3"), Globalization.CultureInfo.InvariantCulture)
                        .floats(4) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_4"), Globalization.CultureInfo.InvariantCulture)
                        .floats(5) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_5"), Globalization.CultureInfo.InvariantCulture)
                        .floats(6) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_6"), Globalization.CultureInfo.InvariantCulture)
                        .floats(7) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_7"), Globalization.CultureInfo.InvariantCulture)
                        .floats(8) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_8"), Globalization.CultureInfo.InvariantCulture)
                        .floats(9) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_9"), Globalization.CultureInfo.InvariantCulture)
                        .floats(10) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_10"), Globalization.CultureInfo.InvariantCulture)
                        .floats(11) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_11"), Globalization.CultureInfo.InvariantCulture)
                        .floats(12) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_12"), Globalization.CultureInfo.InvariantCulture)
                        .floats(13) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_13"), Globalization.CultureInfo.InvariantCulture)
                        .floats(14) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_14"), Globalization.CultureInfo.InvariantCulture)
                        .floats(15) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("FLOAT_15"), Globalization.CultureInfo.InvariantCulture)

                        ' The seven message values come from the same row x of table 3 as the
                        ' sixteen floats above.
                        .display_message_float(0) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("MESSAGE_FLOAT_0"), Globalization.CultureInfo.InvariantCulture)

                        .display_message_float(1) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("MESSAGE_FLOAT_1"), Globalization.CultureInfo.InvariantCulture)

                        .display_message_float(2) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("MESSAGE_FLOAT_2"), Globalization.CultureInfo.InvariantCulture)

                        .display_message_float(3) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("MESSAGE_FLOAT_3"), Globalization.CultureInfo.InvariantCulture)

                        .display_message_float(4) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("MESSAGE_FLOAT_4"), Globalization.CultureInfo.InvariantCulture)

                        .display_message_float(5) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("MESSAGE_FLOAT_5"), Globalization.CultureInfo.InvariantCulture)

                        .display_message_float(6) = Convert.ToDecimal(myData.Tables(3).Rows(x).Item("MESSAGE_FLOAT_6"), Globalization.CultureInfo.InvariantCulture)
                        ' 16 ints
                        .int(0) = CInt(myData.Tables(4).Rows(x).Item("INT_0"))
                        ' CInt on text rounds to the nearest integer, with halves going to the
                        ' even one, so "2.5" gives 2. Text outside the Integer range overflows
                        ' into error_catch.
                        .int(1) = CInt(myData.Tables(4).Rows(x).Item("INT_1"))
                        .int(2) = CInt(myData.Tables(4).Rows(x).Item("INT_2"))
                        .int(3) = CInt(myData.Tables(4).Rows(x).Item("INT_3"))
                        .int(4) = CInt(myData.Tables(4).Rows(x).Item("INT_4"))
                        .int(5) = CInt(myData.Tables(4).Rows(x).Item("INT_5"))
                        .int(6) = CInt(myData.Tables(4).Rows(x).Item("INT_6"))
                        .int(7) = CInt(myData.Tables(4).Rows(x).Item("INT_7"))
                        .int(8) = CInt(myData.Tables(4).Rows(x).Item("INT_8"))
                        .int(9) = CInt(myData.Tables(4).Rows(x).Item("INT_9"))
                        .int(10) = CInt(myData.Tables(4).Rows(x).Item("INT_10"))
                        .int(11) = CInt(myData.Tables(4).Rows(x).Item("INT_11"))
                        .int(12) = CInt(myData.Tables(4).Rows(x).Item("INT_12"))
                        .int(13) = CInt(myData.Tables(4).Rows(x).Item("INT_13"))
                        .int(14) = CInt(myData.Tables(4).Rows(x).Item("INT_14"))
                        .int(15) = CInt(myData.Tables(4).Rows(x).Item("INT_15"))

                        ' CBool accepts "True"/"False" text or a number, where 0 gives False and
                        ' any other number gives True. Any other text raises an error handled by
                        ' error_catch.
                        .display_alert(0) = CBool(myData.Tables(4).Rows(x).Item("ALERT0"))
                        .display_alert(1) = CBool(myData.Tables(4).Rows(x).Item("ALERT1"))
                        .display_alert(2) = CBool(myData.Tables(4).Rows(x).Item("ALERT2"))
                        .display_alert(3) = CBool(myData.Tables(4).Rows(x).Item("ALERT3"))
                        .display_alert(4) = CBool(myData.Tables(4).Rows(x).Item("ALERT4"))
                        .display_alert(5) = CBool(myData.Tables(4).Rows(x).Item("ALERT5"))
                        .display_alert(6) = CBool(myData.Tables(4).Rows(x).Item("ALERT6"))
                        .display_alert(7) = CBool(myData.Tables(4).Rows(x).Item("ALERT7"))

                        .display_temperature_on(0) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON0"))
                        .display_temperature_on(1) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON1"))
                        .display_temperature_on(2) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON2"))
                        .display_temperature_on(3) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON3"))
                        .display_temperature_on(4) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON4"))
                        .display_temperature_on(5) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON5"))
                        .display_temperature_on(6) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON6"))
                        .display_temperature_on(7) = CBool(myData.Tables(4).Rows(x).Item("TEMP_ON7"))

                        ' CByte requires a value from 0 to 255. A value outside that range
                        ' overflows and aborts the load through error_catch, leaving the earlier
                        ' fields already updated.
                        .display_messageA_on(0) = CByte(myData.Tables(4).Rows(x).Item("MESSAGE_ON0"))
                        .display_messageA_on(1) = CByte(myData.Tables(4).Rows(x).Item("MESSAGE_ON1"))
                        .display_messageA_on(2) = CByte(myData.Tables(4).Rows(x).Item("MESSAGE_ON2"))
                        .display_messageA_on(3) = CByte(myData.Tables(4).Rows(x).Item("MESSAGE_ON3"))
                        .display_messageA_on(4) = CByte(myData.Tables(4).Rows(x).Item("MESSAGE_ON4"))
                        .display_messageA_on(5) = CByte(myData.Tables(4).Rows(x).Item("MESSAGE_ON5"))
                        .display_messageA_on(6) = CByte(myData.Tables(4).Rows(x).Item("MESSAGE_ON6"))

                        .display_messageB_on(0) = CByte(myData.Tables(4).Rows(x).Item("MESSAGEB_ON0"))
                        .display_messageB_on(1) = CByte(myData.Tables(4).Rows(x).Item("MESSAGEB_ON1"))
                        .display_messageB_on(2) = CByte(myData.Tables(4).Rows(x).Item("MESSAGEB_ON2"))
                        .display_messageB_on(3) = CByte(myData.Tables(4).Rows(x).Item("MESSAGEB_ON3"))
                        .display_messageB_on(4) = CByte(myData.Tables(4).Rows(x).Item("MESSAGEB_ON4"))
                        .display_messageB_on(5) = CByte(myData.Tables(4).Rows(x).Item("MESSAGEB_ON5"))
                        .display_messageB_on(6) = CByte(myData.Tables(4).Rows(x).Item("MESSAGEB_ON6"))

                        .relay_message_on_A(0) = CByte(myData.Tables(4).Rows(x).Item("RELAY_MESSAGE_0"))
                        .relay_message_on_A(1) = CByte(myData.Tables(4).Rows(x).Item("RELAY_MESSAGE_1"))

                        ' CStr of a DBNull value throws. A message element absent from this record
                        ' therefore aborts the load, as does a missing column.
                        .display_message(0) = CStr(myData.Tables(4).Rows(x).Item("MESSAGE_0"))
                        .display_message(1) = CStr(myData.Tables(4).Rows(x).Item("MESSAGE_1"))
                        .display_message(2) = CStr(myData.Tables(4).Rows(x).Item("MESSAGE_2"))
                        .display_message(3) = CStr(myData.Tables(4).Rows(x).Item("MESSAGE_3"))
                        .display_message(4) = CStr(myData.Tables(4).Rows(x).Item("MESSAGE_4"))
                        .display_message(5) = CStr(myData.Tables(4).Rows(x).Item("MESSAGE_5"))
                        .display_message(6) = CStr(myData.Tables(4).Rows(x).Item("MESSAGE_6"))

                        ' TAG is read, so that column must exist in table 5. title is then
                        ' assigned PROFILE_TITLE and keeps that value.
                        .title = CStr(myData.Tables(5).Rows(x).Item("TAG"))
                        .title = CStr(myData.Tables(5).Rows(x).Item("PROFILE_TITLE"))
                        .units = CStr(myData.Tables(5).Rows(x).Item("PROFILE_UNITS"))

                        .config_input_float(0) = Convert.ToDecimal(myData.Tables(5).Rows(x).Item("PROFILE_SIGNAL_LOW"), Globalization.CultureInfo.InvariantCulture)
                        .config_input_float(1) = Convert.ToDecimal(myData.Tables(5).Rows(x).Item("PROFILE_SIGNAL_HIGH"), Globalization.CultureInfo.InvariantCulture)
                        .config_input_float(2) = Convert.ToDecimal(myData.Tables(5).Rows(x).Item("PROFILE_PROCESS_LOW"), Globalization.CultureInfo.InvariantCulture)
                        .config_input_float(3) = Convert.ToDecimal(myData.Tables(5).Rows(x).Item("PROFILE_PROCESS_HIGH"), Globalization.CultureInfo.InvariantCulture)

                        .config_input_byte(0) = CInt(myData.Tables(5).Rows(x).Item("PROFILE_LIN_TYPE"))
                        .config_input_byte(1) = CInt(myData.Tables(5).Rows(x).Item("PROFILE_LIN_ORDER"))
                        .config_input_byte(2) = CInt(myData.Tables(5).Rows(x).Item("PROFILE_LIN_SEGMENTS"))
                        .config_input_byte(3) = CInt(myData.Tables(5).Rows(x).Item("PROFILE_LIN_INPUT_TYPE"))


                        '44 calibration data

                        For xx = 1 To 44
                            ' Columns C1 to C44 fill fp(0) to fp(43). xx counts from 1 to match
                            ' the column names, so xx = 1 reads "C1" into fp(0) and xx = 44 reads
                            ' "C44" into fp(43).
                            .fp(xx - 1) = Convert.ToDecimal(myData.Tables(6).Rows(x).Item("C" & xx), Globalization.CultureInfo.InvariantCulture)
                        Next

                        ' The four remaining slots fp(44) to fp(47) each come from their own
                        ' table, 7 to 10, with one column per table and still at row x. Each of
                        ' those tables needs at least as many rows as table 0.
                        .fp(44) = Convert.ToDecimal(myData.Tables(7).Rows(x).Item("CJ_1"), Globalization.CultureInfo.InvariantCulture)    ' C45
                        .fp(45) = Convert.ToDecimal(myData.Tables(8).Rows(x).Item("CJ_2"), Globalization.CultureInfo.InvariantCulture)
                        .fp(46) = Convert.ToDecimal(myData.Tables(9).Rows(x).Item("CJ_3"), Globalization.CultureInfo.InvariantCulture)
                        .fp(47) = Convert.ToDecimal(myData.Tables(10).Rows(x).Item("CJ_4"), Globalization.CultureInfo.InvariantCulture)    'C48

                    End With

                    ' Tag manifest fields come from table 11 at the same row x and go into
                    ' smart_display_tag_manifest, outside the With block for DM600_config.
                    smart_display_tag_manifest.ID = CInt(myData.Tables(11).Rows(x).Item("ID"))
                    smart_display_tag_manifest.Tag_No = CStr(myData.Tables(11).Rows(x).Item("TAG_NUMBER"))
                    smart_display_tag_manifest.web_address = CStr(myData.Tables(11).Rows(x).Item("WEB_ADDRESS"))
                    smart_display_tag_manifest.log_pointer = CInt(myData.Tables(11).Rows(x).Item("LOG_POINTER"))
                    smart_display_tag_manifest.Log_Rate = CInt(myData.Tables(11).Rows(x).Item("LOG_RATE"))
                    smart_display_tag_manifest.Log_Type = CInt(myData.Tables(11).Rows(x).Item("LOG_TYPE"))
                    smart_display_tag_manifest.model = CInt(myData.Tables(11).Rows(x).Item("MODEL"))
                    smart_display_tag_manifest.sensor = CInt(myData.Tables(11).Rows(x).Item("SENSOR"))
                    smart_display_tag_manifest.battery = CInt(myData.Tables(11).Rows(x).Item("BATTERY"))
                    smart_display_tag_manifest.delayed_start = CByte(myData.Tables(11).Rows(x).Item("DELAYED_START"))
                    smart_display_tag_manifest.delayed_start_state = CByte(myData.Tables(11).Rows(x).Item("DELAYED_START_STATE"))
                    smart_display_tag_manifest.log_full = CInt(myData.Tables(11).Rows(x).Item("LOG_FULL"))
                    smart_display_tag_manifest.Log_rollover = CInt(myData.Tables(11).Rows(x).Item("LOG_ROLLOVER"))
                    smart_display_tag_manifest.no_logs = CInt(myData.Tables(11).Rows(x).Item("NO_LOGS"))
                    smart_display_tag_manifest.Max_Logs = CInt(myData.Tables(11).Rows(x).Item("MAX_LOGS"))

                    smart_display_tag_manifest.latitude = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("LATITUDE"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.longitude = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("LONGITUDE"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.low_PV_range = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("LOW_PV"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.high_PV_range = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("HIGH_PV"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.min_PV_range = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("MIN_PV"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.max_PV_range = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("MAX_PV"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.float_1 = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("DECIMAL_1"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.PV = Convert.ToDecimal(myData.Tables(11).Rows(x).Item("PV"), Globalization.CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.file_No_Logs = CInt(myData.Tables(11).Rows(x).Item("FILE_NO_LOGS"))
                    ' INT_1 here is table 11's column, separate from the INT_1 read from table 4
                    ' above.
                    smart_display_tag_manifest.spare_int = CInt(myData.Tables(11).Rows(x).Item("INT_1"))

                    ' The four PASS values must each be 0 to 255, or CByte overflows into
                    ' error_catch.
                    smart_display_tag_manifest.password_byte_0 = CByte(myData.Tables(11).Rows(x).Item("PASS_0"))
                    smart_display_tag_manifest.password_byte_1 = CByte(myData.Tables(11).Rows(x).Item("PASS_1"))
                    smart_display_tag_manifest.password_byte_2 = CByte(myData.Tables(11).Rows(x).Item("PASS_2"))
                    smart_display_tag_manifest.password_byte_3 = CByte(myData.Tables(11).Rows(x).Item("PASS_3"))
                    smart_display_tag_manifest.log_unit_string = CStr(myData.Tables(11).Rows(x).Item("LOG_UNIT_STRING"))

                Else
                    ' Shown once for each record whose TYPE differs, and the loop goes on. A file
                    ' with three non-matching records shows it three times and loads nothing.
                    MessageBox.Show("Incorrect  file for this model")

                End If
            Next  'number of tag lines returned
        End If

        ' Keeps the normal path from falling through into the handler.
        Exit Sub

error_catch:
        ' The same message covers any failure after the path is chosen, whether in parsing, in
        ' conversion or from a missing table or column.
        MessageBox.Show("Read failed, memory may be empty")
        ' xml_reader is Nothing if the failure came before it was created. The handler is also
        ' reached after the normal Close when a later conversion fails, and closing an already
        ' closed reader has no effect.
        If xml_reader IsNot Nothing Then xml_reader.Close()
    End Sub

#End Region
End Class
