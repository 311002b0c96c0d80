' Writes the current device configuration, held in module-level state, to an XML file under one
' DataSet root element. The target path comes either from a fixed folder under common application
' data when quick is True, or from the shared save dialog, which also updates config_apppath. An
' XmlTextWriter then emits sections in a fixed order: creation time, file path, model type, HART
' settings with loop trim points, HART message and identity fields, three sensor blocks (TC, RTD,
' profile) of the same layout, and display messages. Any runtime error jumps to one handler that
' closes the writer if it was opened and reports failure.
Partial Module XML_file_Handler

    'save the data to .xml
    Public Sub Save_VALNOTRA320_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Any runtime error from here on, including a failure to create the folder or open the
        ' file, transfers to the err label at the end; the normal path leaves through Exit Sub
        ' before reaching it.
        On Error GoTo err

        ' Loop counter for the three coefficient loops; it runs 0 to 43, well within Byte range.
        Dim x As Byte
        Dim file_name As String
        ' Used only to resolve the common application data folder for the quick path.
        Dim Special_folders As New specialfolder
        ' Captured once at entry, so FILE_CREATED records when the save started.
        Dim current_time As Date = Date.Now
        ' Holds each coefficient after it is rounded to nine decimal places, before it is
        ' formatted again for output.
        Dim coeff_float As Decimal
        ' Coefficient number written into the element name, counting down from 44 to 1 as x rises.
        Dim position As Decimal

        'create file path and path
        file_name = "default"
        If (quick = True) Then
            ' The quick path is the common application data folder, then fixed subfolders, then
            ' filename_quick plus ".xml". For example, filename_quick "A1" gives
            ' ...\USB_Link\quick\A1.xml. A missing folder is created before the writer opens.
            file_name = Special_folders.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            ' Customise the dialog box's look and textual elements.
            Welcome.SaveFileDialog.Title = "Save File"
            ' Both filter entries show .xml files; FilterIndex is one-based, so the value 2 below
            ' selects the second entry.
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|" & "All files (*.xml)|*.xml"
            ' The dialog opens with the last path saved or chosen, held in config_apppath.
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            ' Puts the process's current directory back after the dialog closes, so browsing in
            ' the dialog leaves the working directory unchanged.
            Welcome.SaveFileDialog.RestoreDirectory = True

            ' Only an OK result continues; the chosen path is also stored in config_apppath so the
            ' next dialog starts there.
            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                file_name = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Cancelling returns here before any folder or file is created, so nothing is
                ' written and the error handler is not involved.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' Runs for both paths; CreateDirectory does nothing when the folder already exists.
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(file_name))
        ' Opening the writer creates the file or overwrites an existing one. Although declared
        ' here, xml_record is visible at the err label because procedure-level locals have
        ' procedure scope; if an error occurs before this line it is still Nothing there.
        Dim xml_record = New Xml.XmlTextWriter(file_name, System.Text.Encoding.UTF8)

        ' The True argument marks the document standalone in the XML declaration.
        xml_record.WriteStartDocument(True)
        ' Indented output with two spaces per level puts each element on its own line.
        xml_record.Formatting = Xml.Formatting.Indented
        xml_record.Indentation = 2

        ' DataSet is the root; no explicit WriteEndElement closes it, and WriteEndDocument at the
        ' end does.
        xml_record.WriteStartElement("DataSet")
        xml_record.WriteStartElement("DATE")
        xml_record.WriteStartElement("FILE_CREATED")
        ' The Date is turned into text by Visual Basic's implicit conversion, which follows the
        ' current culture's date and time format, so the text differs between machines with
        ' different regional settings.
        xml_record.WriteString(current_time)
        xml_record.WriteEndElement()
        xml_record.WriteEndElement()

        xml_record.WriteStartElement("FILE")
        xml_record.WriteStartElement("NAME")
        ' Stores the full path the file was written to, whichever way it was chosen.
        xml_record.WriteString(file_name)
        xml_record.WriteEndElement()
        xml_record.WriteEndElement()

        xml_record.WriteStartElement("MODEL")
        xml_record.WriteStartElement("TYPE")
        ' Writes the filename_quick argument in both modes, so a dialog save still records
        ' whatever the caller passed here.
        xml_record.WriteString(filename_quick)
        xml_record.WriteEndElement()
        xml_record.WriteEndElement()

        ' HART_DATA holds the float settings, the integer settings and the loop current trim
        ' points; it stays open until after HIGH_TRIM_ACTUAL.
        xml_record.WriteStartElement("HART_DATA")
        xml_record.WriteStartElement("FILTER") 'float
        ' Format with "###0.000000000" gives at least one integer digit and exactly nine decimals,
        ' so 1.5 becomes 1.500000000 and 0.25 becomes 0.250000000; the decimal separator follows
        ' the current culture. WriteValue here and WriteString below both receive this text, so
        ' they produce the same output.
        xml_record.WriteValue(Format(hart_float(0), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PRESET_SENSOR")
        xml_record.WriteValue(Format(hart_float(1), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("SENSOR_OFFSET")
        xml_record.WriteString(Format(hart_float(2), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("SENSOR_FAIL")
        xml_record.WriteString(Format(hart_float(3), "###0.000000000"))
        xml_record.WriteEndElement()
        ' The float sequence continues at hart_float(6); indexes 4 and 5 are not part of this
        ' file.
        xml_record.WriteStartElement("MIN_mA")
        xml_record.WriteValue(Format(hart_float(6), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MAX_mA")
        xml_record.WriteValue(Format(hart_float(7), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("FIXED_mA")
        xml_record.WriteString(Format(hart_float(8), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("ERROR_mA")
        xml_record.WriteString(Format(hart_float(9), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PV_LOW")
        xml_record.WriteValue(Format(hart_float(10), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PV_HIGH")
        xml_record.WriteValue(Format(hart_float(11), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("HART_DATA_FLOAT_1")
        xml_record.WriteValue(Format(hart_float(12), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("HART_DATA_FLOAT_2")
        xml_record.WriteValue(Format(hart_float(13), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("LOOP_FIXED")
        ' Integer settings go through WriteValue without a Format call, so they appear as plain
        ' numbers.
        xml_record.WriteValue(hart_int(0))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("NO_LEADS")
        xml_record.WriteValue(hart_int(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("SENSOR_PRESET")
        xml_record.WriteValue(hart_int(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("HART7")
        xml_record.WriteValue(hart_int(3))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TEMP")
        xml_record.WriteValue(hart_int(4))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PV_SOURCE")
        xml_record.WriteValue(hart_int(5))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("DIS_MODE")
        xml_record.WriteValue(hart_int(6))
        xml_record.WriteEndElement()
        ' The integer sequence skips hart_int(7): PV_UNITS_USB takes index 8, and the two generic
        ' entries take 9 and 10.
        xml_record.WriteStartElement("PV_UNITS_USB")
        xml_record.WriteValue(hart_int(8))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("HART_DATA_INT_1")
        xml_record.WriteValue(hart_int(9))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("HART_DATA_INT_2")
        xml_record.WriteValue(hart_int(10))
        xml_record.WriteEndElement()

        ' The four trim values from loopCurrentTrimPoint sit inside HART_DATA and use the same
        ' nine-decimal format as the floats above.
        xml_record.WriteStartElement("LOW_TRIM")
        xml_record.WriteValue(Format(loopCurrentTrimPoint.lowerTrim, "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("LOW_TRIM_ACTUAL")
        xml_record.WriteValue(Format(loopCurrentTrimPoint.lowerActual, "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("HIGH_TRIM")
        xml_record.WriteValue(Format(loopCurrentTrimPoint.upperTrim, "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("HIGH_TRIM_ACTUAL")
        xml_record.WriteValue(Format(loopCurrentTrimPoint.upperActual, "###0.000000000"))
        xml_record.WriteEndElement()
        ' Closes HART_DATA.
        xml_record.WriteEndElement()

        'START: Ascii field for all non-sensor data
        xml_record.WriteStartElement("HART_MESSAGE")
        ' Text fields are written with WriteString, which escapes markup characters such as < and
        ' & in the message, tag and description.
        xml_record.WriteStartElement("MESSAGE")
        xml_record.WriteString(message_data.message)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("LONG_TAG")
        xml_record.WriteString(message_data.long_tag)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("DESCRIPTION")
        xml_record.WriteString(message_data.description)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("SERIAL_NO")
        xml_record.WriteValue(message_data.serial_number)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("POLL_ADDRESS")
        xml_record.WriteValue(poll_address)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("DEVICE_MASK")
        xml_record.WriteValue(deviceMask)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("DEVICE_LOCK")
        ' The lock state and fixed flag are converted to Integer first, so the file holds their
        ' numeric values.
        xml_record.WriteValue(CType(deviceLockState, Integer))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("FIXED")
        xml_record.WriteValue(CType(loopCurrentFixed, Integer))
        xml_record.WriteEndElement()
        ' Closes HART_MESSAGE.
        xml_record.WriteEndElement()

        ' The TC, RTD and profile blocks share one layout: title, units, 44 numbered coefficients,
        ' four CJ values, four signal/process floats and four linearisation bytes. Each block's fp
        ' array is therefore read at indexes 0 to 47.
        xml_record.WriteStartElement("TC_SENSOR")
        xml_record.WriteStartElement("TC_TITLE")
        xml_record.WriteString(HART_TC_CONFIG.title)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TC_UNITS")
        xml_record.WriteString(HART_TC_CONFIG.units)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("COEFFICIENTS_TC")
        ' Coefficients are written in descending order, C44 first and C1 last.
        For x = 0 To 43 Step 1
            ' With position = 44 - x, x = 0 gives C44 read from fp(43) and x = 43 gives C1 read
            ' from fp(0); element Cn always holds fp(n - 1).
            position = 44 - x
            ' The value is formatted to nine decimals and that text is converted back into the
            ' Decimal, which rounds it to nine places; for example 0.1234567894 becomes
            ' 0.123456789.
            coeff_float = Format(HART_TC_CONFIG.fp(CType((position - 1), Integer)), "###0.000000000")
            xml_record.WriteStartElement("C" & position)
            ' The rounded Decimal is formatted again, so every coefficient appears with exactly
            ' nine decimals.
            xml_record.WriteValue(Format(coeff_float, "###0.000000000"))
            xml_record.WriteEndElement()
        Next x
        ' Closes COEFFICIENTS_TC; the CJ and configuration elements that follow sit directly under
        ' TC_SENSOR.
        xml_record.WriteEndElement()
        'cj coefficients
        xml_record.WriteStartElement("CJ_TC_1")
        ' CJ_TC_1 to CJ_TC_4 read fp(44) to fp(47), the entries after the 44 coefficients.
        xml_record.WriteValue(Format(HART_TC_CONFIG.fp(44), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_TC_2")
        xml_record.WriteValue(Format(HART_TC_CONFIG.fp(45), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_TC_3")
        xml_record.WriteValue(Format(HART_TC_CONFIG.fp(46), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_TC_4")
        xml_record.WriteValue(Format(HART_TC_CONFIG.fp(47), "###0.000000000"))
        xml_record.WriteEndElement()

        ' config_input_float indexes 0 to 3 map to signal low, signal high, process low and
        ' process high, in that order.
        xml_record.WriteStartElement("TC_SIGNAL_LOW")
        xml_record.WriteValue(Format(HART_TC_CONFIG.config_input_float(0), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TC_SIGNAL_HIGH")
        xml_record.WriteValue(Format(HART_TC_CONFIG.config_input_float(1), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TC_PROCESS_LOW")
        xml_record.WriteString(Format(HART_TC_CONFIG.config_input_float(2), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TC_PROCESS_HIGH")
        xml_record.WriteString(Format(HART_TC_CONFIG.config_input_float(3), "###0.000000000"))
        xml_record.WriteEndElement()


        ' config_input_byte indexes 0 to 3 map to linearisation type, order, segments and input
        ' type, written as numbers.
        xml_record.WriteStartElement("TC_LIN_TYPE")
        xml_record.WriteValue(HART_TC_CONFIG.config_input_byte(0))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TC_LIN_ORDER")
        xml_record.WriteValue(HART_TC_CONFIG.config_input_byte(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TC_LIN_SEGMENTS")
        xml_record.WriteValue(HART_TC_CONFIG.config_input_byte(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("TC_LIN_INPUT_TYPE")
        xml_record.WriteValue(HART_TC_CONFIG.config_input_byte(3))
        xml_record.WriteEndElement()
        ' Closes TC_SENSOR.
        xml_record.WriteEndElement()

        xml_record.WriteStartElement("RTD_SENSOR")
        xml_record.WriteStartElement("RTD_TITLE")
        ' With the xml prefix this writes xml:space="preserve", marking whitespace in the RTD
        ' title as significant; the TC and profile titles carry no such attribute.
        xml_record.WriteAttributeString("xml", "space", "", "preserve")
        xml_record.WriteString(HART_RTD_CONFIG.title)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_UNITS")
        xml_record.WriteString(HART_RTD_CONFIG.units)
        xml_record.WriteEndElement()

        xml_record.WriteStartElement("COEFFICIENTS_RTD")
        ' Same descending loop as the TC block, reading HART_RTD_CONFIG.fp so that Cn holds fp(n -
        ' 1).
        For x = 0 To 43 Step 1
            position = 44 - x
            coeff_float = Format(HART_RTD_CONFIG.fp(CType((position - 1), Integer)), "###0.000000000")
            xml_record.WriteStartElement("C" & position)
            xml_record.WriteValue(Format(coeff_float, "###0.000000000"))
            xml_record.WriteEndElement()
        Next x
        ' Closes COEFFICIENTS_RTD.
        xml_record.WriteEndElement()
        'cj coefficients
        xml_record.WriteStartElement("CJ_RTD_1")
        ' CJ_RTD_1 to CJ_RTD_4 read fp(44) to fp(47).
        xml_record.WriteValue(Format(HART_RTD_CONFIG.fp(44), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_RTD_2")
        xml_record.WriteValue(Format(HART_RTD_CONFIG.fp(45), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_RTD_3")
        xml_record.WriteValue(Format(HART_RTD_CONFIG.fp(46), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_RTD_4")
        xml_record.WriteValue(Format(HART_RTD_CONFIG.fp(47), "###0.000000000"))
        xml_record.WriteEndElement()

        xml_record.WriteStartElement("RTD_SIGNAL_LOW")
        xml_record.WriteValue(Format(HART_RTD_CONFIG.config_input_float(0), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_SIGNAL_HIGH")
        xml_record.WriteValue(Format(HART_RTD_CONFIG.config_input_float(1), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_PROCESS_LOW")
        xml_record.WriteString(Format(HART_RTD_CONFIG.config_input_float(2), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_PROCESS_HIGH")
        xml_record.WriteString(Format(HART_RTD_CONFIG.config_input_float(3), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_LIN_TYPE")
        xml_record.WriteValue(HART_RTD_CONFIG.config_input_byte(0))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_LIN_ORDER")
        xml_record.WriteValue(HART_RTD_CONFIG.config_input_byte(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_LIN_SEGMENTS")
        xml_record.WriteValue(HART_RTD_CONFIG.config_input_byte(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("RTD_LIN_INPUT_TYPE")
        xml_record.WriteValue(HART_RTD_CONFIG.config_input_byte(3))
        xml_record.WriteEndElement()
        ' Closes RTD_SENSOR; PROFILE opens immediately after as the next child of DataSet.
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE")

        xml_record.WriteStartElement("PROFILE_TITLE")
        xml_record.WriteString(HART_PROFILE_CONFIG.title)
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_UNITS")
        xml_record.WriteString(HART_PROFILE_CONFIG.units)
        xml_record.WriteEndElement()

        xml_record.WriteStartElement("COEFFICIENTS_PROFILE")
        ' Same descending loop for the profile coefficients, Cn taken from
        ' HART_PROFILE_CONFIG.fp(n - 1).
        For x = 0 To 43 Step 1
            position = 44 - x
            coeff_float = Format(HART_PROFILE_CONFIG.fp(CType((position - 1), Integer)), "###0.000000000")
            xml_record.WriteStartElement("C" & position)
            xml_record.WriteValue(Format(coeff_float, "###0.000000000"))
            xml_record.WriteEndElement()
        Next x
        xml_record.WriteEndElement()
        'cj coefficients
        xml_record.WriteStartElement("CJ_PROFILE_1")
        ' CJ_PROFILE_1 to CJ_PROFILE_4 read fp(44) to fp(47).
        xml_record.WriteValue(Format(HART_PROFILE_CONFIG.fp(44), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_PROFILE_2")
        xml_record.WriteValue(Format(HART_PROFILE_CONFIG.fp(45), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_PROFILE_3")
        xml_record.WriteValue(Format(HART_PROFILE_CONFIG.fp(46), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("CJ_PROFILE_4")
        xml_record.WriteValue(Format(HART_PROFILE_CONFIG.fp(47), "###0.000000000"))
        xml_record.WriteEndElement()

        xml_record.WriteStartElement("PROFILE_SIGNAL_LOW")
        xml_record.WriteValue(Format(HART_PROFILE_CONFIG.config_input_float(0), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_SIGNAL_HIGH")
        xml_record.WriteValue(Format(HART_PROFILE_CONFIG.config_input_float(1), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_PROCESS_LOW")
        xml_record.WriteString(Format(HART_PROFILE_CONFIG.config_input_float(2), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_PROCESS_HIGH")
        xml_record.WriteString(Format(HART_PROFILE_CONFIG.config_input_float(3), "###0.000000000"))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_LIN_TYPE")
        xml_record.WriteValue(HART_PROFILE_CONFIG.config_input_byte(0))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_LIN_ORDER")
        xml_record.WriteValue(HART_PROFILE_CONFIG.config_input_byte(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_LIN_SEGMENTS")
        xml_record.WriteValue(HART_PROFILE_CONFIG.config_input_byte(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        xml_record.WriteValue(HART_PROFILE_CONFIG.config_input_byte(3))
        xml_record.WriteEndElement()
        ' Closes PROFILE.
        xml_record.WriteEndElement()

        'Display data
        xml_record.WriteStartElement("DISPLAY")
        ' Display values go through WriteValue with no Format call, so their text follows each
        ' value's own type rather than the nine-decimal pattern. MESSAGE_FLOAT_n takes
        ' display_message_float(n - 1), covering indexes 0 to 6.
        xml_record.WriteStartElement("MESSAGE_FLOAT_1")
        xml_record.WriteValue(VALNOTRA320_display.display_message_float(0))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_FLOAT_2")
        xml_record.WriteValue(VALNOTRA320_display.display_message_float(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_FLOAT_3")
        xml_record.WriteValue(VALNOTRA320_display.display_message_float(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_FLOAT_4")
        xml_record.WriteValue(VALNOTRA320_display.display_message_float(3))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_FLOAT_5")
        xml_record.WriteValue(VALNOTRA320_display.display_message_float(4))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_FLOAT_6")
        xml_record.WriteValue(VALNOTRA320_display.display_message_float(5))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_FLOAT_7")
        xml_record.WriteValue(VALNOTRA320_display.display_message_float(6))
        xml_record.WriteEndElement()
        ' Unlike the float elements, MESSAGE_n uses the same index n, covering display_message(0)
        ' to display_message(6).
        xml_record.WriteStartElement("MESSAGE_0")
        xml_record.WriteValue(VALNOTRA320_display.display_message(0))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_1")
        xml_record.WriteValue(VALNOTRA320_display.display_message(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_2")
        xml_record.WriteValue(VALNOTRA320_display.display_message(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_3")
        xml_record.WriteValue(VALNOTRA320_display.display_message(3))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_4")
        xml_record.WriteValue(VALNOTRA320_display.display_message(4))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_5")
        xml_record.WriteValue(VALNOTRA320_display.display_message(5))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_6")
        xml_record.WriteValue(VALNOTRA320_display.display_message(6))
        xml_record.WriteEndElement()

        ' MESSAGE_ONn reads display_messageA_on(n) for n = 1 to 7; index 0 of the array is not
        ' written.
        xml_record.WriteStartElement("MESSAGE_ON1")
        xml_record.WriteValue(VALNOTRA320_display.display_messageA_on(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_ON2")
        xml_record.WriteValue(VALNOTRA320_display.display_messageA_on(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_ON3")
        xml_record.WriteValue(VALNOTRA320_display.display_messageA_on(3))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_ON4")
        xml_record.WriteValue(VALNOTRA320_display.display_messageA_on(4))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_ON5")
        xml_record.WriteValue(VALNOTRA320_display.display_messageA_on(5))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_ON6")
        xml_record.WriteValue(VALNOTRA320_display.display_messageA_on(6))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGE_ON7")
        xml_record.WriteValue(VALNOTRA320_display.display_messageA_on(7))
        xml_record.WriteEndElement()

        ' MESSAGEB_ONn likewise reads display_messageB_on(1) to display_messageB_on(7).
        xml_record.WriteStartElement("MESSAGEB_ON1")
        xml_record.WriteValue(VALNOTRA320_display.display_messageB_on(1))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGEB_ON2")
        xml_record.WriteValue(VALNOTRA320_display.display_messageB_on(2))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGEB_ON3")
        xml_record.WriteValue(VALNOTRA320_display.display_messageB_on(3))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGEB_ON4")
        xml_record.WriteValue(VALNOTRA320_display.display_messageB_on(4))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGEB_ON5")
        xml_record.WriteValue(VALNOTRA320_display.display_messageB_on(5))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGEB_ON6")
        xml_record.WriteValue(VALNOTRA320_display.display_messageB_on(6))
        xml_record.WriteEndElement()
        xml_record.WriteStartElement("MESSAGEB_ON7")
        xml_record.WriteValue(VALNOTRA320_display.display_messageB_on(7))
        xml_record.WriteEndElement()
        ' Closes DISPLAY, the last child of DataSet.
        xml_record.WriteEndElement()


        ' WriteEndDocument closes every element still open, which here is only DataSet.
        xml_record.WriteEndDocument()
        ' Close flushes the buffered output and releases the file; until then the file on disk may
        ' be incomplete.
        xml_record.Close()

        ' Leaves before the err label, so a successful save does not show the failure message.
        Exit Sub
err:
        ' xml_record is Nothing when the error happened before the writer was opened, for example
        ' when the folder or file could not be created; otherwise closing it releases the file
        ' handle.
        If xml_record IsNot Nothing Then xml_record.Close()
        ' The same message is shown for every error, whether from the folder, the file or an array
        ' index out of range.
        MessageBox.Show("Save did not work")

    End Sub

End Module
