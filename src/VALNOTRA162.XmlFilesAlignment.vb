' Saves and loads the device's configuration and alignment settings as an XML file, and handles
' the form's alignment editing events. Save_VALNOTRA162_Xml writes the VALNOTRA160_CONFIG,
' VALNOTRA160_ALIGNMENT and VALNOTRA160_DEVICE fields under a CONFIG element. get_VALNOTRA162_xml
' reads that same layout back through a DataSet, so the two must keep matching element names and
' section order. Both use either a fixed quick-save path built from filename_quick or a file
' dialog seeded from config_apppath, which each confirmed dialog updates with the chosen path. The
' alignment buttons send one offset or span point to the device, read the whole alignment block
' back and show it, while edit handlers show Warning until WriteAlignment_Click succeeds.
Imports System.IO
Imports System.Xml
Imports System.Globalization

Partial Public Class VALNOTRA162
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the current in-memory settings to XML. With quick True the file goes, with no prompt,
    ''' to a fixed folder under the common application data folder and is named after
    ''' filename_quick. Otherwise the user picks the path, and cancelling shows a message and writes
    ''' nothing. filename_quick is also stored as MODEL/TYPE, which get_VALNOTRA162_xml compares on
    ''' load, so a file saved for one model is refused when loading for another.
    ''' </summary>
    Public Sub Save_VALNOTRA162_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim myspecialfolder As New specialfolder
        ' Captured before any dialog is shown, so FILE_CREATED is the time the save was requested,
        ' not the time the user confirmed the path.
        Dim datafile As System.DateTime = DateTime.Now

        Dim name As String
        Dim xmlFile As XmlDocument
        Dim writer As XmlTextWriter

        name = vbNullString

        xmlFile = New XmlDocument

        If quick = True Then
            ' Example: with filename_quick "A1" the path ends in \USB_Link\quick\A1.xml. The
            ' folder is not created here, so it must already exist for the writer to open the
            ' file.
            name = myspecialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        Else

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' Seeds the dialog with config_apppath, which both this method and get_VALNOTRA162_xml
            ' set after a confirmed dialog, so the user starts from the last file chosen.
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                name = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Exit Sub

            End If

        End If
        ' Creating the writer opens the file for writing and replaces any existing file of that
        ' name; the file stays open until writer.Close at the end.
        writer = New XmlTextWriter(name, System.Text.Encoding.UTF8)
        ' Passing True marks the XML declaration as standalone="yes"; indentation of 2 spaces
        ' keeps the file readable by hand.
        writer.WriteStartDocument(True)
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2

        writer.WriteStartElement("DataSet")

        ' Create file creation date
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' The DateTime is converted to text implicitly, so its format follows the machine's
        ' current culture; get_VALNOTRA162_xml never reads this value back.
        writer.WriteString(datafile)
        writer.WriteEndElement()
        writer.WriteEndElement()

        'Create file name
        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        ' Stores the full path the file was written to. Loading ignores it, so it is informational
        ' only.
        writer.WriteString(name)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        ' MODEL/TYPE holds filename_quick even for dialog saves, and it is the only value checked
        ' on load to accept the file.
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' CONFIG holds the VALNOTRA160_CONFIG, VALNOTRA160_ALIGNMENT and VALNOTRA160_DEVICE fields as one flat
        ' row. Each element name is also the column name that get_VALNOTRA162_xml reads back, so
        ' renaming one here means renaming it there too.
        writer.WriteStartElement("CONFIG")

        writer.WriteStartElement("OUTPUT_1_TYPE")
        ' WriteValue formats numbers by XML rules, independent of the current culture, which is
        ' why the reader converts the Decimal columns with InvariantCulture.
        writer.WriteValue(VALNOTRA160_CONFIG.ch1_output_range)
        writer.WriteEndElement()

        writer.WriteStartElement("OUTPUT_2_TYPE")
        writer.WriteValue(VALNOTRA160_CONFIG.ch2_output_range)
        writer.WriteEndElement()

        writer.WriteStartElement("Spare_ID")
        ' WriteString fields are written as their text; the reader assigns them back with no
        ' explicit conversion.
        writer.WriteString(VALNOTRA160_CONFIG.board_ID)
        writer.WriteEndElement()

        writer.WriteStartElement("Spare_DATE")
        writer.WriteValue(VALNOTRA160_CONFIG.install_date)
        writer.WriteEndElement()

        writer.WriteStartElement("CH1_LOW")
        writer.WriteValue(VALNOTRA160_CONFIG.low_ch1_range)
        writer.WriteEndElement()

        writer.WriteStartElement("CH2_LOW")
        writer.WriteValue(VALNOTRA160_CONFIG.low_ch2_range)
        writer.WriteEndElement()

        writer.WriteStartElement("CH1_HIGH")
        writer.WriteValue(VALNOTRA160_CONFIG.high_ch1_range)
        writer.WriteEndElement()

        writer.WriteStartElement("CH2_HIGH")
        writer.WriteValue(VALNOTRA160_CONFIG.high_ch2_range)
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL_CODE")
        writer.WriteValue(VALNOTRA160_CONFIG.model_type)
        writer.WriteEndElement()

        writer.WriteStartElement("SPARE_1")
        writer.WriteValue(VALNOTRA160_CONFIG.not_used2)
        writer.WriteEndElement()

        writer.WriteStartElement("UP_SCALE")
        writer.WriteValue(VALNOTRA160_CONFIG.up_scale)
        writer.WriteEndElement()

        writer.WriteStartElement("RH_ALIGN_SELECT")
        writer.WriteValue(VALNOTRA160_CONFIG.user_alignment_rh)
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_ALIGN_SELECT")
        writer.WriteString(VALNOTRA160_CONFIG.user_alignment_t)
        writer.WriteEndElement()

        writer.WriteStartElement("DISPLAY_UNITS")
        writer.WriteString(VALNOTRA160_CONFIG.display_units)
        writer.WriteEndElement()


        writer.WriteStartElement("RH_OFFSET_POINT")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.rh_alignment_1_point)
        writer.WriteEndElement()

        writer.WriteStartElement("RH_SPAN_POINT")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.rh_alignment_2_point)
        writer.WriteEndElement()

        writer.WriteStartElement("RH_OFFSET_CORRECTION")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.rh_alignment_1_correction)
        writer.WriteEndElement()

        writer.WriteStartElement("RH_SPAN_CORRECTION")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.rh_alignment_2_correction)
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_OFFSET_POINT")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.temperature_alignment_1_point)
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_SPAN_POINT")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.temperature_alignment_2_point)
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_OFFSET_CORRECTION")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction)
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_SPAN_CORRECTION")
        writer.WriteValue(VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction)
        writer.WriteEndElement()

        writer.WriteStartElement("TAG_NUMBER")
        writer.WriteString(VALNOTRA160_DEVICE.board_ID)
        writer.WriteEndElement()

        writer.WriteStartElement("INSTALL_DATE")
        writer.WriteString(VALNOTRA160_DEVICE.install_date)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' Close flushes the buffered output and releases the file; until this runs the file on
        ' disk may be incomplete.
        writer.Close()
    End Sub

    ''' <summary>
    ''' Loads a setup file into VALNOTRA160_CONFIG, VALNOTRA160_ALIGNMENT and VALNOTRA160_DEVICE. The values are
    ''' applied only when the file's MODEL/TYPE equals filename_quick. Otherwise the current values
    ''' stay as they are.
    ''' </summary>
    Public Sub get_VALNOTRA162_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim myspecialfolder As New specialfolder

        Dim name As String
        ' Used only to parse the file; its tables are read by position, not by name.
        Dim xmlds As DataSet = New DataSet()
        Dim i As Integer


        name = ""


        ' Quick mode builds the same path Save_VALNOTRA162_Xml uses for filename_quick. It stops
        ' with a message when that file is absent, so all settings stay untouched.
        If quick = True Then
            name = myspecialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

            If File.Exists(name) Then
            Else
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
                name = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName

            Else
                ' Cancelling the dialog returns silently with nothing changed.
                Exit Sub
            End If

        End If


        ' ReadXml infers one table for each element that has child elements. The layout written by
        ' Save_VALNOTRA162_Xml therefore gives one row in each of tables 0 to 3.
        xmlds.ReadXml(name)

        ' Fewer than four tables means the file lacks one of the DATE, FILE, MODEL or CONFIG
        ' sections, or has another layout, so nothing is loaded.
        If xmlds.Tables.Count > 3 Then

            ' Row i of table 0 is paired with row i of tables 2 and 3. A file from Save_VALNOTRA162_Xml
            ' has one row, so this runs once.
            For i = 0 To xmlds.Tables(0).Rows.Count - 1

                ' Inferred columns hold strings, so TYPE is compared as text with filename_quick;
                ' a file saved with "A1" loads only when this method is called with "A1".
                If xmlds.Tables(2).Rows(i)("TYPE") = filename_quick Then

                    'this is the right file for this model
                    VALNOTRA160_CONFIG.ch1_output_range = xmlds.Tables(3).Rows(i)("OUTPUT_1_TYPE")
                    VALNOTRA160_CONFIG.ch2_output_range = xmlds.Tables(3).Rows(i)("OUTPUT_2_TYPE")
                    VALNOTRA160_CONFIG.board_ID = xmlds.Tables(3).Rows(i)("Spare_ID")
                    VALNOTRA160_CONFIG.install_date = xmlds.Tables(3).Rows(i)("Spare_Date")
                    ' Decimal columns are converted explicitly with InvariantCulture to match the
                    ' culture-free text from WriteValue, so "12.5" reads as 12.5 even where the
                    ' local decimal separator is a comma. The other columns are assigned as
                    ' strings and rely on implicit conversion to each field's type.
                    VALNOTRA160_CONFIG.low_ch1_range = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("CH1_LOW"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.low_ch2_range = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("CH2_LOW"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.high_ch1_range = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("CH1_HIGH"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.high_ch2_range = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("CH2_HIGH"), CultureInfo.InvariantCulture)
                    VALNOTRA160_CONFIG.model_type = xmlds.Tables(3).Rows(i)("MODEL_CODE")
                    VALNOTRA160_CONFIG.not_used2 = xmlds.Tables(3).Rows(i)("SPARE_1")
                    VALNOTRA160_CONFIG.up_scale = xmlds.Tables(3).Rows(i)("UP_SCALE")
                    VALNOTRA160_CONFIG.user_alignment_rh = xmlds.Tables(3).Rows(i)("RH_ALIGN_SELECT")
                    VALNOTRA160_CONFIG.user_alignment_t = xmlds.Tables(3).Rows(i)("TEMP_ALIGN_SELECT")
                    VALNOTRA160_CONFIG.display_units = xmlds.Tables(3).Rows(i)("DISPLAY_UNITS")

                    VALNOTRA160_ALIGNMENT.rh_alignment_1_point = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("RH_OFFSET_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_2_point = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("RH_SPAN_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("RH_OFFSET_CORRECTION"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("RH_SPAN_CORRECTION"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("TEMP_OFFSET_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("TEMP_SPAN_POINT"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("TEMP_OFFSET_CORRECTION"), CultureInfo.InvariantCulture)
                    VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = Convert.ToDecimal(xmlds.Tables(3).Rows(i)("TEMP_SPAN_CORRECTION"), CultureInfo.InvariantCulture)
                    ' TAG_NUMBER and INSTALL_DATE fill VALNOTRA160_DEVICE, while Spare_ID and
                    ' Spare_DATE above fill the same-named fields of VALNOTRA160_CONFIG.
                    VALNOTRA160_DEVICE.board_ID = xmlds.Tables(3).Rows(i)("TAG_NUMBER")
                    VALNOTRA160_DEVICE.install_date = xmlds.Tables(3).Rows(i)("INSTALL_Date")

                Else
                    ' Shown once for each row whose TYPE differs; a single-row file gives one
                    ' message, and no field is changed.
                    MessageBox.Show("Incorrect  file for this model")
                End If

            Next
        Else
            MessageBox.Show("Incorrect  file for this model")
        End If

    End Sub

    ''' <summary>
    ''' Shows Warning; only WriteAlignment_Click hides it again, after a successful write.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1Low.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1High.ValueChanged
        Warning.Visible = True
    End Sub


    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Warning.Visible = True
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Warning.Visible = True
    End Sub

    Private Sub RH_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RH_data.Click

    End Sub

    Private Sub SetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDate.Click
        ' Fills the label with today's date in the current culture's short format; the date is not
        ' sent anywhere here.
        lblDate.Text = Today.ToShortDateString
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Resets the RH alignment to its default points, 10 and 90, with zero corrections, both in
    ''' VALNOTRA160_ALIGNMENT and in the matching controls. Nothing is sent to the device here, and
    ''' Warning is not shown.
    ''' </summary>
    Private Sub ClrRHAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrRHAlign.Click
        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = 10
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = 90
        RHLowPoint.Value = 10
        RHHighPoint.Value = 90
        RHalignCalLow.Text = 0.0
        RHalignCalhigh.Text = 0.0

    End Sub

    ''' <summary>
    ''' Same reset for temperature, with default points 0 and 50 and zero corrections.
    ''' </summary>
    Private Sub ClrTempAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrTempAlign.Click
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = 50
        TempLowPoint.Value = 0
        TempHighpoint.Value = 50
        TempAlignCalLow.Text = 0.0
        TempAlignCalHigh.Text = 0.0
    End Sub

    Private Sub Ch2Select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch2Select.SelectedIndexChanged
        InputSetup()
        Warning.Visible = True
    End Sub

    Private Sub DisplaySelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sort_display()
    End Sub

    ''' <summary>
    ''' Sets the text colour of the nine readout labels back to black; the DisplaySelect handlers
    ''' call it on a selection change.
    ''' </summary>
    Private Sub sort_display()
        RH_data.ForeColor = Color.Black
        Tamb_DataC.ForeColor = Color.Black
        Tamb_DataF.ForeColor = Color.Black
        Tdiff_data_c.ForeColor = Color.Black
        Tdiff_data_F.ForeColor = Color.Black
        DewPointC.ForeColor = Color.Black
        DewPointF.ForeColor = Color.Black
        CH1_data.ForeColor = Color.Black
        CH2_Data.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Reads the alignment block from the device into VALNOTRA160_ALIGNMENT, then calls
    ''' config_to_editor. A failing status and a runtime error both go to ErrorHandler, which shows
    ''' one message. Timer1 is stopped for the exchange, and on both paths it is re-enabled and the
    ''' cursor restored.
    ''' </summary>
    Private Sub ReadAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor 'go to wait mode
        Dim ftStatus As FT_ERRORS

        On Error GoTo ErrorHandler
        Me.Cursor = Cursors.WaitCursor 'go to wait mode

        ftStatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ErrorHandler
        End If


        ' Reached only when the read returned FT_OK.
        config_to_editor()

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        MsgBox("Error reading alignment data")
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Writes the editor's values to the device in two steps, editorToconfig then
    ''' alignment_to_device. Each returns True on failure, which jumps to ErrorHandler. Warning is
    ''' hidden only when both succeed and stays visible otherwise.
    ''' </summary>
    Private Sub WriteAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor 'go to wait mode

        'we are writing to device

        Dim result As Boolean

        On Error GoTo ErrorHandler

        clear_process_data()

        result = editorToconfig()
        If result Then
            GoTo ErrorHandler
        End If

        result = alignment_to_device()
        If result Then
            GoTo ErrorHandler
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub
ErrorHandler:
        MsgBox("error loading data")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Exit Sub


    End Sub

    Private Sub DisplaySelect_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sort_display()
    End Sub

    ''' <summary>
    ''' Aligns the RH offset point at the value in RHLowPoint after a Yes/No confirmation. It then
    ''' reads the whole alignment block back, so every alignment control shows what the device now
    ''' holds.
    ''' </summary>
    Private Sub SetRHUserLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserLow.Click

        Dim readBack As VALNOTRA160_ALIGNMENT_DATA
        Dim retval As FT_ERRORS
        Dim prompt As String

        prompt = "Are you sure you want to Align High RH offset  at " +
                    Format(RHLowPoint.Value, "###0.0") + " % RH ?"
        On Error GoTo ErrorHandler

        ' Answering No leaves the device and the controls unchanged.
        If MsgBox(prompt, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        On Error GoTo ErrorHandler


        Me.Cursor = Cursors.WaitCursor 'go to wait mode
        Timerscan.Enabled = False
        Refresh()

        ' The point is sent as text formatted with "###0.0", so 10 becomes "10.0" and 7.36 becomes
        ' "7.4". A failed status only shows a message, and the read-back below still runs so the
        ' controls reflect the device.
        retval = Command_ALIGN_RH_1(dserial, Format(RHLowPoint.Value, "###0.0"))
        If retval <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        retval = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If retval <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")
        Else
            ' All eight alignment controls are refreshed, not only the RH low point, because the
            ' read returns the full alignment block.
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If


        ' Called with 1 as sender and Nothing as event args after the alignment, whether or not
        ' the read-back succeeded.
        ToolStripButton1_Click(1, Nothing)

        Me.Cursor = Cursors.Default
        Exit Sub

' Resume Next continues at the statement after the one that failed, so the remaining steps still
' run after the message.
ErrorHandler:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence as SetRHUserLow_Click, for the RH span point in RHHighPoint sent with
    ''' Command_ALIGN_RH_2.
    ''' </summary>
    Private Sub SetRHUserhigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserhigh.Click
        Dim readBack As VALNOTRA160_ALIGNMENT_DATA
        Dim retval As FT_ERRORS
        Dim prompt As String

        prompt = "Are you sure you want to Align High RH span at " +
                    Format(RHHighPoint.Value, "###0.0") + " % RH ?"
        On Error GoTo ErrorHandler

        If MsgBox(prompt, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        On Error GoTo ErrorHandler


        Me.Cursor = Cursors.WaitCursor 'go to wait mode
        Timerscan.Enabled = False
        Refresh()

        retval = Command_ALIGN_RH_2(dserial, Format(RHHighPoint.Value, "###0.0"))
        If retval <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        retval = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If retval <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")
        Else
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If


        ToolStripButton1_Click(1, Nothing)

        Me.Cursor = Cursors.Default
        Exit Sub

ErrorHandler:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence for the temperature offset point in TempLowPoint, sent with Command_ALIGN_T_1;
    ''' the prompt shows the value in °C.
    ''' </summary>
    Private Sub SetTempUserLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetTempUserLow.Click
        Dim readBack As VALNOTRA160_ALIGNMENT_DATA
        Dim retval As FT_ERRORS
        Dim prompt As String

        prompt = "Are you sure you want to Align temperature offset  at " +
                    Format(TempLowPoint.Value, "###0.0") + " °C ?"
        On Error GoTo ErrorHandler

        If MsgBox(prompt, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        On Error GoTo ErrorHandler


        Me.Cursor = Cursors.WaitCursor 'go to wait mode
        Timerscan.Enabled = False
        Refresh()

        ' Same "###0.0" text as the RH points, so 25 is sent as "25.0".
        retval = Command_ALIGN_T_1(dserial, Format(TempLowPoint.Value, "###0.0"))
        If retval <> FT_ERRORS.FT_OK Then
            MsgBox("Alignment did not work")
        End If

        retval = Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)
        If retval <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading alignment data")
        Else
            RHLowPoint.Value = Format(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format(readBack.rh_alignment_2_point, "###0.0")
            TempLowPoint.Value = Format(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format(readBack.temperature_alignment_2_point, "###0.0")
            RHalignCalLow.Text = Format(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format(readBack.temperature_alignment_2_correction, "###0.0")
        End If


        ToolStripButton1_Click(1, Nothing)

        Me.Cursor = Cursors.Default
        Exit Sub

ErrorHandler:
        MsgBox("Alignment did not work")
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

End Class
