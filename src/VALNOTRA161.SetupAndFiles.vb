' Drives a form that reads live humidity and temperature values from the device, shows and logs
' them, and edits the channel 1 output range and the alignment settings. It also saves and loads
' the configuration as XML, either in a fixed quick slot or in a file the user picks. The
' VALNOTRA160_CONFIG, VALNOTRA160_ALIGNMENT and VALNOTRA160_DEVICE structures are the shared
' state: editorToconfig fills them from the controls, Save_VALNOTRA161_Xml writes them,
' get_VALNOTRA161_xml refills them, and config_to_editor shows them again. Device and file
' operations turn Timer1 off while they run and back on afterwards, and the Warning label is shown
' after edits.
Imports System.IO 'Access files and directories
Imports System.Text
Imports System.Xml
Imports System.Globalization
Imports System.Drawing.Printing
Imports System.Management
Imports SysaRex.XML_file_Handler
Imports SysaRex.Globals


Partial Public Class VALNOTRA161
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes one reading from the device, shows it and appends it to the log. Timer1 is off for the
    ''' whole call. Only a raised error stops the repeating scan: that path turns Timerscan off,
    ''' while a status other than FT_OK skips the display and log but still leaves Timerscan on.
    ''' </summary>
    Private Sub start_scan()
        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo scan_failed

        ToolStripButtonScan.ForeColor = Color.Green

        ToolStripButtonRead_Click(1, Nothing)
        On Error GoTo scan_failed
        ' The call with True passes the column titles, so the log gets a header line before each
        ' data row written below.
        Logger.log(("Event"), ("% RH"), ("T(Amb) degC"), ("(T(amb)-T(dp)) degC"), ("T(dp) degC"), ("Ch1 mA"), ("Ch2 mA"), (""), (""), (""), (""), (True), Customise.VALNOTRA161_MODEL, Customise.Supplier_Name)

        ftStatus = USB_LOOP.Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)

        If ftStatus = FT_ERRORS.FT_OK Then

            ' The "###0.0" format rounds to one decimal and always keeps a leading digit, for
            ' example 45.678 becomes "45.7" and 0.04 becomes "0.0".
            RH_data.Text = Format((VALNOTRA160_DATA.relative_humidity), ("###0.0"))
            Data_1 = (Format((VALNOTRA160_DATA.relative_humidity), ("###0.0")))

            Tamb_DataC.Text = Format((VALNOTRA160_DATA.PT100_temperature_C), ("###0.0"))
            Data_2 = (Format((VALNOTRA160_DATA.PT100_temperature_C), ("###0.0")))

            Tamb_DataF.Text = Format((VALNOTRA160_DATA.PT100_temperature_F), ("###0.0"))

            Tdiff_data_c.Text = Format((VALNOTRA160_DATA.deltaT_C), ("###0.0"))
            Data_3 = (Format((VALNOTRA160_DATA.deltaT_C), ("###0.0")))

            Tdiff_data_F.Text = Format((VALNOTRA160_DATA.deltaT_F), ("###0.0"))

            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = (Format(VALNOTRA160_DATA.dew_point_C, "###0.0"))

            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")

            ' The label shows the channel current to three decimals, but Data_5 logs it to one, so
            ' 12.3456 appears as "12.346" on screen and "12.3" in the log.
            CH1_data.Text = Format((VALNOTRA160_DATA.ch1_mA_out), ("###0.000"))
            Data_5 = (Format((VALNOTRA160_DATA.ch1_mA_out), ("###0.0")))

            ' Data_9 and Data_10 are not set here, so the log row carries whatever values they
            ' already hold.
            Data_6 = " "
            Data_7 = ("")
            Data_8 = ("")
            Logger.log((EventCount), (Data_1), (Data_2), (Data_3), (Data_4), (Data_5), (Data_6), (Data_7), (Data_8), (Data_9), (Data_10), (False), Customise.VALNOTRA161_MODEL, Customise.Supplier_Name)
            ' EventCount only advances when a row was actually logged, so it numbers successful
            ' readings.
            EventCount = EventCount + 1
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

scan_failed:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Timerscan is turned off so a failing device is not polled again until a scan is started
        ' anew.
        Timerscan.Enabled = False

    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Setting e.Handled to True stops the TextBox from accepting the key, so TrapKey's result
        ' decides which characters can be typed.
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar()))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar()))
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' Moving focus to Ch1Select makes any control being edited lose focus first, so its leave
        ' and validation events run before editorToconfig copies the editor values.
        Ch1Select.Focus()

        editorToconfig()
        ' False means the user picks the file in a save dialog; cancelling there writes nothing.
        Save_VALNOTRA161_Xml(False, Customise.VALNOTRA161_MODEL)
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        ' Timer1 is held off while the file is read so no tick runs between filling the structures
        ' and showing them.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA161_xml(False, Customise.VALNOTRA161_MODEL)
        ' config_to_editor runs even when the dialog was cancelled or the file was rejected, and
        ' then it just shows the unchanged structures again.
        config_to_editor()
        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' True sends the save to the fixed quick file named after the model, the same file a quick
        ' load with that model name reads.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        editorToconfig()
        Save_VALNOTRA161_Xml(True, Customise.VALNOTRA161_MODEL)

        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    Private Sub clear_process_data()
        ' A single space is written rather than an empty string, so each label keeps a blank value
        ' until the next reading.
        RH_data.Text = " "
        Tamb_DataC.Text = " "
        Tamb_DataF.Text = " "
        Tdiff_data_c.Text = " "
        Tdiff_data_F.Text = " "
        DewPointC.Text = " "
        DewPointF.Text = " "
        CH1_data.Text = " "

    End Sub

    Private Sub ToolStripButtonHelp_Click(sender As Object, e As EventArgs)

        Dim myfile As String
        Dim specfol As New specialfolder
        ' The guide is looked up under the common application data folder, in the same supplier
        ' tree as the quick configuration files.
        myfile = (specfol.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\" + "USB Speed Link Data\" + "USB_Link\" + "Help\" + "1603P User Guide.pdf")
        System.Diagnostics.Process.Start(myfile)

    End Sub

    ''' <summary>
    ''' Turns the channel 1 selection into a full range and a default low and high output, then
    ''' applies them to the controls. For example, index 2 gives a range of -40 to 110 °C with
    ''' defaults of -30 and 70. The Else branch covers index 7 and any other index, including -1
    ''' when nothing is selected. Every default pair lies inside its own range.
    ''' </summary>
    Private Sub InputSetup()

        If Ch1Select.SelectedIndex = 0 Then
            min_process_1 = 0
            max_process_1 = 0
            out_Low_process_1 = 0
            out_High_process_1 = 0
            my_units_1 = ""
        ElseIf Ch1Select.SelectedIndex = 1 Then
            min_process_1 = 0
            max_process_1 = 100
            out_Low_process_1 = 0
            out_High_process_1 = 100
            my_units_1 = "%"

        ElseIf Ch1Select.SelectedIndex = 2 Then
            min_process_1 = -40
            max_process_1 = 110
            out_Low_process_1 = -30
            out_High_process_1 = 70
            my_units_1 = "°C"

        ElseIf Ch1Select.SelectedIndex = 3 Then
            min_process_1 = -30
            max_process_1 = 230
            out_Low_process_1 = -20
            out_High_process_1 = 158
            my_units_1 = "°F"
        ElseIf Ch1Select.SelectedIndex = 4 Then
            min_process_1 = -30
            max_process_1 = 70
            out_Low_process_1 = 0
            out_High_process_1 = 50
            my_units_1 = "°C"

        ElseIf Ch1Select.SelectedIndex = 5 Then
            min_process_1 = -20
            max_process_1 = 158
            out_Low_process_1 = 32
            out_High_process_1 = 100
            my_units_1 = "°F"
        ElseIf Ch1Select.SelectedIndex = 6 Then
            min_process_1 = 0
            max_process_1 = 70
            out_Low_process_1 = 0
            out_High_process_1 = 50
            my_units_1 = "°C"

        Else
            min_process_1 = 32
            max_process_1 = 158
            out_Low_process_1 = 32
            out_High_process_1 = 100
            my_units_1 = "°F"
        End If

        Ch1FullLow.Text = min_process_1
        Ch1FullHigh.Text = max_process_1
        lblUnits1.Text = my_units_1
        ' Minimum and Maximum are set before Value so the new defaults fall inside the bounds when
        ' they are assigned. Setting a Value out of range would throw.
        Ch1Low.Minimum = min_process_1
        Ch1Low.Maximum = max_process_1
        Ch1High.Minimum = min_process_1
        Ch1High.Maximum = max_process_1
        ' Assigning Value also raises the ValueChanged handlers below, which show the Warning
        ' label.
        Ch1Low.Value = out_Low_process_1
        Ch1High.Value = out_High_process_1
        Warning.Visible = True
    End Sub

    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Select.SelectedIndexChanged
        InputSetup()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the current structures to XML, either to the quick file named from filename_quick or
    ''' to a path chosen in the dialog. In both cases filename_quick is also stored as the model
    ''' TYPE. A chosen path is remembered in config_apppath and offered again by later save and load
    ''' dialogs.
    ''' </summary>
    Sub Save_VALNOTRA161_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim xmlDoc As XmlDocument
        Dim configFile As String
        Dim currentTime As DateTime
        Dim specfol As New specialfolder
        currentTime = DateTime.Now
        configFile = Nothing
        xmlDoc = New XmlDocument()

        If quick = True Then
            configFile = ((specfol.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)) + "\" + (Customise.Supplier_Name) + "\" + "USB Speed Link Data\" + "USB_Link\" + "quick\" + (filename_quick) + ".xml")

        Else
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = ("All files (*.xml)|*.xml" + "|" + "All files (*.xml)|*.xml")
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                configFile = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If

        End If

        ' Encoding.UTF8 plus WriteStartDocument(True) gives an XML declaration marked standalone,
        ' and the file is replaced if it exists.
        Dim xmlWriter As New XmlTextWriter(configFile, Encoding.UTF8)
        xmlWriter.WriteStartDocument(True)
        xmlWriter.Formatting = System.Xml.Formatting.Indented
        xmlWriter.Indentation = 2
        'dateset
        xmlWriter.WriteStartElement("DataSet")
        'date info
        xmlWriter.WriteStartElement("DATE")
        xmlWriter.WriteStartElement("FILE_CREATED")
        ' CStr formats the timestamp in the current culture. The loader only counts DATE rows and
        ' never parses this value.
        xmlWriter.WriteString(CStr(currentTime))
        xmlWriter.WriteEndElement()
        ' <-- End "DATE".
        xmlWriter.WriteEndElement()

        ' DataSet.ReadXml turns each child of DataSet into its own table in order: DATE, FILE,
        ' MODEL, CONFIG become tables 0 to 3. get_VALNOTRA161_xml reads MODEL and CONFIG by those
        ' positions, so keep these four elements in this order.
        xmlWriter.WriteStartElement("FILE")

        xmlWriter.WriteStartElement("NAME")
        ' The full path is recorded for reference only. get_VALNOTRA161_xml does not read it back.
        xmlWriter.WriteString((configFile))
        xmlWriter.WriteEndElement()
        ' <-- End "FILE".
        xmlWriter.WriteEndElement()


        xmlWriter.WriteStartElement("MODEL")

        xmlWriter.WriteStartElement("TYPE")
        ' The model name written here is the value get_VALNOTRA161_xml later checks TYPE against.
        xmlWriter.WriteString(filename_quick)
        xmlWriter.WriteEndElement()
        ' <-- End "MODEL".
        xmlWriter.WriteEndElement()


        xmlWriter.WriteStartElement("CONFIG")

        xmlWriter.WriteStartElement("OUTPUT_1_TYPE")
        xmlWriter.WriteValue(CInt(VALNOTRA160_CONFIG.ch1_output_range))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("OUTPUT_2_TYPE")
        xmlWriter.WriteValue(CInt(VALNOTRA160_CONFIG.ch2_output_range))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("Spare_ID")
        xmlWriter.WriteString(VALNOTRA160_CONFIG.board_ID)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("Spare_DATE")
        xmlWriter.WriteValue(VALNOTRA160_CONFIG.install_date)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("CH1_LOW")
        ' WriteValue writes a Decimal in XML schema form, which is culture-independent, so it
        ' reads back with the invariant-culture Convert.ToDecimal just like the strings written
        ' with CultureInfo.InvariantCulture.
        xmlWriter.WriteValue(CDec(VALNOTRA160_CONFIG.low_ch1_range))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("CH2_LOW")
        ' The invariant culture keeps a period as the decimal separator on any machine, so 12.5 is
        ' stored as "12.5" and not "12,5", matching the invariant parsing in get_VALNOTRA161_xml.
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_CONFIG.low_ch2_range, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("CH1_HIGH")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_CONFIG.high_ch1_range, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("CH2_HIGH")
        xmlWriter.WriteValue(CDec(VALNOTRA160_CONFIG.high_ch2_range))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("MODEL_CODE")
        xmlWriter.WriteValue(CInt(VALNOTRA160_CONFIG.model_type))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("SPARE_1")
        xmlWriter.WriteValue(CInt(VALNOTRA160_CONFIG.not_used2))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("UP_SCALE")
        xmlWriter.WriteValue(CInt(VALNOTRA160_CONFIG.up_scale))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("RH_ALIGN_SELECT")
        xmlWriter.WriteValue(CInt(VALNOTRA160_CONFIG.user_alignment_rh))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("TEMP_ALIGN_SELECT")
        xmlWriter.WriteString(CStr(VALNOTRA160_CONFIG.user_alignment_t))
        xmlWriter.WriteEndElement()


        xmlWriter.WriteStartElement("DISPLAY_UNITS")
        xmlWriter.WriteString(CStr(VALNOTRA160_CONFIG.display_units))
        xmlWriter.WriteEndElement()


        'Alignment
        xmlWriter.WriteStartElement("RH_OFFSET_POINT")
        ' The eight alignment points and corrections come from VALNOTRA160_ALIGNMENT but are
        ' stored inside CONFIG, so they load back together with the configuration row.
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_1_point, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("RH_SPAN_POINT")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_2_point, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("RH_OFFSET_CORRECTION")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_1_correction, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("RH_SPAN_CORRECTION")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_2_correction, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("TEMP_OFFSET_POINT")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_1_point, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("TEMP_SPAN_POINT")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_2_point, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("TEMP_OFFSET_CORRECTION")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("TEMP_SPAN_CORRECTION")
        xmlWriter.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction, CultureInfo.InvariantCulture))
        xmlWriter.WriteEndElement()


        xmlWriter.WriteStartElement("TAG_NUMBER")
        ' TAG_NUMBER and INSTALL_DATE come from VALNOTRA160_DEVICE, while Spare_ID and Spare_DATE
        ' above hold the CONFIG copies of the same kinds of field.
        xmlWriter.WriteString((VALNOTRA160_DEVICE.board_ID))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("INSTALL_DATE")
        xmlWriter.WriteString((VALNOTRA160_DEVICE.install_date))
        xmlWriter.WriteEndElement()

        ' <-- End "CONFIG".
        xmlWriter.WriteEndElement()

        ' Close flushes the writer and closes the file. Nothing is guaranteed to be on disk before
        ' this line.
        xmlWriter.Close()
    End Sub

    ''' <summary>
    ''' Loads a configuration written by Save_VALNOTRA161_Xml into the three structures, but only
    ''' when its MODEL TYPE equals filename_quick. A missing quick file shows "Memory is empty.",
    ''' and a cancelled dialog exits quietly. In both cases the structures stay unchanged.
    ''' </summary>
    Sub get_VALNOTRA161_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim myDataSet As DataSet
        Dim i As Integer
        Dim config As String
        Dim specfol As New specialfolder
        myDataSet = New DataSet
        config = ""

        If quick = True Then
            config = ((specfol.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)) + "\" + (Customise.Supplier_Name) + "\" + "USB Speed Link Data\" + "USB_Link\" + "quick\" + (filename_quick) + ".xml")
            If File.Exists(config) Then
                'ok
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = config_apppath

            Welcome.LoadFileDialog.Filter = ("All files (*.xml)|*.xml" + "|" + "All files (*.xml)|*.xml")
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                config = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName

            Else
                Exit Sub
            End If

        End If

        Dim readerSettings As New XmlReaderSettings
        ' The reader refuses any DTD and resolves no external references, so only the document's
        ' own elements reach ReadXml.
        readerSettings.DtdProcessing = DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Using configReader As XmlReader = XmlReader.Create(config, readerSettings)
            myDataSet.ReadXml(configReader)
        End Using

        Dim iTotalRows As Integer

        'looking for xml settings for our input model
        If (myDataSet.Tables.Count > 3) Then
            ' A file written by Save_VALNOTRA161_Xml holds one row per table, so this loop normally
            ' runs once. The DATE row count is also used as the row index into tables 2 and 3.
            iTotalRows = myDataSet.Tables(0).Rows.Count - 1
            For i = 0 To iTotalRows

                ' With Option Strict off, the cell Object is compared as a string with the model
                ' name, so a file saved for another model shows the message and changes nothing.
                If myDataSet.Tables(2).Rows(i)("TYPE") = (filename_quick) Then

                    ' CByte throws if the stored value is not in 0 to 255. There is no handler in
                    ' this method, so the error goes to the caller.
                    VALNOTRA160_CONFIG.ch1_output_range = CByte(myDataSet.Tables(3).Rows(i)("OUTPUT_1_TYPE"))
                    VALNOTRA160_CONFIG.ch2_output_range = CByte(myDataSet.Tables(3).Rows(i)("OUTPUT_2_TYPE"))
                    VALNOTRA160_CONFIG.board_ID = (myDataSet.Tables(3).Rows(i)("Spare_ID"))
                    ' A DataRow column lookup by name falls back to a case-insensitive match, so
                    ' "Spare_Date" and "INSTALL_Date" find the Spare_DATE and INSTALL_DATE columns
                    ' the saver writes.
                    VALNOTRA160_CONFIG.install_date = (myDataSet.Tables(3).Rows(i)("Spare_Date"))
                    VALNOTRA160_CONFIG.low_ch1_range = Convert.ToDecimal(myDataSet.Tables(3).Rows(i)("CH1_LOW"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.low_ch2_range = Convert.ToDecimal(myDataSet.Tables(3).Rows(i)("CH2_LOW"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.high_ch1_range = Convert.ToDecimal(myDataSet.Tables(3).Rows(i)("CH1_HIGH"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.high_ch2_range = Convert.ToDecimal(myDataSet.Tables(3).Rows(i)("CH2_HIGH"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.model_type = (myDataSet.Tables(3).Rows(i)("MODEL_CODE"))
                    VALNOTRA160_CONFIG.not_used2 = (myDataSet.Tables(3).Rows(i)("SPARE_1"))
                    VALNOTRA160_CONFIG.up_scale = (myDataSet.Tables(3).Rows(i)("UP_SCALE"))
                    VALNOTRA160_CONFIG.user_alignment_rh = (myDataSet.Tables(3).Rows(i)("RH_ALIGN_SELECT"))
                    VALNOTRA160_CONFIG.user_alignment_t = (myDataSet.Tables(3).Rows(i)("TEMP_ALIGN_SELECT"))
                    VALNOTRA160_CONFIG.display_units = (myDataSet.Tables(3).Rows(i)("DISPLAY_UNITS"))
                    VALNOTRA160_ALIGNMENT.rh_alignment_1_point = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("RH_OFFSET_POINT")), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_2_point = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("RH_SPAN_POINT")), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("RH_OFFSET_CORRECTION")), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("RH_SPAN_CORRECTION")), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("TEMP_OFFSET_POINT")), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("TEMP_SPAN_POINT")), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("TEMP_OFFSET_CORRECTION")), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = Convert.ToDecimal((myDataSet.Tables(3).Rows(i)("TEMP_SPAN_CORRECTION")), CultureInfo.InvariantCulture)

                    VALNOTRA160_DEVICE.board_ID = (myDataSet.Tables(3).Rows(i)("TAG_NUMBER"))
                    VALNOTRA160_DEVICE.install_date = (myDataSet.Tables(3).Rows(i)("INSTALL_Date"))

                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        Else
            ' Fewer than four tables means the DATE, FILE, MODEL and CONFIG sections were not all
            ' present.
            MessageBox.Show("Incorrect  file for this model")
        End If


    End Sub
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Low.ValueChanged
        ' Warning is shown after any edit and is hidden only when WriteAlignment_Click completes.
        Warning.Visible = True
    End Sub
    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1High.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub ErrorSignal_SelectedIndexChanged(sender As Object, e As EventArgs)
        Warning.Visible = True
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Warning.Visible = True

    End Sub

    Private Sub RH_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RH_data.Click

    End Sub

    Private Sub SetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDate.Click
        ' ToShortDateString uses the current culture, so the label's format follows the machine's
        ' regional settings.
        lblDate.Text = Today.ToShortDateString
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Resets the RH alignment to zero corrections at its default points. It changes both the
    ''' VALNOTRA160_ALIGNMENT values and the editor controls, but the device is only updated by
    ''' WriteAlignment_Click.
    ''' </summary>
    Private Sub ClrRHAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrRHAlign.Click
        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = 10
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = 90
        RHLowPoint.Value = 10

        RHHighPoint.Value = 90

        RHalignCalLow.Text = CStr(0)
        RHalignCalhigh.Text = CStr(0)


    End Sub

    ''' <summary>
    ''' Resets the temperature alignment to zero corrections at its default points, in the structure
    ''' and in the editor. Nothing is sent to the device here.
    ''' </summary>
    Private Sub ClrTempAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrTempAlign.Click
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = 50

        TempLowPoint.Value = 0
        TempHighpoint.Value = 50

        TempAlignCalLow.Text = CStr(0)
        TempAlignCalHigh.Text = CStr(0)

    End Sub

    Private Sub Ch2Select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' InputSetup reads only Ch1Select, so this handler reapplies channel 1's range and also
        ' resets Ch1Low and Ch1High to their defaults.
        InputSetup()
    End Sub

    Private Sub DisplaySelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sort_display()
    End Sub
    Private Sub sort_display()
        ' Returns every readout label to black, whatever colour it had before.
        RH_data.ForeColor = Color.Black
        Tamb_DataC.ForeColor = Color.Black
        Tamb_DataF.ForeColor = Color.Black
        Tdiff_data_c.ForeColor = Color.Black
        Tdiff_data_F.ForeColor = Color.Black
        DewPointC.ForeColor = Color.Black
        DewPointF.ForeColor = Color.Black
        CH1_data.ForeColor = Color.Black

    End Sub

    Private Sub ReadAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ftStatus As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ER1

        Me.Cursor = Cursors.WaitCursor
        ' The device fills VALNOTRA160_ALIGNMENT directly. config_to_editor runs whatever ftStatus
        ' holds, and only a raised error skips it.
        ftStatus = (USB_LOOP.Command_READ_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT))

        config_to_editor()

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ER1:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends the edited alignment to the device. editorToconfig and alignment_to_device each return
    ''' True on failure, which jumps to ER1, shows a message and leaves Warning visible. Only a full
    ''' success hides Warning.
    ''' </summary>
    Private Sub WriteAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ER1

        ' The readings are blanked first, so values taken before the new alignment are no longer
        ' shown.
        clear_process_data()

        If (editorToconfig) Then
            GoTo ER1

        End If

        If (alignment_to_device()) Then

            GoTo ER1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False

        Exit Sub

ER1:
        ' One message covers any failure here: an editorToconfig or alignment_to_device failure,
        ' or a raised error.
        MsgBox("error loading data")

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub DisplaySelect_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sort_display()
    End Sub
End Class
