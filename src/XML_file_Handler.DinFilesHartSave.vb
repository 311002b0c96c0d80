' Saves device settings to XML and loads them back, using either a per-model "quick" file under
' the common application-data folder or a path the user picks in Welcome's save and open dialogs.
' Every save writes a DataSet root holding DATE, FILE and MODEL elements, followed by the model's
' own blocks. The loaders read the file through DataSet.ReadXml, then use the table position and
' column name to find each value. They copy values into the shared module state only when
' MODEL/TYPE matches the filename_quick argument. Dialog saves and loads also record the chosen
' path in config_apppath, which Save_Hart_Xml later offers as its default file name.
Partial Module XML_file_Handler

    ''' <summary>
    ''' Writes the VALNOTRA1600F model's byte, float and linearisation arrays, plus its unit and tag
    ''' strings, to XML. The target is either the quick slot for filename_quick or a file the user
    ''' picks. Cancelling the dialog writes nothing.
    ''' </summary>
    Public Sub Save_VALNOTRA1600F_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Only the COMMON_APPDATA location is needed from this helper; the quick path is built
        ' from that location plus a fixed supplier-specific subfolder.
        Dim my_special_folder As New specialfolder
        Dim element_no As Decimal
        ' The time is captured once at entry, so FILE_CREATED shows when the save started rather
        ' than when the writer reached that element.
        Dim save_time As Date = Date.Now
        Dim my_config_stream As String
        If quick = True Then
            ' With filename_quick = "VALNOTRA1600F" this gives ...\USB Speed Link
            ' Data\USB_Link\quick\VALNOTRA1600F.xml. Each model therefore has one quick slot, and
            ' each quick save replaces it.
            my_config_stream = my_special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
            & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = "my_config.xml"
            ' FilterIndex is 1-based, so 2 selects the second filter entry; both entries match
            ' *.xml.
            Welcome.SaveFileDialog.FilterIndex = 2
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so relative paths elsewhere are not moved by the user's browsing.
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                my_config_stream = Welcome.SaveFileDialog.FileName
                ' Recording the chosen path lets Save_Hart_Xml start its dialog on the most
                ' recently used file.
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' The method returns before any writer exists, so no file is created or truncated
                ' on cancel.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If
        ' The XmlTextWriter constructor creates the file or truncates an existing one, so a quick
        ' save overwrites that model's slot.
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(my_config_stream))
        Dim writer As New Xml.XmlTextWriter(my_config_stream, System.Text.Encoding.UTF8)
        ' Passing True adds standalone="yes" to the XML declaration.
        writer.WriteStartDocument(True)
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2

        ' The order of these top-level elements fixes the table indexes that get_VALNOTRA1600F_xml
        ' reads by position, so the writer and the reader must be changed together.
        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' The date is written as text in the current culture's format. get_VALNOTRA1600F_xml never
        ' reads it back.
        writer.WriteString(save_time)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        ' The full path is stored for reference only; the loaders never read the FILE table.
        writer.WriteString(my_config_stream)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        ' TYPE holds filename_quick even for dialog saves, and get_VALNOTRA1600F_xml compares it with
        ' the model being loaded.
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("BYTE_DATA")
        ' A Byte is enough here, because every loop in this method stops at 45 or below.
        Dim a As Byte = 0
        ' Elements run from Byte40 down to Byte1: a = 0 gives element_no = 40 and byte_data(39). The
        ' reader looks each one up by name, so this descending order does not matter on load.
        For a = 0 To 39
            Dim d As Integer
            Dim m As Decimal
            element_no = 40 - a
            ' Index 39 maps to Byte40 and index 0 to Byte1, so element number = array index + 1.
            ' For example, byte_data(39) = 200 is written as <Byte40>200</Byte40>.
            d = VALNOTRA1600F_DATA.byte_data(element_no - 1)
            ' The value is widened to Decimal so that WriteValue writes it as plain invariant
            ' digits, which the reader parses with InvariantCulture.
            m = d
            writer.WriteStartElement("Byte" & element_no)
            writer.WriteValue(m)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_DATA")

        For a = 0 To 45
            Dim d As Decimal
            element_no = 46 - a
            ' float46 down to float1 hold float_data(45) to float_data(0). WriteValue(Decimal)
            ' always writes a '.' separator, for example <float3>1.5</float3>, whatever the
            ' current culture.
            d = VALNOTRA1600F_DATA.float_data(element_no - 1)
            writer.WriteStartElement("float" & element_no)
            writer.WriteValue(d)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        writer.WriteStartElement("RATE_UNITS")
        writer.WriteStartElement("NAME")
        ' The unit and tag strings are written as text. Each sits in its own NAME child, so each
        ' parent becomes a table with one NAME column on load.
        writer.WriteString(VALNOTRA1600F_DATA.rate_units)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("TOTAL_UNITS")
        writer.WriteStartElement("NAME")
        writer.WriteString(VALNOTRA1600F_DATA.total_units)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("TAG")
        writer.WriteStartElement("NAME")
        writer.WriteString(VALNOTRA1600F_DATA.tag_number)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("M_FACTOR")
        For a = 0 To 29
            Dim d As Decimal
            element_no = 30 - a
            ' M_FACT30 down to M_FACT1 hold Lin_data(29) to Lin_data(0); the reader maps M_FACTi
            ' back to Lin_data(i - 1).
            d = VALNOTRA1600F_DATA.Lin_data(element_no - 1)
            writer.WriteStartElement("M_FACT" & element_no)
            writer.WriteValue(d)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        ' This closes the DataSet root. Every top-level block above must be closed first, or the
        ' element nesting would change.
        writer.WriteEndElement()
        writer.WriteEndDocument()
        ' Close flushes the buffered output and releases the file; until then the file on disk may
        ' be incomplete.
        writer.Close()
    End Sub

    ''' <summary>
    ''' Reads a file written by Save_VALNOTRA1600F_Xml back into VALNOTRA1600F_DATA, but only when its TYPE
    ''' equals filename_quick. Cancelling the dialog changes nothing.
    ''' </summary>
    Public Sub get_VALNOTRA1600F_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim my_special_folder As New specialfolder
        ' ReadXml infers the schema from the file, so the table layout depends entirely on the
        ' element structure that the writer produced.
        Dim ds As New DataSet
        Dim index As Integer
        Dim my_config_stream As String = ""
        If quick = True Then
            my_config_stream = my_special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
            & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' On a missing quick slot the method shows a message and returns, leaving
            ' VALNOTRA1600F_DATA untouched.
            If System.IO.File.Exists(my_config_stream) = False Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = "My_config.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
                my_config_stream = Welcome.LoadFileDialog.FileName
                ' The path is recorded before the file is parsed, so it is kept even when the read
                ' later fails.
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Exit Sub
            End If
        End If
        ' Any exception from here on jumps to label 30, including a parse error or a missing table
        ' or column. Values already copied into VALNOTRA1600F_DATA before the failure stay
        ' changed.
        On Error GoTo 30
        Dim settings As New Xml.XmlReaderSettings
        ' With DTD processing prohibited, a file containing a DOCTYPE raises an exception, which
        ' the handler at label 30 reports as a failed read.
        settings.DtdProcessing = Xml.DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Dim reader As Xml.XmlReader = Xml.XmlReader.Create(my_config_stream, settings)
        ds.ReadXml(reader)
        reader.Close()
        ' When the root has no child elements, ReadXml creates no tables and the method returns
        ' silently.
        If ds.Tables.Count > 0 Then
            ' A file written by Save_VALNOTRA1600F_Xml has one DATE element, so this loop normally runs
            ' once, with index 0 for every table.
            For index = 0 To ds.Tables(0).Rows.Count - 1
                ' ReadXml infers one table per top-level element, in the order Save_VALNOTRA1600F_Xml
                ' writes them: 0 DATE, 1 FILE, 2 MODEL, 3 BYTE_DATA, 4 FLOAT_DATA, 5 RATE_UNITS, 6
                ' TOTAL_UNITS, 7 TAG, 8 M_FACTOR. Reordering or adding top-level elements in the
                ' writer shifts every index used below.
                If ds.Tables(2).Rows(index)("TYPE") = filename_quick Then
                    ' A Byte counter is enough, because the largest bound used below is 46.
                    Dim i As Byte
                    For i = 1 To 40
                        ' Columns are looked up by name, so the descending order used by the
                        ' writer does not matter. A missing column such as Byte17 throws and jumps
                        ' to label 30.
                        VALNOTRA1600F_DATA.byte_data(i - 1) = Convert.ToDecimal(ds.Tables(3).Rows(index).Item("Byte" & i), Globalization.CultureInfo.InvariantCulture)
                    Next

                    For i = 1 To 46
                        VALNOTRA1600F_DATA.float_data(i - 1) = Convert.ToDecimal(ds.Tables(4).Rows(index).Item("float" & i), Globalization.CultureInfo.InvariantCulture)
                    Next

                    ' Tables 5, 6 and 7 are RATE_UNITS, TOTAL_UNITS and TAG, and each supplies its
                    ' NAME column as a string.
                    VALNOTRA1600F_DATA.rate_units = ds.Tables(5).Rows(index)("NAME")
                    VALNOTRA1600F_DATA.total_units = ds.Tables(6).Rows(index)("NAME")
                    VALNOTRA1600F_DATA.tag_number = ds.Tables(7).Rows(index)("NAME")

                    For i = 1 To 30
                        VALNOTRA1600F_DATA.Lin_data(i - 1) = Convert.ToDecimal(ds.Tables(8).Rows(index).Item("M_FACT" & i), Globalization.CultureInfo.InvariantCulture)
                    Next
                Else
                    ' On a model mismatch nothing is copied, so the current settings stay as they
                    ' were.
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If
        ' This keeps the success path from falling into the error handler below.
        Exit Sub
30:
        ' reader is Nothing when the failure happened before XmlReader.Create returned, so the
        ' check avoids a second exception inside the handler.
        If reader IsNot Nothing Then reader.Close()
        MessageBox.Show("Read failed, memory may be empty")
    End Sub

    ''' <summary>
    ''' Writes the HART settings held in hart_float, hart_int, loopCurrentTrimPoint, message_data
    ''' and the module's device fields to XML. After the shared DATE, FILE and MODEL blocks come
    ''' HART_DATA, HART_MESSAGE and the TC_SENSOR, RTD_SENSOR and PROFILE tables. Failures report
    ''' "Save did not work".
    ''' </summary>
    Public Sub Save_Hart_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim my_special_folder As New specialfolder
        Dim element_no As Decimal
        Dim a As Byte
        Dim save_time As Date = Date.Now
        Dim my_config_stream As String
        Dim short_address As String = Hex(currentLongAddress.ExpandedDeviceType) & Hex(currentLongAddress.DeviceId(0)) & Hex(currentLongAddress.DeviceId(1)) & Hex(currentLongAddress.DeviceId(2))

        ' Unlike the VALNOTRA1600F save, this handler also covers directory creation and every
        ' write. Any exception closes the writer and shows a message.
        On Error GoTo 30
        If quick = True Then
            my_config_stream = my_special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
                & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.InitialDirectory = my_special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
            & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml "
            ' The dialog proposes the last path saved or loaded through any dialog in this module.
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                my_config_stream = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' CreateDirectory does nothing when the folder already exists. It is needed for a first
        ' quick save, when the quick folder may not exist yet.
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(my_config_stream))
        Dim writer As New Xml.XmlTextWriter(my_config_stream, System.Text.Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2

        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        writer.WriteString(save_time)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        writer.WriteString(my_config_stream)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("HART_DATA")

        writer.WriteStartElement("FILTER")
        ' Format produces text with exactly nine decimals in the current culture: 2.5 becomes
        ' "2.500000000" and 12345.6 becomes "12345.600000000". Passing that string to WriteValue
        ' writes it unchanged, the same as the WriteString calls used for some neighbouring
        ' elements.
        writer.WriteValue(Format(hart_float(0), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("PRESET_SENSOR")
        writer.WriteValue(Format(hart_float(1), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_OFFSET")
        writer.WriteString(Format(hart_float(2), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_FAIL")
        writer.WriteString(Format(hart_float(3), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("MIN_mA")
        ' The hart_float indexes used jump from 3 to 6, so hart_float(4) and hart_float(5) are not
        ' stored in this file.
        writer.WriteValue(Format(hart_float(6), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("MAX_mA")
        writer.WriteValue(Format(hart_float(7), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("FIXED_mA")
        writer.WriteString(Format(hart_float(8), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("ERROR_mA")
        writer.WriteString(Format(hart_float(9), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("PV_LOW")
        writer.WriteValue(Format(hart_float(10), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("PV_HIGH")
        writer.WriteValue(Format(hart_float(11), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("HART_DATA_FLOAT_1")
        writer.WriteValue(Format(hart_float(12), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("HART_DATA_FLOAT_2")
        writer.WriteValue(Format(hart_float(13), "###0.000000000"))
        writer.WriteEndElement()

        'hart_int

        writer.WriteStartElement("LOOP_FIXED")
        ' The integer settings go through WriteValue without Format, so they are written as plain
        ' numbers rather than nine-decimal text.
        writer.WriteValue(hart_int(0))
        writer.WriteEndElement()

        writer.WriteStartElement("NO_LEADS")
        writer.WriteValue(hart_int(1))
        writer.WriteEndElement()
        writer.WriteStartElement("SENSOR_PRESET")
        writer.WriteValue(hart_int(2))
        writer.WriteEndElement()
        writer.WriteStartElement("HART7")
        writer.WriteValue(hart_int(3))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP")
        writer.WriteValue(hart_int(4))
        writer.WriteEndElement()
        writer.WriteStartElement("PV_SOURCE")
        writer.WriteValue(hart_int(5))
        writer.WriteEndElement()
        writer.WriteStartElement("DIS_MODE")
        writer.WriteValue(hart_int(6))
        writer.WriteEndElement()

        writer.WriteStartElement("PV_UNITS_USB")
        ' The hart_int indexes used jump from 6 to 8, so hart_int(7) is not stored in this file.
        writer.WriteValue(hart_int(8))
        writer.WriteEndElement()
        writer.WriteStartElement("HART_DATA_INT_1")
        writer.WriteValue(hart_int(9))
        writer.WriteEndElement()
        writer.WriteStartElement("HART_DATA_INT_2")
        writer.WriteValue(hart_int(10))
        writer.WriteEndElement()
        writer.WriteStartElement("LOW_TRIM")
        ' The four loop-current trim values are kept inside HART_DATA, after the integer settings,
        ' and use the same nine-decimal text as the floats.
        writer.WriteValue(Format(loopCurrentTrimPoint.lowerTrim, "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("LOW_TRIM_ACTUAL")
        writer.WriteValue(Format(loopCurrentTrimPoint.lowerActual, "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("HIGH_TRIM")
        writer.WriteValue(Format(loopCurrentTrimPoint.upperTrim, "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("HIGH_TRIM_ACTUAL")
        writer.WriteValue(Format(loopCurrentTrimPoint.upperActual, "###0.000000000"))
        writer.WriteEndElement()

        ' This closes HART_DATA; every element from FILTER to HIGH_TRIM_ACTUAL is a direct child
        ' of it.
        writer.WriteEndElement()

        ' HART_MESSAGE collects the identity strings together with the polling, mask, lock and
        ' fixed-current state.
        writer.WriteStartElement("HART_MESSAGE")
        writer.WriteStartElement("MESSAGE")
        writer.WriteString(message_data.message)
        writer.WriteEndElement()
        writer.WriteStartElement("LONG_TAG")
        writer.WriteString(message_data.long_tag)
        writer.WriteEndElement()
        writer.WriteStartElement("DESCRIPTION")
        writer.WriteString(message_data.description)
        writer.WriteEndElement()
        writer.WriteStartElement("SERIAL_NO")
        writer.WriteValue(message_data.serial_number)
        writer.WriteEndElement()
        writer.WriteStartElement("POLL_ADDRESS")
        writer.WriteValue(poll_address)
        writer.WriteEndElement()
        writer.WriteStartElement("DEVICE_MASK")
        writer.WriteValue(deviceMask)
        writer.WriteEndElement()
        writer.WriteStartElement("DEVICE_LOCK")
        writer.WriteValue(deviceLockState)
        writer.WriteEndElement()
        writer.WriteStartElement("FIXED")
        writer.WriteValue(loopCurrentFixed)
        writer.WriteEndElement()
        writer.WriteEndElement() ' hart_message

        ' TC_SENSOR, RTD_SENSOR and PROFILE share one layout: title, units, 44 coefficients C44 to
        ' C1, four CJ_ values, four signal and process floats, and four linearisation bytes. A
        ' change to one block usually needs the same change in the other two.
        writer.WriteStartElement("TC_SENSOR")
        writer.WriteStartElement("TC_TITLE")
        writer.WriteString(HART_TC_CONFIG.title)
        writer.WriteEndElement()
        writer.WriteStartElement("TC_UNITS")
        writer.WriteString(HART_TC_CONFIG.units)
        writer.WriteEndElement()
        writer.WriteStartElement("COEFFICIENTS_TC")

        ' C44 down to C1 hold fp(43) to fp(0): a = 0 gives element_no = 44. fp(44) to fp(47) are written
        ' separately below as CJ_TC_1 to CJ_TC_4.
        For a = 0 To 43
            Dim d As Decimal
            element_no = 44 - a
            d = Format(HART_TC_CONFIG.fp(element_no - 1), "###0.000000000")
            writer.WriteStartElement("C" & element_no)
            writer.WriteValue(Format(d, "###0.000000000"))
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        writer.WriteStartElement("CJ_TC_1")
        ' The CJ_ elements sit beside COEFFICIENTS_TC inside TC_SENSOR, not inside the coefficient
        ' block.
        writer.WriteValue(Format(HART_TC_CONFIG.fp(44), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_TC_2")
        writer.WriteValue(Format(HART_TC_CONFIG.fp(45), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_TC_3")
        writer.WriteValue(Format(HART_TC_CONFIG.fp(46), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_TC_4")
        writer.WriteValue(Format(HART_TC_CONFIG.fp(47), "###0.000000000"))
        writer.WriteEndElement()


        writer.WriteStartElement("TC_SIGNAL_LOW")
        ' config_input_float(0) to (3) become signal low, signal high, process low and process
        ' high, in that order.
        writer.WriteValue(Format(HART_TC_CONFIG.config_input_float(0), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("TC_SIGNAL_HIGH")
        writer.WriteValue(Format(HART_TC_CONFIG.config_input_float(1), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("TC_PROCESS_LOW")
        writer.WriteString(Format(HART_TC_CONFIG.config_input_float(2), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("TC_PROCESS_HIGH")
        writer.WriteString(Format(HART_TC_CONFIG.config_input_float(3), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("TC_LIN_TYPE")
        ' The four config_input_byte values are written as plain numbers with no nine-decimal
        ' formatting.
        writer.WriteValue(HART_TC_CONFIG.config_input_byte(0))
        writer.WriteEndElement()

        writer.WriteStartElement("TC_LIN_ORDER")
        writer.WriteValue(HART_TC_CONFIG.config_input_byte(1))
        writer.WriteEndElement()

        writer.WriteStartElement("TC_LIN_SEGMENTS")
        writer.WriteValue(HART_TC_CONFIG.config_input_byte(2))
        writer.WriteEndElement()

        writer.WriteStartElement("TC_LIN_INPUT_TYPE")
        writer.WriteValue(HART_TC_CONFIG.config_input_byte(3))
        writer.WriteEndElement()

        ' This closes TC_SENSOR.
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_SENSOR")
        writer.WriteStartElement("RTD_TITLE")
        writer.WriteString(HART_RTD_CONFIG.title)
        writer.WriteEndElement()
        writer.WriteStartElement("RTD_UNITS")
        writer.WriteString(HART_RTD_CONFIG.units)
        writer.WriteEndElement()

        writer.WriteStartElement("COEFFICIENTS_RTD")

        ' Same numbering as the TC loop: C44 holds fp(43) and C1 holds fp(0).
        For a = 0 To 43
            Dim d As Decimal
            element_no = 44 - a
            d = Format(HART_RTD_CONFIG.fp(element_no - 1), "###0.000000000")
            writer.WriteStartElement("C" & element_no)
            writer.WriteValue(Format(d, "###0.000000000"))
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        writer.WriteStartElement("CJ_RTD_1")
        ' fp(44) to fp(47) of the RTD table become CJ_RTD_1 to CJ_RTD_4.
        writer.WriteValue(Format(HART_RTD_CONFIG.fp(44), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_RTD_2")
        writer.WriteValue(Format(HART_RTD_CONFIG.fp(45), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_RTD_3")
        writer.WriteValue(Format(HART_RTD_CONFIG.fp(46), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_RTD_4")
        writer.WriteValue(Format(HART_RTD_CONFIG.fp(47), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_SIGNAL_LOW")
        writer.WriteValue(Format(HART_RTD_CONFIG.config_input_float(0), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_SIGNAL_HIGH")
        writer.WriteValue(Format(HART_RTD_CONFIG.config_input_float(1), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_PROCESS_LOW")
        writer.WriteString(Format(HART_RTD_CONFIG.config_input_float(2), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_PROCESS_HIGH")
        writer.WriteString(Format(HART_RTD_CONFIG.config_input_float(3), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_LIN_TYPE")
        writer.WriteValue(HART_RTD_CONFIG.config_input_byte(0))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_LIN_ORDER")
        writer.WriteValue(HART_RTD_CONFIG.config_input_byte(1))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_LIN_SEGMENTS")
        writer.WriteValue(HART_RTD_CONFIG.config_input_byte(2))
        writer.WriteEndElement()

        writer.WriteStartElement("RTD_LIN_INPUT_TYPE")
        writer.WriteValue(HART_RTD_CONFIG.config_input_byte(3))
        writer.WriteEndElement()

        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE")
        writer.WriteStartElement("PROFILE_TITLE")
        writer.WriteString(HART_PROFILE_CONFIG.title)
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_UNITS")
        writer.WriteString(HART_PROFILE_CONFIG.units)
        writer.WriteEndElement()

        writer.WriteStartElement("COEFFICIENTS_PROFILE")

        ' Same numbering as the TC and RTD loops, applied to HART_PROFILE_CONFIG.fp.
        For a = 0 To 43
            Dim d As Decimal
            element_no = 44 - a
            d = Format(HART_PROFILE_CONFIG.fp(element_no - 1), "###0.000000000")
            writer.WriteStartElement("C" & element_no)
            writer.WriteValue(Format(d, "###0.000000000"))
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        writer.WriteStartElement("CJ_PROFILE_1")
        writer.WriteValue(Format(HART_PROFILE_CONFIG.fp(44), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_PROFILE_2")
        writer.WriteValue(Format(HART_PROFILE_CONFIG.fp(45), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_PROFILE_3")
        writer.WriteValue(Format(HART_PROFILE_CONFIG.fp(46), "###0.000000000"))
        writer.WriteEndElement()
        writer.WriteStartElement("CJ_PROFILE_4")
        writer.WriteValue(Format(HART_PROFILE_CONFIG.fp(47), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_SIGNAL_LOW")
        writer.WriteValue(Format(HART_PROFILE_CONFIG.config_input_float(0), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_SIGNAL_HIGH")
        writer.WriteValue(Format(HART_PROFILE_CONFIG.config_input_float(1), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_PROCESS_LOW")
        writer.WriteString(Format(HART_PROFILE_CONFIG.config_input_float(2), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_PROCESS_HIGH")
        writer.WriteString(Format(HART_PROFILE_CONFIG.config_input_float(3), "###0.000000000"))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_TYPE")
        writer.WriteValue(HART_PROFILE_CONFIG.config_input_byte(0))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_ORDER")
        writer.WriteValue(HART_PROFILE_CONFIG.config_input_byte(1))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_SEGMENTS")
        writer.WriteValue(HART_PROFILE_CONFIG.config_input_byte(2))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        writer.WriteValue(HART_PROFILE_CONFIG.config_input_byte(3))
        writer.WriteEndElement()

        writer.WriteEndElement()



        ' This closes the DataSet root after HART_DATA, HART_MESSAGE, TC_SENSOR, RTD_SENSOR and
        ' PROFILE.
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()
        ' This keeps the success path from running the handler and showing the failure message.
        Exit Sub
30:
        ' writer is Nothing when the failure happened before its constructor ran. When it did run,
        ' the target file has already been truncated, so only the part written so far remains
        ' after Close.
        If writer IsNot Nothing Then writer.Close()
        MessageBox.Show("Save did not work")
    End Sub

    ''' <summary>
    ''' Writes every field of VALNOTRA1700_CONFIG to XML, one element per field under CONFIG, to the
    ''' quick slot for filename_quick or a file the user picks. Cancelling the dialog writes nothing.
    ''' </summary>
    Public Sub Save_VALNOTRA1700_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim my_special_folder As New specialfolder
        Dim my_config_stream As String
        If quick = True Then
            my_config_stream = my_special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
            & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = "my_config.xml"
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                my_config_stream = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If
        ' The constructor creates or truncates the file, so a quick save replaces that model's
        ' slot.
        Dim writer As New Xml.XmlTextWriter(my_config_stream, System.Text.Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2
        ' Top-level order DATE, FILE, MODEL, CONFIG gives the table indexes get_VALNOTRA1700_xml reads.
        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        ' WriteElementString writes the start tag, the text and the end tag in one call. The time
        ' is in the current culture's format and is never read back.
        writer.WriteElementString("FILE_CREATED", Date.Now.ToString())
        writer.WriteEndElement()
        writer.WriteStartElement("FILE")
        writer.WriteElementString("NAME", my_config_stream)
        writer.WriteEndElement()
        writer.WriteStartElement("MODEL")
        ' TYPE holds filename_quick for dialog saves as well, and get_VALNOTRA1700_xml compares it
        ' with the model being loaded.
        writer.WriteElementString("TYPE", filename_quick)
        writer.WriteEndElement()
        writer.WriteStartElement("CONFIG")
        ' GetFields() returns the public fields of the structure, and each becomes a child of
        ' CONFIG named after its field. Adding a public field therefore adds an element
        ' automatically. A file without that element then fails to load, because the loader looks
        ' every field up by name.
        For Each f As Reflection.FieldInfo In GetType(USB_FTDI.VALNOTRA1700_CONFIG_DATA).GetFields()
            ' Each value is converted with InvariantCulture, so numbers always use '.' and read
            ' back the same way on any machine. For example, a field holding 3.5 is written as
            ' <Field>3.5</Field>.
            writer.WriteElementString(f.Name, Convert.ToString(f.GetValue(VALNOTRA1700_CONFIG), Globalization.CultureInfo.InvariantCulture))
        Next
        ' This closes CONFIG; the next call closes the DataSet root.
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()
    End Sub

    ''' <summary>
    ''' Reads a file written by Save_VALNOTRA1700_Xml back into VALNOTRA1700_CONFIG, but only when its
    ''' TYPE equals filename_quick. Cancelling the dialog changes nothing.
    ''' </summary>
    Public Sub get_VALNOTRA1700_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim my_special_folder As New specialfolder
        Dim ds As New DataSet
        Dim my_config_stream As String = ""
        If quick = True Then
            my_config_stream = my_special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) _
            & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' On a missing quick slot the method shows a message and returns, leaving
            ' VALNOTRA1700_CONFIG untouched.
            If System.IO.File.Exists(my_config_stream) = False Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = "My_config.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
                my_config_stream = Welcome.LoadFileDialog.FileName
                ' The path is recorded before the file is parsed, so it is kept even when the read
                ' later fails.
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Exit Sub
            End If
        End If
        ' A parse error, a missing table or column, or a value ChangeType cannot convert all jump
        ' to label 30.
        On Error GoTo 30
        Dim settings As New Xml.XmlReaderSettings
        settings.DtdProcessing = Xml.DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        ' With DTD processing prohibited, a file containing a DOCTYPE raises an exception and is
        ' reported as a failed read.
        Dim reader As Xml.XmlReader = Xml.XmlReader.Create(my_config_stream, settings)
        ds.ReadXml(reader)
        reader.Close()
        ' Tables: 0 DATE, 1 FILE, 2 MODEL, 3 CONFIG.
        If ds.Tables(2).Rows(0)("TYPE") <> filename_quick Then
            MessageBox.Show("Incorrect  file for this model")
            Exit Sub
        End If
        ' Held As ValueType: VB copies a boxed structure on each use of an Object variable, so SetValue would fill a copy.
        Dim config As ValueType = VALNOTRA1700_CONFIG
        ' Each field is read from the CONFIG column of the same name and converted to the field's
        ' type. For example, "3.5" becomes 3.5 for a Single field and "True" becomes True for a
        ' Boolean. Fields are set on the boxed copy, so an exception part-way leaves
        ' VALNOTRA1700_CONFIG unchanged.
        For Each f As Reflection.FieldInfo In GetType(USB_FTDI.VALNOTRA1700_CONFIG_DATA).GetFields()
            f.SetValue(config, Convert.ChangeType(ds.Tables(3).Rows(0)(f.Name).ToString(), f.FieldType, Globalization.CultureInfo.InvariantCulture))
        Next
        ' The boxed copy is unboxed and stored only after every field has converted, so an update
        ' happens either fully or not at all.
        VALNOTRA1700_CONFIG = CType(config, USB_FTDI.VALNOTRA1700_CONFIG_DATA)
        Exit Sub
30:
        ' reader is Nothing when XmlReader.Create itself failed, so the check avoids a second
        ' exception inside the handler.
        If reader IsNot Nothing Then reader.Close()
        MessageBox.Show("Read failed, memory may be empty")
    End Sub

End Module
