' Saves and loads one device configuration as an XML file, and strips unwanted characters from
' strings. The configuration lives in the shared TX_CONFIG arrays and strings.
' Save_VALNOTRA16xx_Xml writes a fixed set of sections in a fixed order. get_VALNOTRA16xx_xml
' reads the file into a DataSet and copies each section's single row back into TX_CONFIG by table
' position and column name. Both take the same quick flag and model string: quick mode uses one
' file per model under the common application data folder, and otherwise a dialog on the Welcome
' form picks the path and records it in config_apppath.
Imports System.Xml
Imports System.Globalization
Partial Module XML_file_Handler

    ''' <summary>
    ''' Removes control codes 0 to 7, 11, 12 and 14 to 31, keeping 8, tab (9), line feed (10) and
    ''' carriage return (13), with one Replace pass per code. It also removes whatever Chr yields
    ''' for 128 to 255. Removed characters leave no gap, so "A" &amp; Chr(1) &amp; "B" becomes "AB".
    ''' A Nothing argument throws on the first Replace.
    ''' </summary>
    Function CleanString(ByVal s As String) As String
        Dim tmp As String = s
        Dim idx As Integer
        For idx = 0 To 7
            tmp = tmp.Replace(Chr(idx), "")
        Next idx
        For idx = 11 To 12
            tmp = tmp.Replace(Chr(idx), "")
        Next idx
        For idx = 14 To 31
            tmp = tmp.Replace(Chr(idx), "")
        Next idx
        ' Chr maps codes above 127 through the system's ANSI code page, so the characters this
        ' loop strips depend on that code page.
        For idx = 128 To 255
            tmp = tmp.Replace(Chr(idx), "")
        Next idx
        Return tmp
    End Function
    ''' <summary>
    ''' Writes the current TX_CONFIG values. filename_quick is stored in MODEL/TYPE in both modes,
    ''' and the loader refuses a file whose TYPE differs from the string it is given.
    ''' </summary>
    Sub Save_VALNOTRA16xx_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Write an XML file.
        Dim filename As String
        Dim specialfolder As specialfolder = New specialfolder
        Dim timedate As DateTime = DateTime.Now
        ' Write the file using an XmlTextWriter.
        Dim xmlwriter As XmlTextWriter
        If (quick) Then
            ' Each model has one slot under the common application data folder, and saving again
            ' overwrites it. This routine catches no errors.
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
        Else
            Welcome.SaveFileDialog.Title = "Save File"
            ' FilterIndex is 1-based, so the value 2 set below selects the second of the two
            ' identical *.xml entries.
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = "my_config.xml"
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = Welcome.SaveFileDialog.FileName
                ' Only dialog saves update config_apppath; quick saves leave it as it was.
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Nothing is written when the dialog is cancelled.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' Creates the quick folder on first use; CreateDirectory does nothing when the directory
        ' already exists.
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(filename))
        ' Opening the writer creates or truncates the file, so any earlier file at this path is
        ' replaced from this point on.
        xmlwriter = New XmlTextWriter(filename, System.Text.Encoding.UTF8)
            ' Write the Xml declaration. The XmlTextWriter handles the encoding attribute.
            xmlwriter.WriteStartDocument(True)
            ' Tell XmlTextWriter to use indention when writing elements.
            xmlwriter.Formatting = Formatting.Indented
            ' Indent with two spaces for each new element.
            xmlwriter.Indentation = 2
            ' The loader finds each section by its table position, not by its name. DataSet
            ' inference makes one table per child of DataSet in the order written, so DATE is
            ' table 0, MODEL is table 2, INPUT_1_VALUES is table 3, and so on up to CJ_D_1 at
            ' table 14. Adding, dropping or reordering sections here breaks get_VALNOTRA16xx_xml.
            xmlwriter.WriteStartElement("DataSet")
            xmlwriter.WriteStartElement("DATE")
            xmlwriter.WriteStartElement("FILE_CREATED")
            ' WriteString takes a string, so the DateTime is converted implicitly in the current
            ' culture's format. The loader uses this table only for its row count.
            xmlwriter.WriteString(timedate)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("FILE")
            xmlwriter.WriteStartElement("NAME")
            ' The full path is kept for information only; the loader never reads table 1.
            xmlwriter.WriteString(filename)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("MODEL")
            xmlwriter.WriteStartElement("TYPE")
            ' The loader compares this with its own filename_quick argument before copying
            ' anything.
            xmlwriter.WriteString(filename_quick)
            xmlwriter.WriteEndElement()
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("INPUT_1_VALUES")
            xmlwriter.WriteStartElement("SIGNAL_LOW")
            ' WriteValue formats numbers in XML Schema form regardless of the current culture,
            ' which matches the InvariantCulture parsing on load.
            xmlwriter.WriteValue(TX_CONFIG.config_input_float(0))
            xmlwriter.WriteEndElement()
        xmlwriter.WriteStartElement("SIGNAL_HIGH")
        xmlwriter.WriteValue(TX_CONFIG.config_input_float(1))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("PROCESS_LOW")
            xmlwriter.WriteValue(TX_CONFIG.config_input_float(2))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("PROCESS_HIGH")
            xmlwriter.WriteValue(TX_CONFIG.config_input_float(3))
            xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()
        xmlwriter.WriteStartElement("INPUT_1_BYTES")
            xmlwriter.WriteStartElement("LIN_TYPE")
        ' Stored as plain numbers; the loader reads them back with CInt.
        xmlwriter.WriteValue(TX_CONFIG.config_input_byte(0))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("LIN_ORDER")
        xmlwriter.WriteValue(TX_CONFIG.config_input_byte(1))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("LIN_SEGMENTS")
        xmlwriter.WriteValue(TX_CONFIG.config_input_byte(2))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("LIN_INPUT_TYPE")
        xmlwriter.WriteValue(TX_CONFIG.config_input_byte(3))
            xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()
        ' Eight output values are written in array order 0 to 7. The loader finds each one by
        ' element name, so their order inside the section is free.
        xmlwriter.WriteStartElement("OUTPUT_1_VALUES")
            xmlwriter.WriteStartElement("PROCESS_LOW")
            xmlwriter.WriteValue(TX_CONFIG.config_output_floats(0))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("PROCESS_HIGH")
        xmlwriter.WriteValue(TX_CONFIG.config_output_floats(1))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("ERROR_SIGNAL")
        xmlwriter.WriteValue(TX_CONFIG.config_output_floats(2))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("OFFSET")
        xmlwriter.WriteValue(TX_CONFIG.config_output_floats(3))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("SIGNAL_LOW")
        xmlwriter.WriteValue(TX_CONFIG.config_output_floats(4))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("SIGNAL_HIGH")
        xmlwriter.WriteValue(TX_CONFIG.config_output_floats(5))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("SPARE_1")
        xmlwriter.WriteValue(TX_CONFIG.config_output_floats(6))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("SPARE_2")
        xmlwriter.WriteValue(TX_CONFIG.config_output_floats(7))
            xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()
        xmlwriter.WriteStartElement("OUTPUT_1_BYTES")
            xmlwriter.WriteStartElement("SIGNAL_TYPE")
        xmlwriter.WriteValue(TX_CONFIG.config_output_int(0))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("SIGNAL_SOURCE")
        xmlwriter.WriteValue(TX_CONFIG.config_output_int(1))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("FILTER_TC")
        xmlwriter.WriteValue(TX_CONFIG.config_output_int(2))
            xmlwriter.WriteEndElement()
            xmlwriter.WriteStartElement("MATHS")
        xmlwriter.WriteValue(TX_CONFIG.config_output_int(3))
            xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()
        xmlwriter.WriteStartElement("UNITS_1")
            xmlwriter.WriteStartElement("NAME")
            ' WriteString escapes markup characters such as < and &, so they are stored as text
            ' rather than breaking the file.
            xmlwriter.WriteString(TX_CONFIG.units)
            xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()
        xmlwriter.WriteStartElement("TAG_1")
            xmlwriter.WriteStartElement("NAME")
            xmlwriter.WriteString(TX_CONFIG.tag_number)
            xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()
        xmlwriter.WriteStartElement("TITLE_1")
            xmlwriter.WriteStartElement("NAME")
            xmlwriter.WriteString(TX_CONFIG.title)
            xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()
        Dim z As Byte
        ' element_no is a Decimal, so "C" & element_no gives names such as C44, and it indexes fp
        ' through implicit conversion.
        Dim element_no As Decimal
        Dim coefficient As Decimal
        xmlwriter.WriteStartElement("COEFFICIENTS_1")
        ' Coefficients are written in descending order. z = 0 gives element_no = 44, so C44 is written from
        ' fp(43); z = 43 gives C1 from fp(0). Loading looks them up by name, so the order within
        ' the section does not matter.
        For z = 0 To 43
            element_no = 44 - z
            coefficient = TX_CONFIG.fp(element_no - 1)
            xmlwriter.WriteStartElement("C" & element_no)
            xmlwriter.WriteValue(coefficient)
            xmlwriter.WriteEndElement()
        Next
        xmlwriter.WriteEndElement()

        xmlwriter.WriteStartElement("CJ_A_1")
        xmlwriter.WriteStartElement("VALUE")
        ' fp(44) to fp(47) follow the 44 coefficients, and each goes in its own single-value
        ' section, which become tables 11 to 14 on load.
        xmlwriter.WriteValue(TX_CONFIG.fp(44))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()

        xmlwriter.WriteStartElement("CJ_B_1")
        xmlwriter.WriteStartElement("VALUE")
        xmlwriter.WriteValue(TX_CONFIG.fp(45))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()

        xmlwriter.WriteStartElement("CJ_C_1")
        xmlwriter.WriteStartElement("VALUE")
        xmlwriter.WriteValue(TX_CONFIG.fp(46))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()

        xmlwriter.WriteStartElement("CJ_D_1")
        xmlwriter.WriteStartElement("VALUE")
        xmlwriter.WriteValue(TX_CONFIG.fp(47))
        xmlwriter.WriteEndElement()
        xmlwriter.WriteEndElement()

        ' Closes the DataSet root. WriteEndDocument would also close any elements left open.
        xmlwriter.WriteEndElement()
        xmlwriter.WriteEndDocument()
        ' Close flushes the buffered output and releases the file.
        xmlwriter.Close()

    End Sub
    ''' <summary>
    ''' Loads a file written by Save_VALNOTRA16xx_Xml into TX_CONFIG. A missing quick file, a
    ''' cancelled dialog or a model mismatch each leave TX_CONFIG unchanged.
    ''' </summary>
    Sub get_VALNOTRA16xx_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Every runtime error below goes to L0, including a missing table, a missing column or a
        ' bad number. Fields already copied before the error keep their new values.
        On Error GoTo L0
        Dim filename As String
        Dim row As Integer
        Dim i As Byte
        Dim specialfolder As specialfolder = New specialfolder
        Dim dataSet As DataSet = New DataSet()

        filename = ""
        If quick Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
            ' Checked up front so an empty slot gets its own message instead of the generic
            ' read-failure message.
            If System.IO.File.Exists(filename) = False Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = "My_config.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling returns without a message, unlike the save dialog.
                Exit Sub
            End If
        End If
        Dim readerSettings As XmlReaderSettings = New XmlReaderSettings()
        ' With DTDs prohibited, a file containing a DOCTYPE raises an error when read and goes to
        ' L0. With no resolver set, no external resource is fetched.
        readerSettings.DtdProcessing = DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Dim reader As XmlReader = XmlReader.Create(filename, readerSettings)
        ' The file carries no schema, so ReadXml infers one. Each section under DataSet becomes a
        ' table, and each leaf element becomes a string column, which is why every value is
        ' converted below.
        dataSet.ReadXml(reader)
        reader.Close()
        ' One row index is used across all tables. That works because a file written by
        ' Save_VALNOTRA16xx_Xml has exactly one row in every table. Rows are counted from table 0, the
        ' DATE section.
        If dataSet.Tables.Count > 0 Then
            For row = 0 To dataSet.Tables(0).Rows.Count - 1 Step 1
                ' Only a file whose TYPE equals filename_quick is loaded. A quick file saved for
                ' model "X" passes when "X" is passed here. Any other TYPE only shows the message.
                If dataSet.Tables(2).Rows(row)("TYPE") = filename_quick Then
                    ' Cells hold text such as "1.5". InvariantCulture reads the dot as the decimal
                    ' separator whatever the regional settings, matching how the writer formatted
                    ' the value.
                    TX_CONFIG.config_input_float(0) = Convert.ToDecimal(dataSet.Tables(3).Rows(row)("SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_float(1) = Convert.ToDecimal(dataSet.Tables(3).Rows(row)("SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_float(2) = Convert.ToDecimal(dataSet.Tables(3).Rows(row)("PROCESS_LOW"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_float(3) = Convert.ToDecimal(dataSet.Tables(3).Rows(row)("PROCESS_HIGH"), CultureInfo.InvariantCulture)
                    ' CInt parses the text through the current culture and rounds; whole numbers
                    ' such as "3", as the writer stores them, load unchanged.
                    TX_CONFIG.config_input_byte(0) = CInt(dataSet.Tables(4).Rows(row)("LIN_TYPE"))
                    TX_CONFIG.config_input_byte(1) = CInt(dataSet.Tables(4).Rows(row)("LIN_ORDER"))
                    TX_CONFIG.config_input_byte(2) = CInt(dataSet.Tables(4).Rows(row)("LIN_SEGMENTS"))
                    TX_CONFIG.config_input_byte(3) = CInt(dataSet.Tables(4).Rows(row)("LIN_INPUT_TYPE"))
                    TX_CONFIG.config_output_floats(0) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("PROCESS_LOW"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_floats(1) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("PROCESS_HIGH"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_floats(2) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("ERROR_SIGNAL"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_floats(3) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("OFFSET"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_floats(4) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_floats(5) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_floats(6) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("SPARE_1"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_floats(7) = Convert.ToDecimal(dataSet.Tables(5).Rows(row)("SPARE_2"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_output_int(0) = CInt(dataSet.Tables(6).Rows(row)("SIGNAL_TYPE"))
                    TX_CONFIG.config_output_int(1) = CInt(dataSet.Tables(6).Rows(row)("SIGNAL_SOURCE"))
                    TX_CONFIG.config_output_int(2) = CInt(dataSet.Tables(6).Rows(row)("FILTER_TC"))
                    TX_CONFIG.config_output_int(3) = CInt(dataSet.Tables(6).Rows(row)("MATHS"))
                    ' Tables 7 to 9 each have one NAME column, so only the table index decides
                    ' whether units, tag or title is read.
                    TX_CONFIG.units = CStr(dataSet.Tables(7).Rows(row)("NAME"))
                    TX_CONFIG.tag_number = CStr(dataSet.Tables(8).Rows(row)("NAME"))
                    TX_CONFIG.title = CStr(dataSet.Tables(9).Rows(row)("NAME"))

                    ' With i as a Byte, the names run from C1 to C44. C1 fills fp(0) and C44 fills
                    ' fp(43), the inverse of the save loop.
                    For i = 1 To 44
                        TX_CONFIG.fp(i - 1) = Convert.ToDecimal(dataSet.Tables(10).Rows(row)("C" & i), CultureInfo.InvariantCulture)
                    Next i
                    ' Tables 11 to 14 are CJ_A_1 to CJ_D_1, and they fill fp(44) to fp(47).
                    TX_CONFIG.fp(44) = Convert.ToDecimal(dataSet.Tables(11).Rows(row)("VALUE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.fp(45) = Convert.ToDecimal(dataSet.Tables(12).Rows(row)("VALUE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.fp(46) = Convert.ToDecimal(dataSet.Tables(13).Rows(row)("VALUE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.fp(47) = Convert.ToDecimal(dataSet.Tables(14).Rows(row)("VALUE"), CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next row
        End If
        ' Keeps the normal path from running into the error handler.
        Exit Sub
L0:
        ' reader is still Nothing if the failure came before XmlReader.Create returned, so it is
        ' closed only when it was opened.
        If reader IsNot Nothing Then reader.Close()
        MessageBox.Show("Read failed, memory may be empty")
    End Sub
End Module
