' Loads a saved VALNOTRA320 configuration from an XML file into globals shared across the program,
' and returns nothing, so callers read those globals afterwards. The file comes either from a
' fixed quick-memory folder or from a file dialog. It is read into a DataSet whose tables are
' addressed by position, from 2 through 11. Rows in those tables are paired by index with the rows
' of table 0. Each paired row whose TYPE matches overwrites the HART arrays, trim points, message
' data, the TC, RTD and profile linearisation configs, and the display settings.
Partial Module XML_file_Handler
    ''' <summary>
    ''' quick chooses the source: True reads the quick-memory file, False asks the user to pick a
    ''' file. filename_quick is used in both cases, because it is also the TYPE value a row must
    ''' carry before it is loaded. For example, a caller passing "VALNOTRA320" needs rows whose TYPE
    ''' is "VALNOTRA320", even when the file comes from the dialog.
    ''' </summary>
    Public Sub get_VALNOTRA320_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Any runtime error anywhere below jumps to XmlReadError. This covers an unreadable file,
        ' a missing table or column, or a value that will not convert. Globals already assigned
        ' before the error keep their new values, so a failure part way through leaves a mix of
        ' old and loaded settings.
        On Error GoTo XmlReadError

        Dim specific As New specialfolder
        Dim VALNOTRA320_xmldata As New DataSet
        Dim xml_file As String
        Dim counter As Integer
        Dim loop2 As Byte

        ' The quick-memory path is the common application data folder, then the supplier name,
        ' then the fixed USB_Link\quick folder, then filename_quick plus ".xml". Setting it before
        ' the branch means xml_file already holds this path when the branch is entered.
        xml_file = specific.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        If quick = True Then
            xml_file = specific.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' A missing quick file ends the load before any global is touched, so the previous
            ' settings stay in effect.
            If (System.IO.File.Exists(xml_file) = False) Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            Else

            End If

        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' Seeding the dialog with config_apppath starts it on the file last opened through it.
            Welcome.LoadFileDialog.FileName = config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            ' Cancelling the dialog returns without reading anything, and config_apppath keeps its
            ' old value.
            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                xml_file = Welcome.LoadFileDialog.FileName
                ' The chosen path is stored back into the shared config_apppath, so the next
                ' dialog starts from this file.
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Exit Sub
            End If
        End If
        ' With no schema supplied, ReadXml infers the tables from the element nesting in the file.
        ' Their order in the file therefore fixes which index each section gets, and the indexes
        ' used below depend on that layout.
        VALNOTRA320_xmldata.ReadXml(xml_file)
        ' Only the presence of any table is checked here. A file with fewer than 12 tables passes
        ' this test and then fails on the first missing index, which lands in the error handler.
        If VALNOTRA320_xmldata.Tables.Count > 0 Then
            ' The loop runs over table 0's row count but reads row counter from tables 2 to 11.
            ' Each of those tables must therefore have at least as many rows as table 0. If table
            ' 0 has no rows, the loop never runs, nothing changes and no message appears.
            For counter = 0 To (VALNOTRA320_xmldata.Tables(0).Rows.Count - 1)
                ' The object-to-string comparison is resolved at run time. If several rows match,
                ' each one overwrites the same globals, so the last matching row wins.
                If VALNOTRA320_xmldata.Tables(2).Rows(counter).Item("TYPE") = filename_quick Then
                    ' Convert.ToDecimal parses the stored text with the current culture. The
                    ' display floats further down parse with the invariant culture instead.
                    ' Indexes 4 and 5 of hart_float are not loaded here and keep whatever they
                    ' held before.
                    hart_float(0) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("FILTER"))
                    hart_float(1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("PRESET_SENSOR"))
                    hart_float(2) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("SENSOR_OFFSET"))
                    hart_float(3) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("SENSOR_FAIL"))
                    hart_float(6) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("MIN_mA"))
                    hart_float(7) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("MAX_mA"))
                    hart_float(8) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("FIXED_mA"))
                    hart_float(9) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("ERROR_mA"))
                    hart_float(10) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("PV_LOW"))
                    hart_float(11) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("PV_HIGH"))
                    hart_float(12) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("HART_DATA_FLOAT_1"))
                    hart_float(13) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("HART_DATA_FLOAT_2"))
                    ' The integer settings are assigned straight from the row's object values. The
                    ' conversion to hart_int's element type happens at run time, and non-numeric
                    ' text raises an error that goes to the handler.
                    hart_int(0) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("LOOP_FIXED")
                    hart_int(1) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("NO_LEADS")
                    hart_int(2) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("SENSOR_PRESET")
                    hart_int(3) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("HART7")
                    hart_int(4) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("TEMP")
                    hart_int(5) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("PV_SOURCE")
                    hart_int(6) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("DIS_MODE")
                    ' NO_LEADS is read again here, so hart_int(1) and hart_int(7) hold the same
                    ' value after a load.
                    hart_int(7) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("NO_LEADS")
                    hart_int(8) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("PV_UNITS_USB")
                    hart_int(9) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("HART_DATA_INT_1")
                    hart_int(10) = VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("HART_DATA_INT_2")

                    ' The loop-current trim pair comes from the same row of table 3 as the HART
                    ' values above.
                    loopCurrentTrimPoint.lowerTrim = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("LOW_TRIM"))
                    loopCurrentTrimPoint.lowerActual = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("LOW_TRIM_ACTUAL"))
                    loopCurrentTrimPoint.upperTrim = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("HIGH_TRIM"))
                    loopCurrentTrimPoint.upperActual = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(3).Rows(counter).Item("HIGH_TRIM_ACTUAL"))

                    ' Table 4 holds the text identity fields together with the poll address,
                    ' device mask, lock state and loop-current fixed flag.
                    message_data.message = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("MESSAGE")
                    message_data.long_tag = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("LONG_TAG")
                    message_data.description = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("DESCRIPTION")
                    message_data.serial_number = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("SERIAL_NO")
                    poll_address = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("POLL_ADDRESS")
                    deviceMask = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("DEVICE_MASK")
                    deviceLockState = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("DEVICE_LOCK")
                    loopCurrentFixed = VALNOTRA320_xmldata.Tables(4).Rows(counter).Item("FIXED")
                    ' Table 5 holds the TC header fields, while its coefficient columns sit in
                    ' table 6. The RTD section (tables 7 and 8) and the profile section (tables 9
                    ' and 10) follow the same header-then-coefficients pairing.
                    HART_TC_CONFIG.title = VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_TITLE")
                    HART_TC_CONFIG.units = VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_UNITS")
                    ' Column names are 1-based and the array is 0-based, so loop2 = 10 reads
                    ' column "C10" into fp(9). The 44 passes fill fp(0) to fp(43), which fits
                    ' easily in the Byte counter.
                    For loop2 = 1 To 44
                        HART_TC_CONFIG.fp(loop2 - 1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(6).Rows(counter).Item("C" & CStr(loop2)))
                    Next
                    ' The four CJ values follow the coefficients at fp(44) to fp(47), so fp must
                    ' hold at least 48 entries.
                    HART_TC_CONFIG.fp(44) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("CJ_TC_1"))
                    HART_TC_CONFIG.fp(45) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("CJ_TC_2"))
                    HART_TC_CONFIG.fp(46) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("CJ_TC_3"))
                    HART_TC_CONFIG.fp(47) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("CJ_TC_4"))

                    ' The four floats are, in order, signal low, signal high, process low and
                    ' process high.
                    HART_TC_CONFIG.config_input_float(0) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_SIGNAL_LOW"))
                    HART_TC_CONFIG.config_input_float(1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_SIGNAL_HIGH"))
                    HART_TC_CONFIG.config_input_float(2) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_PROCESS_LOW"))
                    HART_TC_CONFIG.config_input_float(3) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_PROCESS_HIGH"))

                    ' The four bytes are, in order, linearisation type, order, segment count and
                    ' input type.
                    HART_TC_CONFIG.config_input_byte(0) = VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_LIN_TYPE")
                    HART_TC_CONFIG.config_input_byte(1) = VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_LIN_ORDER")
                    HART_TC_CONFIG.config_input_byte(2) = VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_LIN_SEGMENTS")
                    HART_TC_CONFIG.config_input_byte(3) = VALNOTRA320_xmldata.Tables(5).Rows(counter).Item("TC_LIN_INPUT_TYPE")

                    ' The RTD title and units come from table 7, which is the same table that
                    ' supplies the CJ, signal/process and linearisation fields below.
                    HART_RTD_CONFIG.title = VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_TITLE")
                    HART_RTD_CONFIG.units = VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_UNITS")
                    For loop2 = 1 To 44
                        ' Same 1-based-to-0-based mapping as the TC loop, reading the RTD
                        ' coefficients from table 8.
                        HART_RTD_CONFIG.fp(loop2 - 1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(8).Rows(counter).Item("C" & CStr(loop2)))
                    Next
                    HART_RTD_CONFIG.fp(44) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("CJ_RTD_1"))
                    HART_RTD_CONFIG.fp(45) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("CJ_RTD_2"))
                    HART_RTD_CONFIG.fp(46) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("CJ_RTD_3"))
                    HART_RTD_CONFIG.fp(47) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("CJ_RTD_4"))

                    HART_RTD_CONFIG.config_input_float(0) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_SIGNAL_LOW"))
                    HART_RTD_CONFIG.config_input_float(1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_SIGNAL_HIGH"))
                    HART_RTD_CONFIG.config_input_float(2) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_PROCESS_LOW"))
                    HART_RTD_CONFIG.config_input_float(3) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_PROCESS_HIGH"))

                    HART_RTD_CONFIG.config_input_byte(0) = VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_LIN_TYPE")
                    HART_RTD_CONFIG.config_input_byte(1) = VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_LIN_ORDER")
                    HART_RTD_CONFIG.config_input_byte(2) = VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_LIN_SEGMENTS")
                    HART_RTD_CONFIG.config_input_byte(3) = VALNOTRA320_xmldata.Tables(7).Rows(counter).Item("RTD_LIN_INPUT_TYPE")
                    ' The profile title and units come from table 9, and its coefficients come
                    ' from table 10.
                    HART_PROFILE_CONFIG.title = VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_TITLE")
                    HART_PROFILE_CONFIG.units = VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_UNITS")
                    For loop2 = 1 To 44
                        ' Same mapping again, with table 10 supplying C1 to C44 for fp(0) to
                        ' fp(43).
                        HART_PROFILE_CONFIG.fp(loop2 - 1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(10).Rows(counter).Item("C" & CStr(loop2)))
                    Next
                    HART_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("CJ_PROFILE_1"))
                    HART_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("CJ_PROFILE_2"))
                    HART_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("CJ_PROFILE_3"))
                    HART_PROFILE_CONFIG.fp(47) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("CJ_PROFILE_4"))

                    HART_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_SIGNAL_LOW"))
                    HART_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_SIGNAL_HIGH"))
                    HART_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_PROCESS_LOW"))
                    HART_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_PROCESS_HIGH"))

                    HART_PROFILE_CONFIG.config_input_byte(0) = VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_LIN_TYPE")
                    HART_PROFILE_CONFIG.config_input_byte(1) = VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_LIN_ORDER")
                    HART_PROFILE_CONFIG.config_input_byte(2) = VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_LIN_SEGMENTS")
                    HART_PROFILE_CONFIG.config_input_byte(3) = VALNOTRA320_xmldata.Tables(9).Rows(counter).Item("PROFILE_LIN_INPUT_TYPE")

                    ' The invariant culture fixes "." as the decimal separator, so these seven
                    ' values parse the same way whatever the PC's regional settings are.
                    ' MESSAGE_FLOAT_1 lands in index 0.
                    VALNOTRA320_display.display_message_float(0) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_FLOAT_1"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA320_display.display_message_float(1) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_FLOAT_2"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA320_display.display_message_float(2) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_FLOAT_3"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA320_display.display_message_float(3) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_FLOAT_4"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA320_display.display_message_float(4) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_FLOAT_5"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA320_display.display_message_float(5) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_FLOAT_6"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA320_display.display_message_float(6) = Convert.ToDecimal(VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_FLOAT_7"), System.Globalization.CultureInfo.InvariantCulture)
                    ' Unlike the float and ON columns, these names are 0-based, so MESSAGE_0 maps
                    ' straight to index 0.
                    VALNOTRA320_display.display_message(0) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_0")
                    VALNOTRA320_display.display_message(1) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_1")
                    VALNOTRA320_display.display_message(2) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_2")
                    VALNOTRA320_display.display_message(3) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_3")
                    VALNOTRA320_display.display_message(4) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_4")
                    VALNOTRA320_display.display_message(5) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_5")
                    VALNOTRA320_display.display_message(6) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_6")
                    ' The ON columns are 1-based: MESSAGE_ON1 goes to index 0 and MESSAGE_ON7 to
                    ' index 6. The MESSAGEB_ON columns below follow the same pattern.
                    VALNOTRA320_display.display_messageA_on(0) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_ON1")
                    VALNOTRA320_display.display_messageA_on(1) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_ON2")
                    VALNOTRA320_display.display_messageA_on(2) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_ON3")
                    VALNOTRA320_display.display_messageA_on(3) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_ON4")
                    VALNOTRA320_display.display_messageA_on(4) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_ON5")
                    VALNOTRA320_display.display_messageA_on(5) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_ON6")
                    VALNOTRA320_display.display_messageA_on(6) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGE_ON7")
                    VALNOTRA320_display.display_messageB_on(0) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGEB_ON1")
                    VALNOTRA320_display.display_messageB_on(1) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGEB_ON2")
                    VALNOTRA320_display.display_messageB_on(2) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGEB_ON3")
                    VALNOTRA320_display.display_messageB_on(3) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGEB_ON4")
                    VALNOTRA320_display.display_messageB_on(4) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGEB_ON5")
                    VALNOTRA320_display.display_messageB_on(5) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGEB_ON6")
                    VALNOTRA320_display.display_messageB_on(6) = VALNOTRA320_xmldata.Tables(11).Rows(counter).Item("MESSAGEB_ON7")
                Else
                    ' The loop keeps going after a mismatch. The message therefore appears once
                    ' for every row whose TYPE differs, and those rows change nothing.
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If
        ' Leaving here keeps a successful load from falling through into the error label and
        ' showing the failure message.
        Exit Sub
XmlReadError:
        ' The same message is shown whether the file could not be read or its contents did not fit
        ' the expected tables, columns or number formats.
        MessageBox.Show("Read failed, memory may be empty")
        Exit Sub
    End Sub
End Module
