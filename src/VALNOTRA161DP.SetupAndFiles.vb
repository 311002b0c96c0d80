' Reads live humidity and temperature values from the device, shows and logs them, and saves or
' loads the device settings as XML for one partial form class. start_scan logs a header row and
' takes a first reading, then enables Timerscan, whose ticks repeat the same read, format and log
' steps. Timer1 is paused during each read and re-enabled on every exit path. Settings travel
' through the shared VALNOTRA160_CONFIG, VALNOTRA160_ALIGNMENT and VALNOTRA160_DEVICE structures:
' editorToconfig is called before a save and config_to_editor after a load. Quick save and quick
' load use one fixed file per model under the common application data folder, and the file dialogs
' remember the last path in config_apppath.
Imports System.Management
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text


Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Data
Imports System.Timers

Imports System.Xml

Imports System.Media
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing.Bitmap
Imports System.Drawing.Drawing2D




Partial Public Class VALNOTRA161DP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick repeats the reading step of start_scan. A failed read writes no log row, but
    ''' Timerscan stays enabled, so the next tick simply tries again.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick


        ' Timer1 is held off while the device is read, and both exit paths re-enable it; an exit
        ' that skipped this would leave Timer1 stopped.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo fault


        Dim return_value As FT_ERRORS
        ' Labels and Data_ fields change only when the call returns FT_OK. Any other code leaves
        ' the previous reading on screen and logs nothing, without going to fault.
        return_value = Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)

        If (return_value = FT_ERRORS.FT_OK) Then
            ' The "###0.0" pattern rounds to one decimal with no padding, so 45.67 is shown as
            ' "45.7" and 0.04 as "0.0".
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Tamb_DataC.Text = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Data_2 = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Tamb_DataF.Text = Format(VALNOTRA160_DATA.PT100_temperature_F, "###0.0")
            Tdiff_data_c.Text = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Data_3 = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Tdiff_data_F.Text = Format(VALNOTRA160_DATA.deltaT_F, "###0.0")
            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")
            ' The on-screen channel 1 value keeps three decimals, but the logged Data_5 keeps one,
            ' so 12.3456 mA shows as "12.346" and is logged as "12.3".
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0")
            ' Data_6 to Data_8 are blanked on every reading, so the "Ch2 mA" column of the header
            ' stays empty in data rows. Data_9 and Data_10 are passed on with whatever they
            ' already hold.
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' False marks a data row; start_scan passes True with the column titles for the header
            ' row.
            log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA161DP_MODEL, Supplier_Name)
            ' EventCount only advances after a logged row, so failed reads leave no gaps in the
            ' event numbers.
            EventCount = EventCount + 1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
fault:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

   

    ''' <summary>
    ''' Only reveals the monitor panel with its RECORD label and ButtonScreen. No reading starts in
    ''' this handler; periodic reading begins in start_scan.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

        Me.Refresh()

        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black


    End Sub


    ''' <summary>
    ''' Turns the scan button green, runs the read handler, writes the header row, takes and logs a
    ''' first reading, and only then enables Timerscan. An error anywhere jumps to fault, which
    ''' leaves Timerscan disabled, so scanning never starts after a failure.
    ''' </summary>
    Private Sub start_scan()

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo fault
        ToolStripButtonScan.ForeColor = Color.Green

        ' The read button handler is run directly, with 1 as sender and Nothing as event
        ' arguments, before the header is logged.
        ToolStripButtonRead_Click(1, Nothing)

        ' The handler is set again to the same label, so a failure after the read call still ends
        ' with Timerscan off.
        On Error GoTo fault

        ' The first argument titles the event-number column and the next ten title Data_1 to
        ' Data_10, in the order the data rows fill them.
        log("Event", "% RH", "T(Amb) degC", "(T(amb)-T(dp)) degC", "T(dp) degC", "Ch1 mA", "Ch2 mA", "", "", "", "", True, VALNOTRA161DP_MODEL, Supplier_Name)

        Dim return_value As FT_ERRORS
        return_value = Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)

        If (return_value = FT_ERRORS.FT_OK) Then
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Tamb_DataC.Text = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Data_2 = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Tamb_DataF.Text = Format(VALNOTRA160_DATA.PT100_temperature_F, "###0.0")
            Tdiff_data_c.Text = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Data_3 = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Tdiff_data_F.Text = Format(VALNOTRA160_DATA.deltaT_F, "###0.0")
            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0")
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA161DP_MODEL, Supplier_Name)
            EventCount = EventCount + 1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Timerscan is enabled even when the first read returned a code other than FT_OK, because
        ' only raised errors reach fault.
        Timerscan.Enabled = True

        Exit Sub
fault:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub


    ''' <summary>
    ''' None of these four handlers has a Handles clause. Each passes the key's character code as a
    ''' decimal string to TrapKey and suppresses the key when TrapKey returns True; for example,
    ''' typing '5' passes "53".
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    

    ''' <summary>
    ''' Saves through the file dialog. The "Warning" label is shown afterwards, even when the dialog
    ''' was cancelled.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor

        ' Moving focus to Ch1Select takes it away from any control still being edited, so a typed
        ' value can be committed before editorToconfig runs.
        Ch1Select.Focus()

        ' Order matters: the save routine writes the shared structures, not the controls, so
        ' editorToconfig must fill them first.
        Call editorToconfig()
        Call Save_VALNOTRA161DP_Xml(False, VALNOTRA161DP_MODEL)

        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub


    ''' <summary>
    ''' Timer1 stays off during the dialog and the parse. config_to_editor runs even when the load
    ''' was cancelled or rejected, and then redisplays the unchanged structures.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Call get_VALNOTRA161DP_xml(False, VALNOTRA161DP_MODEL)
        Call config_to_editor()

        Me.Cursor = Cursors.Default
        Warning.Visible = True

        Timer1.Enabled = True


    End Sub

   

    ''' <summary>
    ''' Quick save without a dialog to the fixed per-model file that get_VALNOTRA161DP_xml reads in
    ''' quick mode; the working-load button turns red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor

        Call editorToconfig()
        Call Save_VALNOTRA161DP_Xml(True, VALNOTRA161DP_MODEL)
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub
    ''' <summary>
    ''' Blanks the eight readout labels with a single space and leaves the Data_ fields and
    ''' EventCount as they are.
    ''' </summary>
    Private Sub clear_process_data()
        RH_data.Text = " "
        Tamb_DataC.Text = " "
        Tamb_DataF.Text = " "
        Tdiff_data_c.Text = " "
        Tdiff_data_F.Text = " "
        DewPointC.Text = " "
        DewPointF.Text = " "
        CH1_data.Text = " "
    End Sub

   

    ''' <summary>
    ''' No Handles clause. Builds the guide's path under the common application data folder and
    ''' Supplier_Name, then opens it with Process.Start, which hands the file to the program
    ''' associated with its type.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Dir As String
        Dim GetSpecial As New specialfolder
        Dir = GetSpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA)
        Dir = Dir & "\" & Supplier_Name & "\USB Speed Link Data\" & "USB_Link\Help\" & "1603P User Guide.pdf"

        Process.Start(Dir)
    End Sub



    ''' <summary>
    ''' Maps the Ch1Select index to a full-scale range, default low and high output points and a
    ''' units label. Each branch's defaults lie inside its own range; for example, index 2 gives -40
    ''' to 110 °C with defaults -30 and 70. Index 0 zeroes everything with no units, and any index
    ''' above 6, or -1 with nothing selected, takes the °F branch of 32 to 158.
    ''' </summary>
    Private Sub InputSetup()

        If Ch1Select.SelectedIndex = 0 Then
            min_process_1 = 0.0 : max_process_1 = 0.0 : out_Low_process_1 = 0.0 : out_High_process_1 = 0.0 : my_units_1 = ""
        ElseIf Ch1Select.SelectedIndex = 1 Then
            min_process_1 = 0.0 : max_process_1 = 100 : out_Low_process_1 = 0.0 : out_High_process_1 = 100 : my_units_1 = "%"
        ElseIf Ch1Select.SelectedIndex = 2 Then
            min_process_1 = -40.0 : max_process_1 = 110 : out_Low_process_1 = -30 : out_High_process_1 = 70 : my_units_1 = "°C"
        ElseIf Ch1Select.SelectedIndex = 3 Then
            min_process_1 = -30 : max_process_1 = 230 : out_Low_process_1 = -20 : out_High_process_1 = 158 : my_units_1 = "°F"
        ElseIf Ch1Select.SelectedIndex = 4 Then
            min_process_1 = -30.0 : max_process_1 = 70 : out_Low_process_1 = 0 : out_High_process_1 = 50 : my_units_1 = "°C"
        ElseIf Ch1Select.SelectedIndex = 5 Then
            min_process_1 = -20.0 : max_process_1 = 158 : out_Low_process_1 = 32 : out_High_process_1 = 100 : my_units_1 = "°F"
        ElseIf Ch1Select.SelectedIndex = 6 Then
            min_process_1 = 0.0 : max_process_1 = 70 : out_Low_process_1 = 0.0 : out_High_process_1 = 50 : my_units_1 = "°C"

        Else
            min_process_1 = 32.0 : max_process_1 = 158 : out_Low_process_1 = 32 : out_High_process_1 = 100 : my_units_1 = "°F"

        End If

        ' The numbers convert implicitly to text, so -40 shows as "-40".
        Ch1FullLow.Text = min_process_1
        Ch1FullHigh.Text = max_process_1
        lblUnits1.Text = my_units_1
        ' The limits are set before the values, so the defaults assigned next always fall inside
        ' the new range. These assignments also raise the ValueChanged handlers below.
        Ch1Low.Minimum = min_process_1
        Ch1Low.Maximum = max_process_1
        Ch1High.Minimum = min_process_1
        Ch1High.Maximum = max_process_1
        Ch1Low.Value = out_Low_process_1
        Ch1High.Value = out_High_process_1

        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Any change of selection, including one made in code, resets Ch1Low and Ch1High to that row's
    ''' defaults and discards values set by the user.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Select.SelectedIndexChanged

        Call InputSetup()

        Warning.Visible = True

    End Sub


    ''' <summary>
    ''' Writes a DataSet root element holding DATE, FILE, MODEL and CONFIG blocks, in that order.
    ''' filename_quick is stored as MODEL/TYPE, which get_VALNOTRA161DP_xml compares with its own
    ''' argument before accepting a file. Cancelling the dialog writes nothing.
    ''' </summary>
    Public Sub Save_VALNOTRA161DP_Xml(ByVal quick As Boolean, ByVal filename_quick As String)


        Dim GetSpecial As New specialfolder

        Dim SaveFileName As String
        Dim WriterXML As XmlDocument
        Dim Writer As XmlTextWriter

        Dim CreateTime As DateTime
        CreateTime = Date.Now

        SaveFileName = Nothing
        WriterXML = New XmlDocument()

        ' The quick path is fixed per model and matches the one used by get_VALNOTRA161DP_xml, so each
        ' quick save overwrites the previous one.
        If quick Then
            SaveFileName = GetSpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & _
                    "\USB Speed Link Data\" & "USB_Link\" & "quick\" & filename_quick & ".xml"

        Else
            ' The dialog opens at the last used path, and config_apppath is updated only when the
            ' user confirms.
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SaveFileName = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' The writer creates the file, or overwrites it if it exists. WriteStartDocument(True)
        ' marks the document standalone.
        Writer = New XmlTextWriter(SaveFileName, System.Text.Encoding.UTF8)
        Writer.WriteStartDocument(True)
        ' indent the Xml so it's human readable.
        Writer.Formatting = Formatting.Indented
        Writer.Indentation = 2
        Writer.WriteStartElement("DataSet")

        'Create the record
        ' TAB 0) Date - time the file was created
        Writer.WriteStartElement("DATE")
        Writer.WriteStartElement("FILE_CREATED")
        ' CStr uses the current culture, but the loader never reads the DATE block, so its format
        ' doesn't matter on load.
        Writer.WriteString(CStr(CreateTime))
        Writer.WriteEndElement()
        Writer.WriteEndElement()

        'TAB 1) File - name of file
        Writer.WriteStartElement("FILE")
        Writer.WriteStartElement("NAME")
        Writer.WriteString(SaveFileName)
        Writer.WriteEndElement()
        Writer.WriteEndElement()

        'TAB 2) Model - type of file
        Writer.WriteStartElement("MODEL")
        Writer.WriteStartElement("TYPE")
        Writer.WriteString(filename_quick)
        Writer.WriteEndElement()
        Writer.WriteEndElement()

        'TAB 3) CONFIG - configure unit
        Writer.WriteStartElement("CONFIG")

        Writer.WriteStartElement("OUTPUT_1_TYPE")
        ' Byte fields are written as integers and read back with CByte, so a stored value outside
        ' 0–255 makes the load fail into its Catch.
        Writer.WriteValue(CInt(VALNOTRA160_CONFIG.ch1_output_range))
        Writer.WriteEndElement()
        Writer.WriteStartElement("OUTPUT_2_TYPE")
        Writer.WriteValue(CInt(VALNOTRA160_CONFIG.ch2_output_range))
        Writer.WriteEndElement()

        ' The CONFIG copies of board_ID and install_date go to Spare_ID and Spare_DATE, while the
        ' DEVICE copies go to TAG_NUMBER and INSTALL_DATE; each pair is restored separately.
        Writer.WriteStartElement("Spare_ID")
        Writer.WriteString(VALNOTRA160_CONFIG.board_ID)
        Writer.WriteEndElement()

        Writer.WriteStartElement("Spare_DATE")
        Writer.WriteValue(VALNOTRA160_CONFIG.install_date)
        Writer.WriteEndElement()

        Writer.WriteStartElement("CH1_LOW")
        Writer.WriteValue(VALNOTRA160_CONFIG.low_ch1_range)
        Writer.WriteEndElement()
        Writer.WriteStartElement("CH2_LOW")
        ' WriteValue and Convert.ToString with InvariantCulture both use a '.' decimal separator,
        ' which matches the loader's invariant parsing whatever the machine's culture.
        Writer.WriteString(Convert.ToString(VALNOTRA160_CONFIG.low_ch2_range, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("CH1_HIGH")
        Writer.WriteString(Convert.ToString(VALNOTRA160_CONFIG.high_ch1_range, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("CH2_HIGH")
        Writer.WriteValue(VALNOTRA160_CONFIG.high_ch2_range)
        Writer.WriteEndElement()
        Writer.WriteStartElement("MODEL_CODE")
        Writer.WriteValue(CInt(VALNOTRA160_CONFIG.model_type))
        Writer.WriteEndElement()
        Writer.WriteStartElement("SPARE_1")
        Writer.WriteValue(CInt(VALNOTRA160_CONFIG.not_used2))
        Writer.WriteEndElement()
        Writer.WriteStartElement("UP_SCALE")
        Writer.WriteValue(CInt(VALNOTRA160_CONFIG.up_scale))
        Writer.WriteEndElement()
        Writer.WriteStartElement("RH_ALIGN_SELECT")
        Writer.WriteValue(CInt(VALNOTRA160_CONFIG.user_alignment_rh))
        Writer.WriteEndElement()
        Writer.WriteStartElement("TEMP_ALIGN_SELECT")
        Writer.WriteString(CStr(VALNOTRA160_CONFIG.user_alignment_t))
        Writer.WriteEndElement()
        Writer.WriteStartElement("DISPLAY_UNITS")
        Writer.WriteString(CStr(VALNOTRA160_CONFIG.display_units))
        Writer.WriteEndElement()
        Writer.WriteStartElement("RH_OFFSET_POINT")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_1_point, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("RH_SPAN_POINT")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_2_point, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("RH_OFFSET_CORRECTION")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_1_correction, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("RH_SPAN_CORRECTION")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.rh_alignment_2_correction, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("TEMP_OFFSET_POINT")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_1_point, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("TEMP_SPAN_POINT")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_2_point, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("TEMP_OFFSET_CORRECTION")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("TEMP_SPAN_CORRECTION")
        Writer.WriteString(Convert.ToString(VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction, CultureInfo.InvariantCulture))
        Writer.WriteEndElement()
        Writer.WriteStartElement("TAG_NUMBER")
        Writer.WriteString(VALNOTRA160_DEVICE.board_ID)
        Writer.WriteEndElement()
        Writer.WriteStartElement("INSTALL_DATE")
        Writer.WriteString(VALNOTRA160_DEVICE.install_date)
        Writer.WriteEndElement()
        Writer.WriteEndElement()

        ' Close ends the elements still open, including DataSet, before it releases the file.
        Writer.Close()

    End Sub
    ''' <summary>
    ''' Gets a path, either the fixed quick file, which must exist, or a dialog choice. It reads the
    ''' file into a DataSet and copies CONFIG values into the shared structures when MODEL/TYPE
    ''' matches. Fields are assigned one at a time, so an exception partway through leaves earlier
    ''' fields already updated.
    ''' </summary>
    Public Sub get_VALNOTRA161DP_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim GetSpecial As New specialfolder
        Dim ds As New DataSet()
        Dim Directory_file As String
        Dim rowIndex As Integer
        Directory_file = ""

        If quick Then
            Directory_file = GetSpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & _
                    "\USB Speed Link Data\" & "USB_Link\" & "quick\" & filename_quick & ".xml"
            If IO.File.Exists(Directory_file) Then
            Else
                ' This is the message shown when no quick save exists yet for this model.
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If


        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Directory_file = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Unlike a cancelled save, a cancelled load exits without a message.
                Exit Sub
            End If
        End If


        Dim readerSettings As New XmlReaderSettings()
        ' A file that contains a DTD raises an XmlException here, which the Catch below turns into
        ' the wrong-file message.
        readerSettings.DtdProcessing = DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        Try
        Using reader As XmlReader = XmlReader.Create(Directory_file, readerSettings)
            ds.ReadXml(reader)
        End Using


        If (ds.Tables.Count > 0) Then
            ' Rows are counted in the DATE table. A file written by the save routine has one DATE
            ' element, so the loop runs once; a file with fewer than four tables fails on
            ' Tables(2) or Tables(3) and lands in the Catch.
            For rowIndex = 0 To ds.Tables(0).Rows.Count - 1

                ' ReadXml builds tables from the element nesting written by Save_VALNOTRA161DP_Xml:
                ' DATE becomes table 0, FILE table 1, MODEL table 2 and CONFIG table 3. Reordering
                ' those blocks in the save routine therefore breaks these indexes. If the file's
                ' TYPE differs from the model name, the settings stay unchanged and only a message
                ' is shown.
                If (ds.Tables(2).Rows(rowIndex)("TYPE") = filename_quick) Then

                    ' ReadXml infers every column as text. CByte of "3" gives 3, but text that
                    ' isn't a number from 0 to 255 throws and goes to the Catch.
                    VALNOTRA160_CONFIG.ch1_output_range = CByte((ds.Tables(3).Rows(rowIndex))("OUTPUT_1_TYPE"))
                    VALNOTRA160_CONFIG.ch2_output_range = CByte((ds.Tables(3).Rows(rowIndex))("OUTPUT_2_TYPE"))
                    VALNOTRA160_CONFIG.board_ID = CStr((ds.Tables(3).Rows(rowIndex))("Spare_ID"))
                    ' Looking up a column by name falls back to a case-insensitive match, so
                    ' "Spare_Date" finds the written Spare_DATE.
                    VALNOTRA160_CONFIG.install_date = CStr((ds.Tables(3).Rows(rowIndex))("Spare_Date"))


                    ' Decimal text is parsed with the invariant culture, so "12.5" gives 12.5 on
                    ' every machine.
                    VALNOTRA160_CONFIG.low_ch1_range = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("CH1_LOW"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.low_ch2_range = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("CH2_LOW"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.high_ch1_range = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("CH1_HIGH"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.high_ch2_range = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("CH2_HIGH"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.model_type = CByte((ds.Tables(3).Rows(rowIndex))("MODEL_CODE"))
                    VALNOTRA160_CONFIG.not_used2 = CByte((ds.Tables(3).Rows(rowIndex))("SPARE_1"))
                    VALNOTRA160_CONFIG.up_scale = CByte((ds.Tables(3).Rows(rowIndex))("UP_SCALE"))
                    VALNOTRA160_CONFIG.user_alignment_rh = CByte((ds.Tables(3).Rows(rowIndex))("RH_ALIGN_SELECT"))
                    VALNOTRA160_CONFIG.user_alignment_t = CByte((ds.Tables(3).Rows(rowIndex))("TEMP_ALIGN_SELECT"))
                    VALNOTRA160_CONFIG.display_units = CByte((ds.Tables(3).Rows(rowIndex))("DISPLAY_UNITS"))

                    VALNOTRA160_ALIGNMENT.rh_alignment_1_point = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("RH_OFFSET_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_2_point = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("RH_SPAN_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("RH_OFFSET_CORRECTION"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("RH_SPAN_CORRECTION"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("TEMP_OFFSET_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("TEMP_SPAN_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("TEMP_OFFSET_CORRECTION"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = Convert.ToDecimal((ds.Tables(3).Rows(rowIndex))("TEMP_SPAN_CORRECTION"), CultureInfo.InvariantCulture)

                    VALNOTRA160_DEVICE.board_ID = CStr((ds.Tables(3).Rows(rowIndex))("TAG_NUMBER"))
                    ' "INSTALL_Date" reaches the INSTALL_DATE column through the same
                    ' case-insensitive match.
                    VALNOTRA160_DEVICE.install_date = CStr((ds.Tables(3).Rows(rowIndex))("INSTALL_Date"))

                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If

            Next

        End If
        Catch ex As Exception
            ' Every failure, whether a missing column, a bad number or unreadable XML, shows the
            ' same wrong-model message.
            MessageBox.Show("Incorrect  file for this model")
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' The assignments in InputSetup also raise this handler, so changing the range selection shows
    ''' the warning too.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Low.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1High.ValueChanged
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Neither this handler nor the one below has a Handles clause; each only shows the warning.
    ''' </summary>
    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Warning.Visible = True
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Warning.Visible = True
    End Sub

    Private Sub RH_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RH_data.Click


    End Sub

    
    Private Sub SetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDate.Click
        ' The date is written in the current culture's short date format and only to the label.
        lblDate.Text = Today.ToShortDateString
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Resets the RH alignment to points of 10 and 90 with zero corrections, and changes the
    ''' structure and its four controls together so the two agree.
    ''' </summary>
    Private Sub ClrRHAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrRHAlign.Click

        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = 0.0
        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = 10.0
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = 0.0
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = 90.0
        RHLowPoint.Value = 10
        RHHighPoint.Value = 90
        RHalignCalLow.Text = CStr(0.0)
        RHalignCalhigh.Text = CStr(0.0)
    End Sub
End Class
