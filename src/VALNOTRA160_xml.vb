' Saves and restores the configuration held in the shared DATA_VALNOTRA160 as an XML file made of
' named sections. Save_VALNOTRA160_Xml writes one section for each group of values, with one child
' element for each array slot. get_VALNOTRA160_xml reads the file back with DataSet.ReadXml and
' copies the columns into the same slots, finding each section by its table index. Both routines
' use either a fixed quick file named after filename_quick or a path picked in one of Welcome's
' dialogs. Both keep the picked path in config_apppath, so the next dialog of either kind starts
' there. Errors are caught by On Error handlers, which show a message box and do not propagate.
Imports System
Imports System.Data
Imports System.Xml
Imports System.IO
Imports System.Convert
Imports System.Text
Imports Microsoft.Win32

''' <summary>
''' The module holds no state of its own. Both routines work on the shared DATA_VALNOTRA160,
''' config_apppath and Supplier_Name.
''' </summary>
Module VALNOTRA160_xml

    ''' <summary>
    ''' Loads one saved configuration into DATA_VALNOTRA160, either from the per-model quick file or from
    ''' a file picked in a dialog. filename_quick is both the quick file's base name and the model
    ''' name that the file's TYPE must match, so it has to be the same value that Save_VALNOTRA160_Xml
    ''' was given.
    ''' </summary>
    Public Sub get_VALNOTRA160_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' Any failure after this point jumps to Read_Error, such as a missing table or column, or
        ' a value Convert.ToDecimal cannot parse. Fields already copied before the failure keep
        ' their new values, so a bad file can leave DATA_VALNOTRA160 partly loaded.
        On Error GoTo Read_Error
        Dim myData As DataSet
        Dim row As Integer
        Dim filePath As String
        Dim SP As New specialfolder


        ' Starts as an empty DataSet with no schema, so ReadXml below infers every table and
        ' column from the file itself.
        myData = New DataSet
        ' The quick path has the form <common application data>\<Supplier_Name>\USB Speed Link
        ' Data\USB_Link\quick\<filename_quick>.xml. For example, filename_quick "A1" ends in
        ' ...\quick\A1.xml.
        filePath = SP.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        'read config directly 
        If quick = True Then
            ' This is the same path that Save_VALNOTRA160_Xml builds in quick mode. A quick save
            ' followed by a quick load with the same filename_quick therefore reads back the file
            ' just written.
            filePath = SP.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' A missing quick file returns here with DATA_VALNOTRA160 untouched.
            If File.Exists(filePath) Then
            Else
                ' Reached only in quick mode. The dialog path needs no such check, because the
                ' Open dialog lets the user pick only existing files by default.
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else

            'READ FROM A SELECTED FILE
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' Opens the dialog at the last file either routine used. The value is shared with the
            ' Save dialog through config_apppath.
            Welcome.LoadFileDialog.FileName = config_apppath
            ' The filter has two entries, and FilterIndex counts from 1. The value 2 below
            ' therefore selects the second entry, which shows the same *.xml files.
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            ' Puts the process's current directory back after the dialog closes. Relative paths
            ' used elsewhere are not redirected to wherever the user browsed.
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                filePath = Welcome.LoadFileDialog.FileName
                ' Remembers the chosen file, so the next Open or Save dialog starts from it.
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling the dialog returns silently with DATA_VALNOTRA160 unchanged.
                Exit Sub
            End If

        End If

        ' ReadXml infers one table per section element, numbered in the order the sections appear
        ' in the file. Every Tables(n) index below depends on the section order Save_VALNOTRA160_Xml
        ' writes. Adding, removing or reordering a section there shifts these indexes. Inferred
        ' columns hold text, so each value below is converted on assignment.
        myData.ReadXml(filePath)

        ' A file that yields no tables copies nothing and ends without any message.
        If myData.Tables.Count > 0 Then

            ' The loop count comes from table 0, the DATE section. A file written by
            ' Save_VALNOTRA160_Xml has one DATE element, so the loop makes exactly one pass with
            ' row = 0. Every other table is indexed by the same row, so each must have at least as
            ' many rows as DATE. Otherwise the row lookup fails and control jumps to Read_Error.
            For row = 0 To myData.Tables(0).Rows.Count - 1 Step 1

                ' Table 2 is the MODEL section, the third section written. Its TYPE holds the
                ' filename_quick given at save time. The comparison is late-bound between the
                ' cell's Object value and the String parameter.
                If myData.Tables(2).Rows(row).Item("TYPE") = filename_quick Then
                Else

                    ' On a mismatch the routine leaves before any field is copied on the first
                    ' pass. A file saved for another model leaves DATA_VALNOTRA160 unchanged.
                    MessageBox.Show("Incorrect  file for this model")
                    Exit Sub

                End If

                'downloads the CH1 config


                DATA_VALNOTRA160.CH1_Source(0) = myData.Tables(3).Rows(row).Item("LK_A")
                ' Table 3 is CH1_SOURCE. Source, signal type and error values are assigned without
                ' explicit conversion, so Visual Basic's implicit rules for each array's element
                ' type apply. Text that cannot be converted raises an error and jumps to
                ' Read_Error, with the earlier fields already overwritten.
                DATA_VALNOTRA160.CH1_Source(1) = myData.Tables(3).Rows(row).Item("LK_B")
                DATA_VALNOTRA160.CH1_Source(2) = myData.Tables(3).Rows(row).Item("LK_C")
                DATA_VALNOTRA160.CH1_Source(3) = myData.Tables(3).Rows(row).Item("LK_D")

                ' Table 4 is CH1_SIGNAL_OUT, whose columns are the LK_x_signal_type elements.
                DATA_VALNOTRA160.CH1_signal(0) = myData.Tables(4).Rows(row).Item("LK_A_signal_type")
                DATA_VALNOTRA160.CH1_signal(1) = myData.Tables(4).Rows(row).Item("LK_B_signal_type")
                DATA_VALNOTRA160.CH1_signal(2) = myData.Tables(4).Rows(row).Item("LK_C_signal_type")
                DATA_VALNOTRA160.CH1_signal(3) = myData.Tables(4).Rows(row).Item("LK_D_signal_type")

                ' Table 5 is CH1_SIGNAL_ERROR. For CH1 the columns are named LK_x_error, unlike
                ' CH2, which uses LK_x_signal_error. Each name must match the element name Save
                ' writes for that channel.
                DATA_VALNOTRA160.CH1_Error_Signal(0) = myData.Tables(5).Rows(row).Item("LK_A_error")
                DATA_VALNOTRA160.CH1_Error_Signal(1) = myData.Tables(5).Rows(row).Item("LK_B_error")
                DATA_VALNOTRA160.CH1_Error_Signal(2) = myData.Tables(5).Rows(row).Item("LK_C_error")
                DATA_VALNOTRA160.CH1_Error_Signal(3) = myData.Tables(5).Rows(row).Item("LK_D_error")

                ' Table 6 is CH1_LOW_RANGES. InvariantCulture parses a period as the decimal
                ' separator whatever the PC's regional settings are. For example, "2.5" reads as
                ' 2.5 even where the local separator is a comma. This matches WriteValue, which
                ' writes numbers in culture-independent XML Schema form.
                DATA_VALNOTRA160.CH1_low_Range(0) = Convert.ToDecimal(myData.Tables(6).Rows(row).Item("LK_A_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_low_Range(1) = Convert.ToDecimal(myData.Tables(6).Rows(row).Item("LK_B_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_low_Range(2) = Convert.ToDecimal(myData.Tables(6).Rows(row).Item("LK_C_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_low_Range(3) = Convert.ToDecimal(myData.Tables(6).Rows(row).Item("LK_D_low"), System.Globalization.CultureInfo.InvariantCulture)

                ' Table 7 is CH1_HIGH_RANGES, converted the same way as the low ranges.
                DATA_VALNOTRA160.CH1_High_Range(0) = Convert.ToDecimal(myData.Tables(7).Rows(row).Item("LK_A_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_High_Range(1) = Convert.ToDecimal(myData.Tables(7).Rows(row).Item("LK_B_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_High_Range(2) = Convert.ToDecimal(myData.Tables(7).Rows(row).Item("LK_C_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_High_Range(3) = Convert.ToDecimal(myData.Tables(7).Rows(row).Item("LK_D_high"), System.Globalization.CultureInfo.InvariantCulture)

                ' Table 8 is CH1_LOW_SIGNALS.
                DATA_VALNOTRA160.CH1_low_Signal(0) = Convert.ToDecimal(myData.Tables(8).Rows(row).Item("LK_A_signal_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_low_Signal(1) = Convert.ToDecimal(myData.Tables(8).Rows(row).Item("LK_B_signal_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_low_Signal(2) = Convert.ToDecimal(myData.Tables(8).Rows(row).Item("LK_C_signal_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_low_Signal(3) = Convert.ToDecimal(myData.Tables(8).Rows(row).Item("LK_D_signal_low"), System.Globalization.CultureInfo.InvariantCulture)

                ' Table 9 is CH1_HIGH_SIGNALS, the last CH1 section. The CH2 sections follow at
                ' indexes 10 to 16, in the same order.
                DATA_VALNOTRA160.CH1_High_Signal(0) = Convert.ToDecimal(myData.Tables(9).Rows(row).Item("LK_A_signal_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_High_Signal(1) = Convert.ToDecimal(myData.Tables(9).Rows(row).Item("LK_B_signal_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_High_Signal(2) = Convert.ToDecimal(myData.Tables(9).Rows(row).Item("LK_C_signal_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH1_High_Signal(3) = Convert.ToDecimal(myData.Tables(9).Rows(row).Item("LK_D_signal_high"), System.Globalization.CultureInfo.InvariantCulture)

                'downloads the CH2 config


                DATA_VALNOTRA160.CH2_Source(0) = myData.Tables(10).Rows(row).Item("LK_A")
                ' Table 10 is CH2_SOURCE. Its column names repeat CH1's, but ReadXml keeps the two
                ' sections apart because they have different parent elements.
                DATA_VALNOTRA160.CH2_Source(1) = myData.Tables(10).Rows(row).Item("LK_B")
                DATA_VALNOTRA160.CH2_Source(2) = myData.Tables(10).Rows(row).Item("LK_C")
                DATA_VALNOTRA160.CH2_Source(3) = myData.Tables(10).Rows(row).Item("LK_D")

                ' Table 11 is CH2_SIGNAL_OUT.
                DATA_VALNOTRA160.CH2_signal(0) = myData.Tables(11).Rows(row).Item("LK_A_signal_type")
                DATA_VALNOTRA160.CH2_signal(1) = myData.Tables(11).Rows(row).Item("LK_B_signal_type")
                DATA_VALNOTRA160.CH2_signal(2) = myData.Tables(11).Rows(row).Item("LK_C_signal_type")
                DATA_VALNOTRA160.CH2_signal(3) = myData.Tables(11).Rows(row).Item("LK_D_signal_type")

                ' Table 12 is CH2_SIGNAL_ERROR, read with the LK_x_signal_error names that Save
                ' writes for CH2 only.
                DATA_VALNOTRA160.CH2_Error_Signal(0) = myData.Tables(12).Rows(row).Item("LK_A_signal_error")
                DATA_VALNOTRA160.CH2_Error_Signal(1) = myData.Tables(12).Rows(row).Item("LK_B_signal_error")
                DATA_VALNOTRA160.CH2_Error_Signal(2) = myData.Tables(12).Rows(row).Item("LK_C_signal_error")
                DATA_VALNOTRA160.CH2_Error_Signal(3) = myData.Tables(12).Rows(row).Item("LK_D_signal_error")

                ' Table 13 is CH2_LOW_RANGES, parsed with the invariant culture like the CH1
                ' ranges.
                DATA_VALNOTRA160.CH2_low_Range(0) = Convert.ToDecimal(myData.Tables(13).Rows(row).Item("LK_A_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_low_Range(1) = Convert.ToDecimal(myData.Tables(13).Rows(row).Item("LK_B_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_low_Range(2) = Convert.ToDecimal(myData.Tables(13).Rows(row).Item("LK_C_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_low_Range(3) = Convert.ToDecimal(myData.Tables(13).Rows(row).Item("LK_D_low"), System.Globalization.CultureInfo.InvariantCulture)

                ' Table 14 is CH2_HIGH_RANGES.
                DATA_VALNOTRA160.CH2_High_Range(0) = Convert.ToDecimal(myData.Tables(14).Rows(row).Item("LK_A_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_High_Range(1) = Convert.ToDecimal(myData.Tables(14).Rows(row).Item("LK_B_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_High_Range(2) = Convert.ToDecimal(myData.Tables(14).Rows(row).Item("LK_C_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_High_Range(3) = Convert.ToDecimal(myData.Tables(14).Rows(row).Item("LK_D_high"), System.Globalization.CultureInfo.InvariantCulture)

                ' Table 15 is CH2_LOW_SIGNALS.
                DATA_VALNOTRA160.CH2_low_Signal(0) = Convert.ToDecimal(myData.Tables(15).Rows(row).Item("LK_A_signal_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_low_Signal(1) = Convert.ToDecimal(myData.Tables(15).Rows(row).Item("LK_B_signal_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_low_Signal(2) = Convert.ToDecimal(myData.Tables(15).Rows(row).Item("LK_C_signal_low"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_low_Signal(3) = Convert.ToDecimal(myData.Tables(15).Rows(row).Item("LK_D_signal_low"), System.Globalization.CultureInfo.InvariantCulture)

                ' Table 16 is CH2_HIGH_SIGNALS.
                DATA_VALNOTRA160.CH2_High_Signal(0) = Convert.ToDecimal(myData.Tables(16).Rows(row).Item("LK_A_signal_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_High_Signal(1) = Convert.ToDecimal(myData.Tables(16).Rows(row).Item("LK_B_signal_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_High_Signal(2) = Convert.ToDecimal(myData.Tables(16).Rows(row).Item("LK_C_signal_high"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.CH2_High_Signal(3) = Convert.ToDecimal(myData.Tables(16).Rows(row).Item("LK_D_signal_high"), System.Globalization.CultureInfo.InvariantCulture)

                'read in the modbus

                DATA_VALNOTRA160.modbus_ints(0) = myData.Tables(17).Rows(row).Item("ADDRESS")
                ' Table 17 is COMMS_BYTES. Its eight columns fill modbus_ints slots 0 to 7, in the
                ' order Save writes them.
                DATA_VALNOTRA160.modbus_ints(1) = myData.Tables(17).Rows(row).Item("BAUD_RATE")
                DATA_VALNOTRA160.modbus_ints(2) = myData.Tables(17).Rows(row).Item("PARITY")
                DATA_VALNOTRA160.modbus_ints(3) = myData.Tables(17).Rows(row).Item("STOP_BIT")

                DATA_VALNOTRA160.modbus_ints(4) = myData.Tables(17).Rows(row).Item("COMMS_1")
                DATA_VALNOTRA160.modbus_ints(5) = myData.Tables(17).Rows(row).Item("COMMS_2")
                DATA_VALNOTRA160.modbus_ints(6) = myData.Tables(17).Rows(row).Item("COMMS_3")
                DATA_VALNOTRA160.modbus_ints(7) = myData.Tables(17).Rows(row).Item("COMMS_4")

                ' Table 18 is BYTES. Its SPARE_1 and SPARE_2 columns are separate from the FLOATS
                ' columns of the same names, because the two sections become different tables.
                DATA_VALNOTRA160.config_ints(0) = myData.Tables(18).Rows(row).Item("SIGNAL_TYPE")
                DATA_VALNOTRA160.config_ints(1) = myData.Tables(18).Rows(row).Item("SIGNAL_SOURCE")
                DATA_VALNOTRA160.config_ints(2) = myData.Tables(18).Rows(row).Item("FILTER_TC")
                DATA_VALNOTRA160.config_ints(3) = myData.Tables(18).Rows(row).Item("MATHS")
                DATA_VALNOTRA160.config_ints(4) = myData.Tables(18).Rows(row).Item("OUTPUT_RISE")
                DATA_VALNOTRA160.config_ints(5) = myData.Tables(18).Rows(row).Item("OUTPUT_FALL")
                DATA_VALNOTRA160.config_ints(6) = myData.Tables(18).Rows(row).Item("SPARE_1")
                DATA_VALNOTRA160.config_ints(7) = myData.Tables(18).Rows(row).Item("SPARE_2")

                ' Table 19 is FLOATS. Its eight numeric columns fill input_config_floats slots 0
                ' to 7.
                DATA_VALNOTRA160.input_config_floats(0) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("RH_OFFSET"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.input_config_floats(1) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("RH_SPAN"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.input_config_floats(2) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("TEMP_OFFSET"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.input_config_floats(3) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("TEMP_SPAN"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.input_config_floats(4) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("SPARE_1"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.input_config_floats(5) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("SPARE_2"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.input_config_floats(6) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("SPARE_3"), System.Globalization.CultureInfo.InvariantCulture)
                DATA_VALNOTRA160.input_config_floats(7) = Convert.ToDecimal(myData.Tables(19).Rows(row).Item("SPARE_4"), System.Globalization.CultureInfo.InvariantCulture)

                ' SERIAL_NUMBER is read from table 19 because Save writes it inside the FLOATS
                ' section.
                DATA_VALNOTRA160.Tag = myData.Tables(19).Rows(row).Item("SERIAL_NUMBER")

            Next row

        End If

        ' Keeps the normal path from falling through into the error message below.
        Exit Sub

Read_Error:
        ' Shown for any failure after the handler is armed: an unreadable file, a missing table or
        ' column, or a value that cannot be converted.
        MessageBox.Show("Read failed, memory may be empty")
        Exit Sub

    End Sub

  ''' <summary>
  ''' Writes all of DATA_VALNOTRA160 as one XML file, either to the per-model quick file or to a file
  ''' picked in a dialog. The section order below fixes the table indexes that get_VALNOTRA160_xml relies
  ''' on, so both must change together.
  ''' </summary>
  Public Sub Save_VALNOTRA160_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' Any failure jumps to Save_Error, which closes the writer if it was created.
        On Error GoTo Save_Error
        Dim filePath As String
        Dim myDate As Date
        Dim SP As New specialfolder

        ' Captured once, before any dialog is shown. The file's creation time is when the save
        ' started, not when the user confirmed the dialog.
        myDate = Date.Now
        Dim xmlDoc As New XmlDocument
        ' Both branches below replace this value before the writer opens the file.
        filePath = "default"


        ' This path matches the one get_VALNOTRA160_xml checks in quick mode. It has no dialog and
        ' no overwrite prompt, so a quick save replaces any earlier quick file for the same
        ' filename_quick.
        If quick = True Then

            'save config directly
            filePath = SP.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"


        Else

            'reading from the dialog
            Welcome.SaveFileDialog.Title = "Save File"
            ' Same two-entry filter as the Open dialog. FilterIndex 2 selects the second entry.
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' Starts the dialog at the last file used by either routine.
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                filePath = Welcome.SaveFileDialog.FileName
                ' Stored so the next Open or Save dialog starts at this file.
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                ' Leaves before any writer exists, so no file is created or touched.
                Return
            End If

        End If

        Dim xmlout As XmlTextWriter
        ' Creates the file at filePath, or overwrites it. If the file cannot be opened, control
        ' jumps to Save_Error while xmlout is still Nothing, which is why the handler checks it.
        xmlout = New XmlTextWriter(filePath, Encoding.UTF8)

        ' Writes the XML declaration with standalone="yes" before the root element.
        xmlout.WriteStartDocument(True)
        xmlout.Formatting = Formatting.Indented
        xmlout.Indentation = 2

        'Write the Root Node
        xmlout.WriteStartElement("DataSet")

        ' DATE becomes table 0 on load. Its single row sets the loader's loop to one pass.
        xmlout.WriteStartElement("DATE")

        xmlout.WriteStartElement("FILE_CREATED")
        ' The Date is turned into text by Visual Basic's implicit conversion, so its format
        ' follows the machine's regional settings. The loader never parses this value.
        xmlout.WriteString(myDate)
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()

        'File name 
        xmlout.WriteStartElement("FILE")

        xmlout.WriteStartElement("NAME")
        ' The full path is recorded for reference only. get_VALNOTRA160_xml does not read it back.
        xmlout.WriteString(filePath)
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()

        ' Write Model to the file filename_quick
        xmlout.WriteStartElement("MODEL")

        ' MODEL/TYPE becomes table 2. On load it must equal filename_quick, or the loader copies
        ' nothing.
        xmlout.WriteStartElement("TYPE")
        xmlout.WriteString(filename_quick)
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()

        'write CH1 config 

        xmlout.WriteStartElement("CH1_SOURCE")

        xmlout.WriteStartElement("LK_A")
        ' WriteValue formats according to the value's runtime type, in culture-independent XML
        ' Schema form. This keeps the loader's InvariantCulture parsing valid on any machine.
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Source(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Source(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Source(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Source(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()

        '___________________________
        xmlout.WriteStartElement("CH1_SIGNAL_OUT")

        ' The CH1_SIGNAL_OUT section, table 4 on load.
        xmlout.WriteStartElement("LK_A_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '______________________

        xmlout.WriteStartElement("CH1_SIGNAL_ERROR")

        ' CH1 uses the LK_x_error names here, and the loader reads these exact names for CH1.
        xmlout.WriteStartElement("LK_A_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Error_Signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Error_Signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Error_Signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_Error_Signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH1_LOW_RANGES")

        xmlout.WriteStartElement("LK_A_low")
        ' The CH1_LOW_RANGES section, table 6 on load. The loader reads these values back with
        ' Convert.ToDecimal.
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Range(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Range(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Range(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Range(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH1_HIGH_RANGES")

        xmlout.WriteStartElement("LK_A_high")
        ' The CH1_HIGH_RANGES section, table 7 on load.
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Range(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Range(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Range(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Range(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH1_LOW_SIGNALS")

        xmlout.WriteStartElement("LK_A_signal_low")
        ' The CH1_LOW_SIGNALS section, table 8 on load.
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_signal_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_signal_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_signal_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_low_Signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH1_HIGH_SIGNALS")

        xmlout.WriteStartElement("LK_A_signal_high")
        ' The CH1_HIGH_SIGNALS section, table 9 on load.
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_signal_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_signal_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_signal_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH1_High_Signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()

        'write CH2 config 

        xmlout.WriteStartElement("CH2_SOURCE")

        xmlout.WriteStartElement("LK_A")
        ' CH2_SOURCE starts the CH2 sections at table 10. They mirror CH1's seven sections in the
        ' same order.
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Source(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Source(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Source(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Source(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()

        '___________________________
        xmlout.WriteStartElement("CH2_SIGNAL_OUT")

        xmlout.WriteStartElement("LK_A_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_signal_type")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '______________________

        xmlout.WriteStartElement("CH2_SIGNAL_ERROR")

        ' CH2's error elements are named LK_x_signal_error, unlike CH1's LK_x_error. Renaming
        ' either set requires the same change in the loader.
        xmlout.WriteStartElement("LK_A_signal_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Error_Signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_signal_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Error_Signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_signal_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Error_Signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_signal_error")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_Error_Signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH2_LOW_RANGES")

        xmlout.WriteStartElement("LK_A_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Range(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Range(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Range(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Range(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH2_HIGH_RANGES")

        xmlout.WriteStartElement("LK_A_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Range(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Range(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Range(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Range(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH2_LOW_SIGNALS")

        xmlout.WriteStartElement("LK_A_signal_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_signal_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_signal_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_signal_low")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_low_Signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        '___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________'___________________
        xmlout.WriteStartElement("CH2_HIGH_SIGNALS")

        xmlout.WriteStartElement("LK_A_signal_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Signal(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_B_signal_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Signal(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_C_signal_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Signal(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("LK_D_signal_high")
        xmlout.WriteValue(DATA_VALNOTRA160.CH2_High_Signal(3))
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()


        ' write modbus comms
        xmlout.WriteStartElement("COMMS_BYTES")

        ' The COMMS_BYTES section, table 17 on load. It writes modbus_ints slots 0 to 7 in index
        ' order.
        xmlout.WriteStartElement("ADDRESS")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("BAUD_RATE")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("PARITY")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("STOP_BIT")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(3))
        xmlout.WriteEndElement()

        xmlout.WriteStartElement("COMMS_1")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(4))
        xmlout.WriteEndElement()

        xmlout.WriteStartElement("COMMS_2")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(5))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("COMMS_3")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(6))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("COMMS_4")
        xmlout.WriteValue(DATA_VALNOTRA160.modbus_ints(7))
        xmlout.WriteEndElement()
        xmlout.WriteEndElement()

        ' config
        xmlout.WriteStartElement("BYTES")

        ' The BYTES section, table 18 on load. It writes config_ints slots 0 to 7 in index order.
        xmlout.WriteStartElement("SIGNAL_TYPE")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("SIGNAL_SOURCE")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("FILTER_TC")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("MATHS")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(3))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("OUTPUT_RISE")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(4))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("OUTPUT_FALL")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(5))
        xmlout.WriteEndElement()
        ' SPARE_1 and SPARE_2 appear again under FLOATS. They have different parent sections, so
        ' on load they end up in separate tables and do not clash.
        xmlout.WriteStartElement("SPARE_1")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(6))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("SPARE_2")
        xmlout.WriteValue(DATA_VALNOTRA160.config_ints(7))
        xmlout.WriteEndElement()
        xmlout.WriteEndElement()


        xmlout.WriteStartElement("FLOATS")

        xmlout.WriteStartElement("RH_OFFSET")
        ' The FLOATS section, table 19 on load. It writes input_config_floats slots 0 to 7.
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(0))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("RH_SPAN")
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(1))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("TEMP_OFFSET")
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(2))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("TEMP_SPAN")
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(3))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("SPARE_1")
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(4))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("SPARE_2")
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(5))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("SPARE_3")
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(6))
        xmlout.WriteEndElement()
        xmlout.WriteStartElement("SPARE_4")
        xmlout.WriteValue(DATA_VALNOTRA160.input_config_floats(7))
        xmlout.WriteEndElement()

        ' The placeholder is stored back into DATA_VALNOTRA160.Tag, so it stays there after the save,
        ' not only in the file.
        If DATA_VALNOTRA160.Tag = Nothing Then
            DATA_VALNOTRA160.Tag = "???"
        End If

        xmlout.WriteStartElement("SERIAL_NUMBER")
        ' SERIAL_NUMBER sits inside FLOATS, so on load it becomes a column of table 19, next to
        ' the floats.
        xmlout.WriteString(DATA_VALNOTRA160.Tag)
        xmlout.WriteEndElement()
        ' Closes FLOATS. The next WriteEndElement closes the root.
        xmlout.WriteEndElement()

        xmlout.WriteEndElement()
        ' Ends the document, which closes any elements still open.
        xmlout.WriteEndDocument()
        ' Flushes the buffered output and releases the file. Until then, a load of this path could
        ' read an incomplete file.
        xmlout.Close()

        Exit Sub

Save_Error:
        ' Releases the file handle after a failure. Whatever was already written stays on disk and
        ' may not load.
        If xmlout IsNot Nothing Then xmlout.Close()
        MessageBox.Show("Save did not work")
        Exit Sub

    End Sub

End Module
