' Loads one saved configuration from an XML file into the shared DM600_config and
' smart_display_tag_manifest objects. The file is either a fixed file under the common
' application-data folder, chosen by filename_quick in quick mode, or a file the user picks in
' Welcome.LoadFileDialog. The file is read into a DataSet, and each row is checked against the
' expected TYPE. A matching row is copied field by field into both shared objects. Any runtime
' error jumps to one handler that shows a failure message, so values already copied before the
' error stay in place.
Imports System.IO
Imports System.Globalization
Imports SysaRex.SpecialFolder
Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Neither flag changes what is read, only where the file comes from. In both modes
    ''' filename_quick is also the TYPE value a row must carry before it is loaded. Results go only
    ''' into the shared objects and message boxes; nothing is returned.
    ''' </summary>
    Public Sub get_DM650PM_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim special_folder As New SpecialFolder
        ' A new DataSet is made on each call, so tables from an earlier load never mix with this
        ' file's tables.
        Dim Data_Set_temp1 As New DataSet
        Dim xml_location As String


        ' From here on, any error jumps to exit1. That covers a missing table or column, a failed
        ' conversion or an out-of-range index. Assignments already made before the error are not
        ' undone.
        On Error GoTo exit1

        ' The path is the common application-data folder, then the supplier folder, then the fixed
        ' quick subfolder, then filename_quick plus ".xml". For example, filename_quick "A1" gives
        ' a path ending in "\quick\A1.xml".
        xml_location = special_folder.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"

        ' In quick mode the file must already exist. If it does not, the user sees a message and
        ' the method returns before anything shared is changed.
        If quick = True Then
            xml_location = special_folder.GetSpecialFolderLocation(SpecialFolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
            If Not System.IO.File.Exists(xml_location) Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else
            ' Open main tag information 
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The dialog opens at config_apppath, the path set after the last successful pick
            ' below, so the user starts where they left off.
            Welcome.LoadFileDialog.FileName = config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' FilterIndex counts from 1, so 2 selects the second filter entry; both entries offer
            ' *.xml.
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True


            ' Cancelling returns at once, leaving config_apppath and all loaded values as they
            ' were.
            If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
                xml_location = Welcome.LoadFileDialog.FileName
                ' The chosen path is saved in config_apppath so the next dialog opens at it.
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Exit Sub
            End If
        End If

        ' ReadXml infers the tables from the element layout. The code below relies on their order:
        ' table 2 holds TYPE, 3 the float values, 4 the integers, flags and messages, 5 the
        ' profile, 6 the coefficients, 7 to 10 one CJ value each, and 11 the tag manifest.
        Data_Set_temp1.ReadXml(xml_location)
        ' Only the presence of some table is checked here. A file with fewer tables than the
        ' indexes used below reaches the exit1 handler when the first missing index is touched.
        If Data_Set_temp1.Tables.Count > 0 Then
            ' The row count of table 0 sets the number of passes. The same i is used as the row
            ' index in every other table, so row i of each table is treated as one record. Each
            ' matching row writes over the same shared fields, so the last matching row decides
            ' the final values.
            For i = 0 To (Data_Set_temp1.Tables(0).Rows.Count - 1) Step 1
                ' TYPE is compared with filename_quick. A row whose TYPE differs changes no fields
                ' and only produces the message below.
                If Data_Set_temp1.Tables(2).Rows(i).Item("TYPE") = filename_quick Then
                    ' InvariantCulture makes the decimal point a period whatever the user's
                    ' locale, so "1.5" is read as 1.5 even where a comma is the local separator.
                    DM600_config.floats(0) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_0"), CultureInfo.InvariantCulture)
                    DM600_config.floats(1) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_1"), CultureInfo.InvariantCulture)
                    DM600_config.floats(2) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_2"), CultureInfo.InvariantCulture)
                    DM600_config.floats(3) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_3"), CultureInfo.InvariantCulture)
                    DM600_config.floats(4) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_4"), CultureInfo.InvariantCulture)
                    DM600_config.floats(5) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_5"), CultureInfo.InvariantCulture)
                    DM600_config.floats(6) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_6"), CultureInfo.InvariantCulture)
                    DM600_config.floats(7) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_7"), CultureInfo.InvariantCulture)
                    DM600_config.floats(8) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_8"), CultureInfo.InvariantCulture)
                    DM600_config.floats(9) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_9"), CultureInfo.InvariantCulture)
                    DM600_config.floats(10) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_10"), CultureInfo.InvariantCulture)
                    DM600_config.floats(11) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_11"), CultureInfo.InvariantCulture)
                    DM600_config.floats(12) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_12"), CultureInfo.InvariantCulture)
                    DM600_config.floats(13) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_13"), CultureInfo.InvariantCulture)
                    DM600_config.floats(14) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_14"), CultureInfo.InvariantCulture)
                    DM600_config.floats(15) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("FLOAT_15"), CultureInfo.InvariantCulture)

                    ' Seven message float values fill indexes 0 to 6, matching the seven message
                    ' strings further down.
                    DM600_config.display_message_float(0) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("MESSAGE_FLOAT_0"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(1) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("MESSAGE_FLOAT_1"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(2) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("MESSAGE_FLOAT_2"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(3) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("MESSAGE_FLOAT_3"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(4) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("MESSAGE_FLOAT_4"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(5) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("MESSAGE_FLOAT_5"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(6) = Convert.ToDecimal(Data_Set_temp1.Tables(3).Rows(i).Item("MESSAGE_FLOAT_6"), CultureInfo.InvariantCulture)
                    ' CInt parses text with the current culture and rounds halves to even, so
                    ' "2.5" becomes 2 and "3.5" becomes 4.
                    DM600_config.int(0) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_0"))
                    DM600_config.int(1) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_1"))
                    DM600_config.int(2) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_2"))
                    DM600_config.int(3) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_3"))
                    DM600_config.int(4) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_4"))
                    DM600_config.int(5) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_5"))
                    DM600_config.int(6) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_6"))
                    DM600_config.int(7) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_7"))
                    DM600_config.int(8) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_8"))
                    DM600_config.int(9) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_9"))
                    DM600_config.int(10) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_10"))
                    DM600_config.int(11) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_11"))
                    DM600_config.int(12) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_12"))
                    DM600_config.int(13) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_13"))
                    DM600_config.int(14) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_14"))
                    DM600_config.int(15) = CInt(Data_Set_temp1.Tables(4).Rows(i).Item("INT_15"))

                    ' CBool accepts "True" or "False", and also numeric text, where any nonzero
                    ' number such as "1" becomes True.
                    DM600_config.display_alert(0) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT0"))
                    DM600_config.display_alert(1) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT1"))
                    DM600_config.display_alert(2) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT2"))
                    DM600_config.display_alert(3) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT3"))
                    DM600_config.display_alert(4) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT4"))
                    DM600_config.display_alert(5) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT5"))
                    DM600_config.display_alert(6) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT6"))
                    DM600_config.display_alert(7) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("ALERT7"))

                    DM600_config.display_temperature_on(0) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON0"))
                    DM600_config.display_temperature_on(1) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON1"))
                    DM600_config.display_temperature_on(2) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON2"))
                    DM600_config.display_temperature_on(3) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON3"))
                    DM600_config.display_temperature_on(4) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON4"))
                    DM600_config.display_temperature_on(5) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON5"))
                    DM600_config.display_temperature_on(6) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON6"))
                    DM600_config.display_temperature_on(7) = CBool(Data_Set_temp1.Tables(4).Rows(i).Item("TEMP_ON7"))

                    ' CByte only accepts 0 to 255 after rounding. A value such as 300 overflows
                    ' and goes to the exit1 handler.
                    DM600_config.display_messageA_on(0) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_ON0"))
                    DM600_config.display_messageA_on(1) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_ON1"))
                    DM600_config.display_messageA_on(2) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_ON2"))
                    DM600_config.display_messageA_on(3) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_ON3"))
                    DM600_config.display_messageA_on(4) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_ON4"))
                    DM600_config.display_messageA_on(5) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_ON5"))
                    DM600_config.display_messageA_on(6) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_ON6"))
                    DM600_config.display_messageB_on(0) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGEB_ON0"))
                    DM600_config.display_messageB_on(1) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGEB_ON1"))
                    DM600_config.display_messageB_on(2) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGEB_ON2"))
                    DM600_config.display_messageB_on(3) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGEB_ON3"))
                    DM600_config.display_messageB_on(4) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGEB_ON4"))
                    DM600_config.display_messageB_on(5) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGEB_ON5"))
                    DM600_config.display_messageB_on(6) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGEB_ON6"))

                    DM600_config.relay_message_on_A(0) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("RELAY_MESSAGE_0"))
                    DM600_config.relay_message_on_A(1) = CByte(Data_Set_temp1.Tables(4).Rows(i).Item("RELAY_MESSAGE_1"))

                    ' A missing cell comes back as DBNull, which CStr cannot convert, so an absent
                    ' message column or value ends the load in the handler.
                    DM600_config.display_message(0) = CStr(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_0"))
                    DM600_config.display_message(1) = CStr(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_1"))
                    DM600_config.display_message(2) = CStr(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_2"))
                    DM600_config.display_message(3) = CStr(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_3"))
                    DM600_config.display_message(4) = CStr(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_4"))
                    DM600_config.display_message(5) = CStr(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_5"))
                    DM600_config.display_message(6) = CStr(Data_Set_temp1.Tables(4).Rows(i).Item("MESSAGE_6"))

                    ' Both columns must exist, or the read fails. Because of the order, title ends
                    ' up holding PROFILE_TITLE.
                    DM600_config.title = CStr(Data_Set_temp1.Tables(5).Rows(i).Item("TAG"))
                    DM600_config.title = CStr(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_TITLE"))
                    DM600_config.units = CStr(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_UNITS"))

                    ' Indexes 0 and 1 take the signal low and high values, and 2 and 3 take the
                    ' process low and high values, in that order.
                    DM600_config.config_input_float(0) = Convert.ToDecimal(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(1) = Convert.ToDecimal(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(2) = Convert.ToDecimal(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_PROCESS_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(3) = Convert.ToDecimal(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_PROCESS_HIGH"), CultureInfo.InvariantCulture)

                    DM600_config.config_input_byte(0) = CInt(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_LIN_TYPE"))
                    DM600_config.config_input_byte(1) = CInt(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_LIN_ORDER"))
                    DM600_config.config_input_byte(2) = CInt(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_LIN_SEGMENTS"))
                    DM600_config.config_input_byte(3) = CInt(Data_Set_temp1.Tables(5).Rows(i).Item("PROFILE_LIN_INPUT_TYPE"))


                    ' The Byte loop variable is enough because 44 is far below 255. Column "C"
                    ' plus the counter lands one slot lower. For example, coeff 7 reads column
                    ' "C7" into fp(6), so fp(0) to fp(43) are filled.
                    For coeff As Byte = 1 To 44
                        DM600_config.fp(coeff - 1) = Convert.ToDecimal(Data_Set_temp1.Tables(6).Rows(i).Item("C" & CStr(coeff)), CultureInfo.InvariantCulture)
                    Next



                    ' The next four slots, fp(44) to fp(47), come from tables 7 to 10, each with a
                    ' single CJ column, still read at row i.
                    DM600_config.fp(44) = Convert.ToDecimal(Data_Set_temp1.Tables(7).Rows(i).Item("CJ_1"), CultureInfo.InvariantCulture)
                    DM600_config.fp(45) = Convert.ToDecimal(Data_Set_temp1.Tables(8).Rows(i).Item("CJ_2"), CultureInfo.InvariantCulture)
                    DM600_config.fp(46) = Convert.ToDecimal(Data_Set_temp1.Tables(9).Rows(i).Item("CJ_3"), CultureInfo.InvariantCulture)
                    DM600_config.fp(47) = Convert.ToDecimal(Data_Set_temp1.Tables(10).Rows(i).Item("CJ_4"), CultureInfo.InvariantCulture)

                    ' All tag manifest fields come from table 11, row i.
                    smart_display_tag_manifest.ID = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("ID"))
                    smart_display_tag_manifest.Tag_No = CStr(Data_Set_temp1.Tables(11).Rows(i).Item("TAG_NUMBER"))
                    smart_display_tag_manifest.web_address = CStr(Data_Set_temp1.Tables(11).Rows(i).Item("WEB_ADDRESS"))


                    smart_display_tag_manifest.log_pointer = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("LOG_POINTER"))
                    smart_display_tag_manifest.Log_Rate = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("LOG_RATE"))
                    smart_display_tag_manifest.Log_Type = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("LOG_TYPE"))
                    smart_display_tag_manifest.model = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("MODEL"))
                    smart_display_tag_manifest.sensor = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("SENSOR"))
                    smart_display_tag_manifest.battery = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("BATTERY"))
                    ' Both delayed-start values must fit in a byte (0 to 255), or the load stops
                    ' in the handler.
                    smart_display_tag_manifest.delayed_start = CByte(Data_Set_temp1.Tables(11).Rows(i).Item("DELAYED_START"))
                    smart_display_tag_manifest.delayed_start_state = CByte(Data_Set_temp1.Tables(11).Rows(i).Item("DELAYED_START_STATE"))

                    smart_display_tag_manifest.log_full = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("LOG_FULL"))
                    smart_display_tag_manifest.Log_rollover = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("LOG_ROLLOVER"))
                    smart_display_tag_manifest.no_logs = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("NO_LOGS"))
                    smart_display_tag_manifest.Max_Logs = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("MAX_LOGS"))
                    ' Coordinates and process ranges use the same invariant decimal parsing as the
                    ' float values above.
                    smart_display_tag_manifest.latitude = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("LATITUDE"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.longitude = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("LONGITUDE"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.low_PV_range = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("LOW_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.high_PV_range = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("HIGH_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.min_PV_range = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("MIN_PV"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.max_PV_range = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("MAX_PV"), CultureInfo.InvariantCulture)

                    smart_display_tag_manifest.float_1 = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("DECIMAL_1"), CultureInfo.InvariantCulture)
                    smart_display_tag_manifest.PV = Convert.ToDecimal(Data_Set_temp1.Tables(11).Rows(i).Item("PV"), CultureInfo.InvariantCulture)

                    smart_display_tag_manifest.file_No_Logs = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("FILE_NO_LOGS"))
                    ' This INT_1 belongs to table 11 and is separate from the INT_1 column of
                    ' table 4 read earlier.
                    smart_display_tag_manifest.spare_int = CInt(Data_Set_temp1.Tables(11).Rows(i).Item("INT_1"))

                    ' Each of the four PASS columns must hold a value from 0 to 255 to pass CByte.
                    smart_display_tag_manifest.password_byte_0 = CByte(Data_Set_temp1.Tables(11).Rows(i).Item("PASS_0"))
                    smart_display_tag_manifest.password_byte_1 = CByte(Data_Set_temp1.Tables(11).Rows(i).Item("PASS_1"))
                    smart_display_tag_manifest.password_byte_2 = CByte(Data_Set_temp1.Tables(11).Rows(i).Item("PASS_2"))
                    smart_display_tag_manifest.password_byte_3 = CByte(Data_Set_temp1.Tables(11).Rows(i).Item("PASS_3"))

                    smart_display_tag_manifest.log_unit_string = CStr(Data_Set_temp1.Tables(11).Rows(i).Item("LOG_UNIT_STRING"))

                Else
                    ' The message appears once for every non-matching row, so a file with several
                    ' such rows shows it several times.
                    MessageBox.Show("Incorrect  file for this model")


                End If
            Next
        End If
        ' Returning here keeps a successful load from falling through into the failure message
        ' below the label.
        Exit Sub
exit1:
        ' Reached only through On Error. There is no Resume, so the method ends after the message,
        ' and fields set before the error keep their new values.
        MessageBox.Show("Read failed, memory may be empty")

    End Sub


End Class
