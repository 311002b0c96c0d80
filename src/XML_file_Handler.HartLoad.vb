' Loads a saved HART device configuration from an XML file into the shared global structures
' hart_device_block_comms, message_data, HART_TC_CONFIG, HART_RTD_CONFIG and HART_PROFILE_CONFIG.
' The file is either a fixed "quick" file named after the model or one the user picks in Welcome's
' open dialog. The whole file is read into a DataSet, and each configuration table is matched to
' the others by row position. Any runtime error jumps to one handler that shows a single generic
' message.
Imports System.IO

Partial Module XML_file_Handler

    ''' <summary>
    ''' quick selects the fixed per-model file; filename_quick is used both as that file's name and
    ''' as the TYPE value each row must match, so it matters in both modes.
    ''' </summary>
    Public Sub get_hart_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Any runtime error from here on goes to the label at the end, including a missing table,
        ' a missing column or a value that cannot be converted; globals assigned before the
        ' failing line keep their new values.
        On Error GoTo WriteXML_Click_1_Error
        Dim FileName As String
        Dim x As Integer
        Dim DATA_SET As DataSet
        Dim myfolder As specialfolder = New specialfolder()
        Dim y As Byte

        DATA_SET = New DataSet
        ' Example: filename_quick "ABC" gives <common app data>\<Supplier_Name>\USB Speed Link
        ' Data\USB_Link\quick\ABC.xml.
        FileName = myfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        If quick = True Then
            FileName = myfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

            ' see if file exists
            If File.Exists(FileName) = True Then

            Else
                ' A missing quick file is reported as empty memory, and the method returns before
                ' any global is touched.
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = config_apppath
            ' Set filters for the file dialog
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' Set the default filter
            Welcome.LoadFileDialog.FilterIndex = 2
            ' Restore the directory
            Welcome.LoadFileDialog.RestoreDirectory = True
            ' Let's display the dialog and verify that the user clicks OK
            If (Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK) Then
                ' Get the file from the OpenFileDialog
                FileName = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' user cancelled
                Exit Sub
            End If

        End If

        ' ReadXml infers the tables from the XML element structure, so the table indexes used
        ' below depend on the element order in the saved file.
        DATA_SET.ReadXml(FileName)
        ' Only the presence of some table is checked; a file with fewer than eleven tables throws
        ' on a later index and ends in the error handler.
        If DATA_SET.Tables.Count > 0 Then
            ' The row count comes from table 0, while row x of every other table is read. The
            ' tables are therefore expected to line up row for row. If table 0 is empty, nothing
            ' is loaded and no message is shown.
            For x = 0 To DATA_SET.Tables(0).Rows.Count - 1

                ' A row whose TYPE differs from filename_quick loads nothing and shows a warning,
                ' and the loop goes on to the next row; each matching row overwrites the globals,
                ' so the last match wins.
                If DATA_SET.Tables(2).Rows(x)("TYPE") = filename_quick Then
                    ' Convert.ToDecimal parses string cells with the current culture; an empty or
                    ' DBNull cell throws and jumps to the handler.
                    hart_device_block_comms.hart_float(0) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("FILTER"))
                    hart_device_block_comms.hart_float(1) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("PRESET_SENSOR"))
                    hart_device_block_comms.hart_float(2) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("SENSOR_OFFSET"))
                    hart_device_block_comms.hart_float(3) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("SENSOR_FAIL"))
                    hart_device_block_comms.hart_float(6) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("MIN_mA"))
                    hart_device_block_comms.hart_float(7) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("MAX_mA"))
                    hart_device_block_comms.hart_float(8) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("FIXED_mA"))
                    hart_device_block_comms.hart_float(9) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("ERROR_mA"))
                    hart_device_block_comms.hart_float(10) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("PV_LOW"))
                    hart_device_block_comms.hart_float(11) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("PV_HIGH"))
                    hart_device_block_comms.hart_float(12) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("HART_DATA_FLOAT_1"))
                    hart_device_block_comms.hart_float(13) = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("HART_DATA_FLOAT_2"))
                    ' The integer fields are assigned straight from the cell objects, relying on
                    ' implicit conversion of the stored text.
                    hart_device_block_comms.hart_int(0) = DATA_SET.Tables(3).Rows(x)("LOOP_FIXED")
                    hart_device_block_comms.hart_int(1) = DATA_SET.Tables(3).Rows(x)("NO_LEADS")
                    hart_device_block_comms.hart_int(2) = DATA_SET.Tables(3).Rows(x)("SENSOR_PRESET")
                    hart_device_block_comms.hart_int(3) = DATA_SET.Tables(3).Rows(x)("HART7")
                    hart_device_block_comms.hart_int(4) = DATA_SET.Tables(3).Rows(x)("TEMP")
                    hart_device_block_comms.hart_int(5) = DATA_SET.Tables(3).Rows(x)("PV_SOURCE")
                    hart_device_block_comms.hart_int(6) = DATA_SET.Tables(3).Rows(x)("DIS_MODE")
                    hart_device_block_comms.hart_int(7) = DATA_SET.Tables(3).Rows(x)("NO_LEADS")
                    hart_device_block_comms.hart_int(8) = DATA_SET.Tables(3).Rows(x)("PV_UNITS_USB")
                    hart_device_block_comms.hart_int(9) = DATA_SET.Tables(3).Rows(x)("HART_DATA_INT_1")
                    hart_device_block_comms.hart_int(10) = DATA_SET.Tables(3).Rows(x)("HART_DATA_INT_2")

                    ' The two loop-current trim pairs each pair a trim value with its measured
                    ' actual value from the same row of table 3.
                    hart_device_block_comms.loopCurrentTrimPoint.lowerTrim = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("LOW_TRIM"))
                    hart_device_block_comms.loopCurrentTrimPoint.lowerActual = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("LOW_TRIM_ACTUAL"))
                    hart_device_block_comms.loopCurrentTrimPoint.upperTrim = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("HIGH_TRIM"))
                    hart_device_block_comms.loopCurrentTrimPoint.upperActual = Convert.ToDecimal(DATA_SET.Tables(3).Rows(x)("HIGH_TRIM_ACTUAL"))

                    ' Table 4 holds the identity text and the device state flags (poll address,
                    ' mask, lock, fixed current).
                    message_data.message = DATA_SET.Tables(4).Rows(x)("MESSAGE")
                    message_data.long_tag = DATA_SET.Tables(4).Rows(x)("LONG_TAG")
                    message_data.description = DATA_SET.Tables(4).Rows(x)("DESCRIPTION")
                    message_data.serial_number = DATA_SET.Tables(4).Rows(x)("SERIAL_NO")
                    hart_device_block_comms.poll_address = DATA_SET.Tables(4).Rows(x)("POLL_ADDRESS")
                    hart_device_block_comms.deviceMask = DATA_SET.Tables(4).Rows(x)("DEVICE_MASK")
                    hart_device_block_comms.deviceLockState = DATA_SET.Tables(4).Rows(x)("DEVICE_LOCK")
                    hart_device_block_comms.loopCurrentFixed = DATA_SET.Tables(4).Rows(x)("FIXED")

                    ' The thermocouple set uses two tables: table 5 holds the title, units, CJ
                    ' values, ranges and linearisation bytes, and table 6 holds the 44 coefficient
                    ' columns.
                    HART_TC_CONFIG.title = DATA_SET.Tables(5).Rows(x)("TC_TITLE")
                    HART_TC_CONFIG.units = DATA_SET.Tables(5).Rows(x)("TC_UNITS")
                    ' Column names are 1-based and the array is 0-based. For example, y = 1 reads
                    ' column "C1" into fp(0), and y = 44 reads "C44" into fp(43), which leaves
                    ' fp(44) to fp(47) for the four CJ values below.
                    For y = 1 To 44 'costant start at 1 to length 
                        HART_TC_CONFIG.fp(y - 1) = Convert.ToDecimal(DATA_SET.Tables(6).Rows(x)("C" & y))
                    Next
                    HART_TC_CONFIG.fp(44) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("CJ_TC_1"))
                    HART_TC_CONFIG.fp(45) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("CJ_TC_2"))
                    HART_TC_CONFIG.fp(46) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("CJ_TC_3"))
                    HART_TC_CONFIG.fp(47) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("CJ_TC_4"))
                    ' Indexes 0 and 1 hold the signal low and high, and 2 and 3 hold the process
                    ' low and high, for the range mapping.
                    HART_TC_CONFIG.config_input_float(0) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("TC_SIGNAL_LOW"))
                    HART_TC_CONFIG.config_input_float(1) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("TC_SIGNAL_HIGH"))
                    HART_TC_CONFIG.config_input_float(2) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("TC_PROCESS_LOW"))
                    HART_TC_CONFIG.config_input_float(3) = Convert.ToDecimal(DATA_SET.Tables(5).Rows(x)("TC_PROCESS_HIGH"))
                    ' The four linearisation settings (type, order, segments, input type) are
                    ' stored in config_input_byte in that order.
                    HART_TC_CONFIG.config_input_byte(0) = DATA_SET.Tables(5).Rows(x)("TC_LIN_TYPE")
                    HART_TC_CONFIG.config_input_byte(1) = DATA_SET.Tables(5).Rows(x)("TC_LIN_ORDER")
                    HART_TC_CONFIG.config_input_byte(2) = DATA_SET.Tables(5).Rows(x)("TC_LIN_SEGMENTS")
                    HART_TC_CONFIG.config_input_byte(3) = DATA_SET.Tables(5).Rows(x)("TC_LIN_INPUT_TYPE")

                    ' The RTD set has the same layout as the thermocouple set, with table 7 for
                    ' the header values and table 8 for coefficients C1 to C44.
                    HART_RTD_CONFIG.title = DATA_SET.Tables(7).Rows(x)("RTD_TITLE")
                    HART_RTD_CONFIG.units = DATA_SET.Tables(7).Rows(x)("RTD_UNITS")
                    For y = 1 To 44 'costant start at 1 to length 
                        HART_RTD_CONFIG.fp(y - 1) = Convert.ToDecimal(DATA_SET.Tables(8).Rows(x)("C" & y))
                    Next
                    HART_RTD_CONFIG.fp(44) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("CJ_RTD_1"))
                    HART_RTD_CONFIG.fp(45) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("CJ_RTD_2"))
                    HART_RTD_CONFIG.fp(46) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("CJ_RTD_3"))
                    HART_RTD_CONFIG.fp(47) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("CJ_RTD_4"))
                    HART_RTD_CONFIG.config_input_float(0) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("RTD_SIGNAL_LOW"))
                    HART_RTD_CONFIG.config_input_float(1) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("RTD_SIGNAL_HIGH"))
                    HART_RTD_CONFIG.config_input_float(2) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("RTD_PROCESS_LOW"))
                    HART_RTD_CONFIG.config_input_float(3) = Convert.ToDecimal(DATA_SET.Tables(7).Rows(x)("RTD_PROCESS_HIGH"))
                    HART_RTD_CONFIG.config_input_byte(0) = DATA_SET.Tables(7).Rows(x)("RTD_LIN_TYPE")
                    HART_RTD_CONFIG.config_input_byte(1) = DATA_SET.Tables(7).Rows(x)("RTD_LIN_ORDER")
                    HART_RTD_CONFIG.config_input_byte(2) = DATA_SET.Tables(7).Rows(x)("RTD_LIN_SEGMENTS")
                    HART_RTD_CONFIG.config_input_byte(3) = DATA_SET.Tables(7).Rows(x)("RTD_LIN_INPUT_TYPE")

                    ' The profile set repeats the same layout again, with table 9 for the header
                    ' values and table 10 for the coefficients.
                    HART_PROFILE_CONFIG.title = DATA_SET.Tables(9).Rows(x)("PROFILE_TITLE")
                    HART_PROFILE_CONFIG.units = DATA_SET.Tables(9).Rows(x)("PROFILE_UNITS")
                    For y = 1 To 44 'costant start at 1 to length 
                        HART_PROFILE_CONFIG.fp(y - 1) = Convert.ToDecimal(DATA_SET.Tables(10).Rows(x)("C" & y))
                    Next
                    HART_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("CJ_PROFILE_1"))
                    HART_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("CJ_PROFILE_2"))
                    HART_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("CJ_PROFILE_3"))
                    HART_PROFILE_CONFIG.fp(47) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("CJ_PROFILE_4"))
                    HART_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("PROFILE_SIGNAL_LOW"))
                    HART_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("PROFILE_SIGNAL_HIGH"))
                    HART_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("PROFILE_PROCESS_LOW"))
                    HART_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(DATA_SET.Tables(9).Rows(x)("PROFILE_PROCESS_HIGH"))
                    HART_PROFILE_CONFIG.config_input_byte(0) = DATA_SET.Tables(9).Rows(x)("PROFILE_LIN_TYPE")
                    HART_PROFILE_CONFIG.config_input_byte(1) = DATA_SET.Tables(9).Rows(x)("PROFILE_LIN_ORDER")
                    HART_PROFILE_CONFIG.config_input_byte(2) = DATA_SET.Tables(9).Rows(x)("PROFILE_LIN_SEGMENTS")
                    HART_PROFILE_CONFIG.config_input_byte(3) = DATA_SET.Tables(9).Rows(x)("PROFILE_LIN_INPUT_TYPE")

                Else
                    ' This message is shown once for every non-matching row, so a file with three
                    ' wrong rows shows it three times.
                    MessageBox.Show("Incorrect  file for this model")
                End If

            Next
        End If
        ' Leaving here keeps normal completion from falling through into the error label.
        Exit Sub

WriteXML_Click_1_Error:
        ' The same text is shown for every failure, whether it is an unreadable file, a table
        ' mismatch or a conversion error, and no earlier assignments are rolled back.
        MessageBox.Show("Read failed, memory may be empty")
        Exit Sub

    End Sub

End Module
