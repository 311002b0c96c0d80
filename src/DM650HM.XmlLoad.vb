' Loads a saved device configuration from an XML file into the shared DM600_config and
' smart_display_tag_manifest structures. In quick mode the file comes from a fixed folder under
' the common application data path and is named after filename_quick; otherwise the user picks it
' in Welcome's file dialog, whose last choice is kept in Globals.config_apppath. The file is read
' into a DataSet, and for each row index whose TYPE in table 2 equals filename_quick, the values
' at that same index in tables 3 to 11 are copied field by field. Any runtime error stops the load
' and shows one message box.
Imports System.Globalization
Imports System.IO

Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' filename_quick serves two purposes: in quick mode it names the file, and in both modes it is
    ''' the TYPE value a row must carry before it is loaded. A file picked in the dialog must
    ''' therefore still match the filename_quick the caller passes.
    ''' </summary>
    Sub get_DM650_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Any runtime error below jumps to ErrorHandler. This includes a missing file, a missing
        ' table or column, a short table or an unparsable number. Fields already assigned before
        ' the failing line keep their new values, so a failed read can leave the configuration
        ' partly updated.
        On Error GoTo ErrorHandler
        Dim special_folder As New specialfolder
        Dim data_set As New DataSet
        Dim i As Integer
        Dim filename As String
        ' A Byte is enough for the coefficient counter, which only runs from 1 to 44.
        Dim Cnt As Byte

        ' The path joins the common application data folder, the supplier name from Customise and
        ' the fixed quick subfolder. For example, filename_quick "ABC" gives ...\USB Speed Link
        ' Data\USB_Link\quick\ABC.xml.
        filename = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        If quick Then

            filename = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

            ' If the quick file is absent, the method returns before anything is read, so no
            ' configuration field changes.
            If File.Exists(filename) Then
            Else

                MessageBox.Show("Memory is empty.")
                Exit Sub

            End If

        Else

            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' Presetting FileName to the last opened path makes the dialog start at the previously
            ' loaded file.
            Welcome.LoadFileDialog.FileName = Globals.config_apppath

            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' FilterIndex is 1-based, so 2 selects the second filter entry. Both entries accept
            ' only .xml files.
            Welcome.LoadFileDialog.FilterIndex = 2
            ' RestoreDirectory makes the dialog put the process's current directory back after it
            ' closes.
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then


                filename = Welcome.LoadFileDialog.FileName
                ' The chosen path is stored so the next non-quick load opens at the same file.
                Globals.config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling the dialog leaves every configuration field untouched.
                Exit Sub

            End If
        End If

        ' ReadXml infers tables from the XML element structure. Every table below is addressed by
        ' position (0, 2 to 11), so the file must produce its tables in exactly that order.
        data_set.ReadXml(filename)

        If data_set.Tables.Count > 0 Then
            ' The loop counts rows in table 0, but each pass reads row i from tables 2 to 11. Each
            ' of those tables needs at least as many rows as table 0; otherwise the row lookup
            ' throws and control goes to ErrorHandler.
            For i = 0 To data_set.Tables(0).Rows.Count - 1

                ' Only rows whose TYPE equals filename_quick are loaded. If several rows match,
                ' the later row's values overwrite those of the earlier ones.
                If data_set.Tables(2).Rows(i)("TYPE") = filename_quick Then

                    ' Inferred XML values arrive as strings. Using InvariantCulture means "12.5"
                    ' parses as 12.5 even when the user's locale uses a comma as the decimal
                    ' separator, and text that is not a number throws a FormatException.
                    DM600_config.floats(0) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_0"), CultureInfo.InvariantCulture)
                    DM600_config.floats(1) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_1"), CultureInfo.InvariantCulture)
                    DM600_config.floats(2) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_2"), CultureInfo.InvariantCulture)
                    DM600_config.floats(3) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_3"), CultureInfo.InvariantCulture)
                    DM600_config.floats(4) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_4"), CultureInfo.InvariantCulture)
                    DM600_config.floats(5) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_5"), CultureInfo.InvariantCulture)
                    DM600_config.floats(6) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_6"), CultureInfo.InvariantCulture)
                    DM600_config.floats(7) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_7"), CultureInfo.InvariantCulture)
                    DM600_config.floats(8) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_8"), CultureInfo.InvariantCulture)
                    DM600_config.floats(9) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_9"), CultureInfo.InvariantCulture)
                    DM600_config.floats(10) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_10"), CultureInfo.InvariantCulture)
                    DM600_config.floats(11) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_11"), CultureInfo.InvariantCulture)
                    DM600_config.floats(12) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_12"), CultureInfo.InvariantCulture)
                    DM600_config.floats(13) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_13"), CultureInfo.InvariantCulture)
                    DM600_config.floats(14) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_14"), CultureInfo.InvariantCulture)
                    DM600_config.floats(15) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("FLOAT_15"), CultureInfo.InvariantCulture)


                    ' The seven message values come from the same table 3 row as the sixteen
                    ' floats above.
                    DM600_config.display_message_float(0) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("MESSAGE_FLOAT_0"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(1) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("MESSAGE_FLOAT_1"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(2) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("MESSAGE_FLOAT_2"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(3) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("MESSAGE_FLOAT_3"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(4) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("MESSAGE_FLOAT_4"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(5) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("MESSAGE_FLOAT_5"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(6) = Convert.ToDecimal(data_set.Tables(3).Rows(i)("MESSAGE_FLOAT_6"), CultureInfo.InvariantCulture)

                    ' Unlike the decimal fields, the table 4 values are assigned without an
                    ' explicit conversion. Each one is converted only by whatever implicit
                    ' conversion Visual Basic applies for the field's declared type.
                    DM600_config.int(0) = data_set.Tables(4).Rows(i)("INT_0")
                    DM600_config.int(1) = data_set.Tables(4).Rows(i)("INT_1")
                    DM600_config.int(2) = data_set.Tables(4).Rows(i)("INT_2")
                    DM600_config.int(3) = data_set.Tables(4).Rows(i)("INT_3")
                    DM600_config.int(4) = data_set.Tables(4).Rows(i)("INT_4")
                    DM600_config.int(5) = data_set.Tables(4).Rows(i)("INT_5")
                    DM600_config.int(6) = data_set.Tables(4).Rows(i)("INT_6")
                    DM600_config.int(7) = data_set.Tables(4).Rows(i)("INT_7")
                    DM600_config.int(8) = data_set.Tables(4).Rows(i)("INT_8")
                    DM600_config.int(9) = data_set.Tables(4).Rows(i)("INT_9")
                    DM600_config.int(10) = data_set.Tables(4).Rows(i)("INT_10")
                    DM600_config.int(11) = data_set.Tables(4).Rows(i)("INT_11")
                    DM600_config.int(12) = data_set.Tables(4).Rows(i)("INT_12")
                    DM600_config.int(13) = data_set.Tables(4).Rows(i)("INT_13")
                    DM600_config.int(14) = data_set.Tables(4).Rows(i)("INT_14")
                    DM600_config.int(15) = data_set.Tables(4).Rows(i)("INT_15")


                    ' Table 4 supplies eight alert and eight temperature-on entries but only seven
                    ' entries for each message group, so the column names and indices here must
                    ' stay in step with the arrays' sizes.
                    DM600_config.display_alert(0) = data_set.Tables(4).Rows(i)("ALERT0")
                    DM600_config.display_alert(1) = data_set.Tables(4).Rows(i)("ALERT1")
                    DM600_config.display_alert(2) = data_set.Tables(4).Rows(i)("ALERT2")
                    DM600_config.display_alert(3) = data_set.Tables(4).Rows(i)("ALERT3")
                    DM600_config.display_alert(4) = data_set.Tables(4).Rows(i)("ALERT4")
                    DM600_config.display_alert(5) = data_set.Tables(4).Rows(i)("ALERT5")
                    DM600_config.display_alert(6) = data_set.Tables(4).Rows(i)("ALERT6")
                    DM600_config.display_alert(7) = data_set.Tables(4).Rows(i)("ALERT7")

                    DM600_config.display_temperature_on(0) = data_set.Tables(4).Rows(i)("TEMP_ON0")
                    DM600_config.display_temperature_on(1) = data_set.Tables(4).Rows(i)("TEMP_ON1")
                    DM600_config.display_temperature_on(2) = data_set.Tables(4).Rows(i)("TEMP_ON2")
                    DM600_config.display_temperature_on(3) = data_set.Tables(4).Rows(i)("TEMP_ON3")
                    DM600_config.display_temperature_on(4) = data_set.Tables(4).Rows(i)("TEMP_ON4")
                    DM600_config.display_temperature_on(5) = data_set.Tables(4).Rows(i)("TEMP_ON5")
                    DM600_config.display_temperature_on(6) = data_set.Tables(4).Rows(i)("TEMP_ON6")
                    DM600_config.display_temperature_on(7) = data_set.Tables(4).Rows(i)("TEMP_ON7")

                    DM600_config.display_messageA_on(0) = data_set.Tables(4).Rows(i)("MESSAGE_ON0")
                    DM600_config.display_messageA_on(1) = data_set.Tables(4).Rows(i)("MESSAGE_ON1")
                    DM600_config.display_messageA_on(2) = data_set.Tables(4).Rows(i)("MESSAGE_ON2")
                    DM600_config.display_messageA_on(3) = data_set.Tables(4).Rows(i)("MESSAGE_ON3")
                    DM600_config.display_messageA_on(4) = data_set.Tables(4).Rows(i)("MESSAGE_ON4")
                    DM600_config.display_messageA_on(5) = data_set.Tables(4).Rows(i)("MESSAGE_ON5")
                    DM600_config.display_messageA_on(6) = data_set.Tables(4).Rows(i)("MESSAGE_ON6")

                    DM600_config.display_messageB_on(0) = data_set.Tables(4).Rows(i)("MESSAGEB_ON0")
                    DM600_config.display_messageB_on(1) = data_set.Tables(4).Rows(i)("MESSAGEB_ON1")
                    DM600_config.display_messageB_on(2) = data_set.Tables(4).Rows(i)("MESSAGEB_ON2")
                    DM600_config.display_messageB_on(3) = data_set.Tables(4).Rows(i)("MESSAGEB_ON3")
                    DM600_config.display_messageB_on(4) = data_set.Tables(4).Rows(i)("MESSAGEB_ON4")
                    DM600_config.display_messageB_on(5) = data_set.Tables(4).Rows(i)("MESSAGEB_ON5")
                    DM600_config.display_messageB_on(6) = data_set.Tables(4).Rows(i)("MESSAGEB_ON6")

                    ' Only two relay message entries are read, from columns RELAY_MESSAGE_0 and
                    ' RELAY_MESSAGE_1.
                    DM600_config.relay_message_on_A(0) = data_set.Tables(4).Rows(i)("RELAY_MESSAGE_0")
                    DM600_config.relay_message_on_A(1) = data_set.Tables(4).Rows(i)("RELAY_MESSAGE_1")

                    DM600_config.display_message(0) = data_set.Tables(4).Rows(i)("MESSAGE_0")
                    DM600_config.display_message(1) = data_set.Tables(4).Rows(i)("MESSAGE_1")
                    DM600_config.display_message(2) = data_set.Tables(4).Rows(i)("MESSAGE_2")
                    DM600_config.display_message(3) = data_set.Tables(4).Rows(i)("MESSAGE_3")
                    DM600_config.display_message(4) = data_set.Tables(4).Rows(i)("MESSAGE_4")
                    DM600_config.display_message(5) = data_set.Tables(4).Rows(i)("MESSAGE_5")
                    DM600_config.display_message(6) = data_set.Tables(4).Rows(i)("MESSAGE_6")

                    ' The TAG column must exist or the read fails. Its value does not last,
                    ' though, because the next line overwrites title with PROFILE_TITLE.
                    DM600_config.title = data_set.Tables(5).Rows(i)("TAG")
                    DM600_config.title = data_set.Tables(5).Rows(i)("PROFILE_TITLE")
                    DM600_config.units = data_set.Tables(5).Rows(i)("PROFILE_UNITS")

                    ' The four profile range values go into config_input_float in the order signal
                    ' low, signal high, process low, process high. All four are parsed with
                    ' InvariantCulture.
                    DM600_config.config_input_float(0) = Convert.ToDecimal(data_set.Tables(5).Rows(i)("PROFILE_SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(1) = Convert.ToDecimal(data_set.Tables(5).Rows(i)("PROFILE_SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(2) = Convert.ToDecimal(data_set.Tables(5).Rows(i)("PROFILE_PROCESS_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(3) = Convert.ToDecimal(data_set.Tables(5).Rows(i)("PROFILE_PROCESS_HIGH"), CultureInfo.InvariantCulture)

                    ' The four linearisation settings fill config_input_byte 0 to 3 without
                    ' explicit conversion.
                    DM600_config.config_input_byte(0) = data_set.Tables(5).Rows(i)("PROFILE_LIN_TYPE")
                    DM600_config.config_input_byte(1) = data_set.Tables(5).Rows(i)("PROFILE_LIN_ORDER")
                    DM600_config.config_input_byte(2) = data_set.Tables(5).Rows(i)("PROFILE_LIN_SEGMENTS")
                    DM600_config.config_input_byte(3) = data_set.Tables(5).Rows(i)("PROFILE_LIN_INPUT_TYPE")



                    ' Columns C1 to C44 of table 6 map to fp(0) to fp(43). For example, Cnt = 1
                    ' reads "C1" into fp(0), and Cnt = 44 reads "C44" into fp(43).
                    For Cnt = 1 To 44

                        DM600_config.fp(Cnt - 1) = Convert.ToDecimal(data_set.Tables(6).Rows(i)("C" & Cnt), CultureInfo.InvariantCulture)
                    Next

                    ' The fp entries after the coefficients each come from their own one-column
                    ' table. CJ_1 to CJ_4 in tables 7 to 10 fill fp(44) to fp(47), so fp receives
                    ' 48 values in all.
                    DM600_config.fp(44) = Convert.ToDecimal(data_set.Tables(7).Rows(i)("CJ_1"), CultureInfo.InvariantCulture)
                    DM600_config.fp(45) = Convert.ToDecimal(data_set.Tables(8).Rows(i)("CJ_2"), CultureInfo.InvariantCulture)
                    DM600_config.fp(46) = Convert.ToDecimal(data_set.Tables(9).Rows(i)("CJ_3"), CultureInfo.InvariantCulture)
                    DM600_config.fp(47) = Convert.ToDecimal(data_set.Tables(10).Rows(i)("CJ_4"), CultureInfo.InvariantCulture)

                    ' The tag manifest fields all come from table 11 at the same row index i as
                    ' the configuration above.
                    smart_display_tag_manifest.ID = data_set.Tables(11).Rows(i)("ID")
                    smart_display_tag_manifest.Tag_No = data_set.Tables(11).Rows(i)("TAG_NUMBER")
                    smart_display_tag_manifest.web_address = data_set.Tables(11).Rows(i)("WEB_ADDRESS")
                    smart_display_tag_manifest.log_pointer = data_set.Tables(11).Rows(i)("LOG_POINTER")
                    smart_display_tag_manifest.Log_Rate = data_set.Tables(11).Rows(i)("LOG_RATE")
                    smart_display_tag_manifest.Log_Type = data_set.Tables(11).Rows(i)("LOG_TYPE")
                    smart_display_tag_manifest.model = data_set.Tables(11).Rows(i)("MODEL")
                    smart_display_tag_manifest.sensor = data_set.Tables(11).Rows(i)("SENSOR")
                    smart_display_tag_manifest.battery = data_set.Tables(11).Rows(i)("BATTERY")
                    smart_display_tag_manifest.delayed_start = data_set.Tables(11).Rows(i)("DELAYED_START")
                    smart_display_tag_manifest.delayed_start_state = data_set.Tables(11).Rows(i)("DELAYED_START_STATE")
                    smart_display_tag_manifest.log_full = data_set.Tables(11).Rows(i)("LOG_FULL")
                    smart_display_tag_manifest.Log_rollover = data_set.Tables(11).Rows(i)("LOG_ROLLOVER")
                    smart_display_tag_manifest.no_logs = data_set.Tables(11).Rows(i)("NO_LOGS")
                    smart_display_tag_manifest.Max_Logs = data_set.Tables(11).Rows(i)("MAX_LOGS")
                    ' Position, range and PV values are parsed as decimals with InvariantCulture,
                    ' like the configuration floats. The remaining manifest fields are assigned
                    ' directly.
                    smart_display_tag_manifest.latitude = Convert.ToDecimal(data_set.Tables(11).Rows(i)("LATITUDE"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.longitude = Convert.ToDecimal(data_set.Tables(11).Rows(i)("LONGITUDE"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.low_PV_range = Convert.ToDecimal(data_set.Tables(11).Rows(i)("LOW_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.high_PV_range = Convert.ToDecimal(data_set.Tables(11).Rows(i)("HIGH_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.min_PV_range = Convert.ToDecimal(data_set.Tables(11).Rows(i)("MIN_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.max_PV_range = Convert.ToDecimal(data_set.Tables(11).Rows(i)("MAX_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.float_1 = Convert.ToDecimal(data_set.Tables(11).Rows(i)("DECIMAL_1"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.PV = Convert.ToDecimal(data_set.Tables(11).Rows(i)("PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.file_No_Logs = data_set.Tables(11).Rows(i)("FILE_NO_LOGS")
                    ' The manifest's spare_int reads table 11's INT_1 column. This column is
                    ' separate from the INT_1 in table 4 that filled DM600_config.int(1).
                    smart_display_tag_manifest.spare_int = data_set.Tables(11).Rows(i)("INT_1")
                    smart_display_tag_manifest.password_byte_0 = data_set.Tables(11).Rows(i)("PASS_0")
                    smart_display_tag_manifest.password_byte_1 = data_set.Tables(11).Rows(i)("PASS_1")
                    smart_display_tag_manifest.password_byte_2 = data_set.Tables(11).Rows(i)("PASS_2")
                    smart_display_tag_manifest.password_byte_3 = data_set.Tables(11).Rows(i)("PASS_3")
                    smart_display_tag_manifest.log_unit_string = data_set.Tables(11).Rows(i)("LOG_UNIT_STRING")

                Else

                    ' The message appears once for each row whose TYPE does not match, so a file
                    ' with several rows can show it more than once while matching rows still load.
                    MessageBox.Show("Incorrect  file for this model")
                End If

            Next

        End If

        ' Exiting here keeps a successful load from falling through into the error message.
        Exit Sub
ErrorHandler:
        ' The handler does not resume, so the method ends after this message. Any values assigned
        ' before the error stay in place.
        MessageBox.Show("Read failed, memory may be empty")
    End Sub
End Class
