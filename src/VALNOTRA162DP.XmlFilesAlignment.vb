'XP support
#If Not DEBUG Then
Imports System.Runtime.InteropServices
#End If
'threading
Imports System.Threading
Imports System.Xml
Imports System.Text
Imports System.IO
Imports System.Data
Imports System.Management
Imports System.Math
Imports System.Globalization
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class VALNOTRA162DP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the settings held in Globals.VALNOTRA160_CONFIG, VALNOTRA160_ALIGNMENT and
    ''' VALNOTRA160_DEVICE to an XML file. The target is either a fixed quick-save path or a path
    ''' the user picks. The element layout here is what get_VALNOTRA162DP_xml reads back, so
    ''' renaming or reordering the top-level groups changes which DataSet table holds which value
    ''' there.
    ''' </summary>
    Public Sub Save_VALNOTRA162DP_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim m_specialfolder As New specialfolder
        Dim To_Day As Date
        To_Day = Date.Now
        Dim xmlPath As String
        ' Both branches below either set xmlPath or leave the method, so the writer never receives
        ' Nothing.
        xmlPath = Nothing

        Dim document As New System.Xml.XmlDocument()
        If quick = True Then
            ' Quick saves go under the common application data folder and the supplier name, with
            ' filename_quick as the file name; for example "ABC" gives ...\quick\ABC.xml. The same
            ' argument is written as MODEL/TYPE and checked on load, so save and load must pass
            ' the same value.
            xmlPath = m_specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
        Else
            'save file dialog
            Welcome.SaveFileDialog.Title = "Save File"
            ' Both filter entries are the same *.xml pattern, so FilterIndex 2 behaves exactly
            ' like index 1.
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' The dialog starts from the last path used; Globals.config_apppath is updated on a
            ' confirmed save here and on a confirmed load in get_VALNOTRA162DP_xml.
            Welcome.SaveFileDialog.FileName = Globals.config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                xmlPath = Welcome.SaveFileDialog.FileName
                Globals.config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Cancelling returns before any writer is created, so no file is created or
                ' overwritten.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        'Create a file for writing UTF-8
        Dim writer As New XmlTextWriter(xmlPath, System.Text.Encoding.UTF8)
        ' Passing True writes the XML declaration with standalone="yes".
        writer.WriteStartDocument(True)
        ' Set the formatting property of the XML Text Writer to indented 
        ' so the output is nicely formatted.
        writer.Formatting = Formatting.Indented
        ' Indentation is an optional unsigned integer value that specifies 
        ' the amount of indentation. The default is two.
        writer.Indentation = 2

        ' DataSet is the root element. Each of DATE, FILE, MODEL and CONFIG directly under it
        ' becomes its own table when the file is read into a DataSet, in this order. That is why
        ' the loader looks in Tables(2) for TYPE and in Tables(3) for the settings.
        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' WriteString takes a String, so the date is converted using the current culture's format;
        ' the loader never reads this value back.
        writer.WriteString(To_Day)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        ' The full path is stored for reference only; get_VALNOTRA162DP_xml does not read it.
        writer.WriteString(xmlPath)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        ' The loader compares this text with its own filename_quick argument and rejects the file
        ' on a mismatch.
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' CONFIG holds every setting as a flat child element, and the loader reads each one by
        ' element name as a column of Tables(3). A name changed here must also be changed there.
        writer.WriteStartElement("CONFIG")
        writer.WriteStartElement("OUTPUT_1_TYPE")
        ' WriteValue writes typed values in XML schema form, which does not depend on culture; the
        ' loader matches this by parsing decimals with InvariantCulture.
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.ch1_output_range)
        writer.WriteEndElement()

        writer.WriteStartElement("OUTPUT_2_TYPE")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.ch2_output_range)
        writer.WriteEndElement()

        writer.WriteStartElement("Spare_ID")
        ' The ID and date use WriteString, so they are stored as their text form rather than a
        ' typed XML value.
        writer.WriteString(Globals.VALNOTRA160_CONFIG.board_ID)
        writer.WriteEndElement()

        writer.WriteStartElement("Spare_DATE")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.install_date)
        writer.WriteEndElement()

        writer.WriteStartElement("CH1_LOW")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.low_ch1_range)
        writer.WriteEndElement()

        writer.WriteStartElement("CH2_LOW")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.low_ch2_range)
        writer.WriteEndElement()

        writer.WriteStartElement("CH1_HIGH")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.high_ch1_range)
        writer.WriteEndElement()

        writer.WriteStartElement("CH2_HIGH")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.high_ch2_range)
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL_CODE")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.model_type)
        writer.WriteEndElement()

        writer.WriteStartElement("SPARE_1")
        ' The value is written only so it comes back unchanged on load.
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.not_used2)
        writer.WriteEndElement()

        writer.WriteStartElement("UP_SCALE")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.up_scale)
        writer.WriteEndElement()

        writer.WriteStartElement("RH_ALIGN_SELECT")
        writer.WriteValue(Globals.VALNOTRA160_CONFIG.user_alignment_rh)
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_ALIGN_SELECT")
        ' These two go through WriteString, so the value is implicitly converted to String;
        ' loading relies on the reverse implicit conversion when the text is assigned back to the
        ' field.
        writer.WriteString(Globals.VALNOTRA160_CONFIG.user_alignment_t) 'byte
        writer.WriteEndElement()

        writer.WriteStartElement("DISPLAY_UNITS")
        writer.WriteString(Globals.VALNOTRA160_CONFIG.display_units) 'byte
        writer.WriteEndElement()

        writer.WriteStartElement("RH_OFFSET_POINT")
        ' The offset and span points and their corrections, for RH and then temperature, are the
        ' same eight fields that ClrRHAlign_Click and ClrTempAlign_Click reset and that the align
        ' buttons refresh in the editor.
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.rh_alignment_1_point) 'decimal
        writer.WriteEndElement()

        writer.WriteStartElement("RH_SPAN_POINT")
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.rh_alignment_2_point) ' decimal
        writer.WriteEndElement()

        writer.WriteStartElement("RH_OFFSET_CORRECTION")
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.rh_alignment_1_correction) 'decimal
        writer.WriteEndElement()

        writer.WriteStartElement("RH_SPAN_CORRECTION")
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.rh_alignment_2_correction) 'decimal
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_OFFSET_POINT")
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_1_point) 'decimal
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_SPAN_POINT")
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_2_point) 'decimal
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_OFFSET_CORRECTION")
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction) 'decimal
        writer.WriteEndElement()

        writer.WriteStartElement("TEMP_SPAN_CORRECTION")
        writer.WriteValue(Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction) 'decimal
        writer.WriteEndElement()

        'device level
        writer.WriteStartElement("TAG_NUMBER")
        ' The device-level tag and install date are saved separately from Spare_ID and Spare_DATE,
        ' which come from the config record, even though both records have board_ID and
        ' install_date fields.
        writer.WriteString(Globals.VALNOTRA160_DEVICE.board_ID)
        writer.WriteEndElement()

        writer.WriteStartElement("INSTALL_DATE")
        writer.WriteString(Globals.VALNOTRA160_DEVICE.install_date)
        writer.WriteEndElement()

        ' Ends CONFIG. Close then ends the still-open DataSet root element and flushes the file.
        writer.WriteEndElement()
        writer.Close()
    End Sub
    ''' <summary>
    ''' Loads a file written by Save_VALNOTRA162DP_Xml back into the shared Globals records. The
    ''' file comes from the quick-save path for filename_quick or from a user-chosen file, and it is
    ''' applied only when its MODEL/TYPE equals filename_quick.
    ''' </summary>
    Public Sub get_VALNOTRA162DP_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim m_specialfolder As New specialfolder
        Dim ds As New DataSet
        Dim xmlFile As String = ""
        If quick = True Then
            xmlFile = m_specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
            ' The Then branch is empty, so only the missing-file case acts: it shows a message and
            ' leaves the globals unchanged.
            If (File.Exists(xmlFile)) Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else


            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = Globals.config_apppath

            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2

            Welcome.LoadFileDialog.RestoreDirectory = True


            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then


                xmlFile = Welcome.LoadFileDialog.FileName
                Globals.config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling the dialog loads nothing and shows no message, unlike the quick path.
                Exit Sub
            End If
        End If

        Dim settings As New XmlReaderSettings()
        ' DTDs are refused and no resolver is set, so a file with a DOCTYPE makes the read throw
        ' instead of expanding entities; that exception is not caught in this method.
        settings.DtdProcessing = DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(xmlFile, settings)
            ' ReadXml infers a schema. Each element directly under the root becomes a table in
            ' document order, and the leaf children of CONFIG become string columns of one row in
            ' that table.
            ds.ReadXml(reader)
        End Using
        Dim j As Integer

        ' Fewer than four tables means the file has no CONFIG group after DATE, FILE and MODEL, so
        ' it is rejected.
        If ds.Tables.Count > 3 Then
            ' The loop runs over the rows of table 0. A file written by Save_VALNOTRA162DP_Xml has one
            ' DATE row, so one settings row is applied.
            For j = 0 To ds.Tables(0).Rows.Count - 1
                ' Compares the stored TYPE text with filename_quick. On a mismatch it shows the
                ' message and leaves every global as it was.
                If (ds.Tables(2).Rows(j)("TYPE") = filename_quick) Then
                    ' Plain assignments from the Object cell rely on late-bound conversion to each
                    ' field's type. If a value will not convert, the assignment throws, and the
                    ' fields already set in this block stay changed.
                    Globals.VALNOTRA160_CONFIG.ch1_output_range = ds.Tables(3).Rows(j)("OUTPUT_1_TYPE")
                    Globals.VALNOTRA160_CONFIG.ch2_output_range = ds.Tables(3).Rows(j)("OUTPUT_2_TYPE")
                    Globals.VALNOTRA160_CONFIG.board_ID = ds.Tables(3).Rows(j)("Spare_ID")
                    Globals.VALNOTRA160_CONFIG.install_date = ds.Tables(3).Rows(j)("Spare_Date")
                    ' Cells hold strings written in invariant form, so "12.5" is parsed with
                    ' InvariantCulture; under a culture that uses a comma as the decimal
                    ' separator, a culture-dependent parse would misread it.
                    Globals.VALNOTRA160_CONFIG.low_ch1_range = Convert.ToDecimal(ds.Tables(3).Rows(j)("CH1_LOW"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_CONFIG.low_ch2_range = Convert.ToDecimal(ds.Tables(3).Rows(j)("CH2_LOW"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_CONFIG.high_ch1_range = Convert.ToDecimal(ds.Tables(3).Rows(j)("CH1_HIGH"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_CONFIG.high_ch2_range = Convert.ToDecimal(ds.Tables(3).Rows(j)("CH2_HIGH"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_CONFIG.model_type = ds.Tables(3).Rows(j)("MODEL_CODE")
                    Globals.VALNOTRA160_CONFIG.not_used2 = ds.Tables(3).Rows(j)("SPARE_1")
                    Globals.VALNOTRA160_CONFIG.up_scale = ds.Tables(3).Rows(j)("UP_SCALE")
                    Globals.VALNOTRA160_CONFIG.user_alignment_rh = ds.Tables(3).Rows(j)("RH_ALIGN_SELECT")
                    Globals.VALNOTRA160_CONFIG.user_alignment_t = ds.Tables(3).Rows(j)("TEMP_ALIGN_SELECT")
                    Globals.VALNOTRA160_CONFIG.display_units = ds.Tables(3).Rows(j)("DISPLAY_UNITS")

                    Globals.VALNOTRA160_ALIGNMENT.rh_alignment_1_point = Convert.ToDecimal(ds.Tables(3).Rows(j)("RH_OFFSET_POINT"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_ALIGNMENT.rh_alignment_2_point = Convert.ToDecimal(ds.Tables(3).Rows(j)("RH_SPAN_POINT"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = Convert.ToDecimal(ds.Tables(3).Rows(j)("RH_OFFSET_CORRECTION"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = Convert.ToDecimal(ds.Tables(3).Rows(j)("RH_SPAN_CORRECTION"), CultureInfo.InvariantCulture)

                    Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = Convert.ToDecimal(ds.Tables(3).Rows(j)("TEMP_OFFSET_POINT"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = Convert.ToDecimal(ds.Tables(3).Rows(j)("TEMP_SPAN_POINT"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = Convert.ToDecimal(ds.Tables(3).Rows(j)("TEMP_OFFSET_CORRECTION"), CultureInfo.InvariantCulture)
                    Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = Convert.ToDecimal(ds.Tables(3).Rows(j)("TEMP_SPAN_CORRECTION"), CultureInfo.InvariantCulture)

                    Globals.VALNOTRA160_DEVICE.board_ID = ds.Tables(3).Rows(j)("TAG_NUMBER")
                    ' Column lookup by name in a DataTable is case-insensitive, so INSTALL_Date
                    ' finds the INSTALL_DATE column written by the save, as Spare_Date did for
                    ' Spare_DATE above.
                    Globals.VALNOTRA160_DEVICE.install_date = ds.Tables(3).Rows(j)("INSTALL_Date")
                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next j
        Else
            ' Reached when CONFIG is absent, for example for a file saved by a different form
            ' whose layout has fewer groups.
            MessageBox.Show("Incorrect  file for this model")
        End If


    End Sub

    ''' <summary>
    ''' Any change to the channel 1 range shows Warning to mark unsaved edits; WriteAlignment_Click
    ''' hides it again only after a successful write.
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

    ''' <summary>
    ''' Puts today's date in the label, in the short date format of the current culture, and marks
    ''' the editor as changed.
    ''' </summary>
    Private Sub SetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDate.Click
        lblDate.Text = Today.ToShortDateString()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Resets the global RH alignment and the editor fields together to points 10 and 90 with zero
    ''' corrections; nothing is sent to the device until a write.
    ''' </summary>
    Private Sub ClrRHAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrRHAlign.Click
        Globals.VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = 0
        Globals.VALNOTRA160_ALIGNMENT.rh_alignment_1_point = 10
        Globals.VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = 0
        Globals.VALNOTRA160_ALIGNMENT.rh_alignment_2_point = 90
        RHLowPoint.Value = 10
        RHHighPoint.Value = 90
        RHalignCalLow.Text = 0
        RHalignCalhigh.Text = 0
    End Sub

    ''' <summary>
    ''' Same reset for temperature, with points 0 and 50 and zero corrections, again only in memory
    ''' and on screen.
    ''' </summary>
    Private Sub ClrTempAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClrTempAlign.Click
        Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = 0
        Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = 0
        Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = 0
        Globals.VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = 50
        TempLowPoint.Value = 0
        TempHighpoint.Value = 50
        TempAlignCalLow.Text = 0
        TempAlignCalHigh.Text = 0
    End Sub

    ''' <summary>
    ''' Re-runs InputSetup each time the channel 2 selection changes.
    ''' </summary>
    Private Sub Ch2Select_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch2Select.SelectedIndexChanged
        InputSetup()
    End Sub

    Private Sub DisplaySelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sort_display()
    End Sub

    ''' <summary>
    ''' Resets all nine readouts to black first, so only the current DisplaySelect choice ends up
    ''' red. Index 5 highlights RH with the Celsius ambient and dew point. Any index not matched
    ''' above, including -1 when nothing is selected, falls to the Else and highlights RH with the
    ''' Fahrenheit ones.
    ''' </summary>
    Private Sub sort_display()

        RH_data.ForeColor = System.Drawing.Color.Black
        Tamb_DataC.ForeColor = System.Drawing.Color.Black
        Tamb_DataF.ForeColor = System.Drawing.Color.Black
        Tdiff_data_c.ForeColor = System.Drawing.Color.Black
        Tdiff_data_F.ForeColor = System.Drawing.Color.Black
        DewPointC.ForeColor = System.Drawing.Color.Black
        DewPointF.ForeColor = System.Drawing.Color.Black
        CH1_data.ForeColor = System.Drawing.Color.Black
        CH2_Data.ForeColor = System.Drawing.Color.Black

        If DisplaySelect.SelectedIndex = 0 Then ' rh
            RH_data.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 1 Then 'Tdb
            Tamb_DataC.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 2 Then
            Tamb_DataF.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 3 Then 'dewpoint
            DewPointC.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 4 Then
            DewPointF.ForeColor = Color.Red
        ElseIf DisplaySelect.SelectedIndex = 5 Then
            DewPointC.ForeColor = Color.Red
            Tamb_DataC.ForeColor = Color.Red
            RH_data.ForeColor = Color.Red
        Else
            DewPointF.ForeColor = Color.Red
            Tamb_DataF.ForeColor = Color.Red
            RH_data.ForeColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Stops Timer1 while the alignment is read from the device into Globals.VALNOTRA160_ALIGNMENT,
    ''' then copies it to the editor with config_to_editor. Any runtime error jumps to
    ''' error_capture, which only restarts the timer and restores the cursor.
    ''' </summary>
    Private Sub ReadAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo error_capture
        Me.Cursor = Cursors.WaitCursor
        Dim read_ftdi_error As Globals.FT_ERRORS
        read_ftdi_error = USB_LOOP.Command_READ_VALNOTRA160_ALIGNMENT(dserial, Globals.VALNOTRA160_ALIGNMENT)
        config_to_editor()
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
error_capture:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' A True result from either helper counts as failure. If editorToconfig returns True, the
    ''' empty branch drops through End If into error_point without touching the device.
    ''' alignment_to_device runs only when editorToconfig returned False, and only two False results
    ''' reach the success branch.
    ''' </summary>
    Private Sub WriteAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo error_point
        clear_process_data()
        If editorToconfig() Then
        ElseIf alignment_to_device() Then

            GoTo error_point
        Else

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Warning.Visible = False

            Exit Sub
        End If

' Reached by the GoTo, by a runtime error, or by falling through after editorToconfig fails.
' Warning stays visible because the device was not updated.
error_point:

        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' This handler is the one bound to DisplaySelect, so a selection change both re-colours the
    ''' readouts and marks the editor as changed.
    ''' </summary>
    Private Sub DisplaySelect_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplaySelect.SelectedIndexChanged
        sort_display()
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then sends the RH offset alignment at RHLowPoint to the device.
    ''' Afterwards it reads the whole alignment back to refresh all eight editor fields. The point
    ''' is sent as text in "###0.0" form, so 5 becomes "5.0" and 12.34 becomes "12.3".
    ''' </summary>
    Private Sub SetRHUserLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserLow.Click
        Dim readBack As New Globals.VALNOTRA160_ALIGNMENT_DATA
        Dim msg As String
        Dim answer As MsgBoxResult
        msg = "Are you sure you want to Align High RH offset  at " & Format$(RHLowPoint.Value, "###0.0") & " % RH ?"
        ' Errors raised even during the prompt go to error_trap.
        On Error GoTo error_trap
        answer = MsgBox(msg, MsgBoxStyle.YesNo)
        If (answer = MsgBoxResult.No) Then
            Exit Sub
        End If

        ' Clears the handler and immediately re-arms the same one, so error_trap stays in force
        ' for the rest of the method.
        On Error GoTo 0

        On Error GoTo error_trap
        Me.Cursor = Cursors.WaitCursor

        ' Stops Timerscan so its polling does not run between the align command and the read-back;
        ' nothing in this method turns it back on.
        Timerscan.Enabled = False
        'pauses everything
        Me.Refresh()

        Dim ftdi_error As Globals.FT_ERRORS
        ftdi_error = USB_LOOP.Command_ALIGN_RH_1(dserial, Format$(RHLowPoint.Value, "###0.0"))
        If (ftdi_error <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("Alignment did not work")
        End If

        ' The alignment is read back even when the align command failed, so the fields show what
        ' the device actually holds. It is read into readBack, so Globals.VALNOTRA160_ALIGNMENT is not
        ' changed here.
        ftdi_error = USB_LOOP.Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)

        If (ftdi_error <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("Error reading alignment data")
        Else
            ' The formatted string is converted back to a number for Value, so the editor shows
            ' values rounded to one decimal, such as 12.3 for 12.34.
            RHLowPoint.Value = Format$(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format$(readBack.rh_alignment_2_point, "###0.0")


            TempLowPoint.Value = Format$(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format$(readBack.temperature_alignment_2_point, "###0.0")

            RHalignCalLow.Text = Format$(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format$(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format$(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format$(readBack.temperature_alignment_2_correction, "###0.0")

        End If

        ' Passes 1 as sender and Nothing as the event arguments, so that handler must not rely on
        ' either.
        ToolStripButton1_Click(1, Nothing) 'all commands restart from reading data

        Me.Cursor = Cursors.Default

        Exit Sub
        'if the command fails, notify the user and exit,
error_trap:
        ' After the message, Resume Next continues with the statement after the one that failed. A
        ' failed align call therefore still goes on to the read-back and the refresh.
        MsgBox("Alignment did not work")

        Me.Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' Same flow as SetRHUserLow_Click, but sends the span alignment at RHHighPoint through
    ''' Command_ALIGN_RH_2, then reads all eight alignment values back into readBack and the editor.
    ''' </summary>
    Private Sub SetRHUserhigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetRHUserhigh.Click
        Dim readBack As New Globals.VALNOTRA160_ALIGNMENT_DATA
        Dim msg As String
        Dim answer As MsgBoxResult
        msg = "Are you sure you want to Align High RH span at " & Format$(RHHighPoint.Value, "###0.0") & " % RH ?"
        On Error GoTo error_trap
        answer = MsgBox(msg, MsgBoxStyle.YesNo)
        If (answer = MsgBoxResult.No) Then
            Exit Sub
        End If

        On Error GoTo 0

        ' As in the offset handler, this re-arms error_trap right after clearing it, so the
        ' handler stays active through the device calls.
        On Error GoTo error_trap
        Me.Cursor = Cursors.WaitCursor

        Timerscan.Enabled = False
        'pauses everything
        Me.Refresh()

        Dim ftdi_error As Globals.FT_ERRORS
        ftdi_error = USB_LOOP.Command_ALIGN_RH_2(dserial, Format$(RHHighPoint.Value, "###0.0"))
        If (ftdi_error <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("Alignment did not work")
        End If

        ' This is read back whatever the align result was, and into readBack only.
        ftdi_error = USB_LOOP.Command_READ_VALNOTRA160_ALIGNMENT(dserial, readBack)

        If (ftdi_error <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("Error reading alignment data")
        Else
            RHLowPoint.Value = Format$(readBack.rh_alignment_1_point, "###0.0")
            RHHighPoint.Value = Format$(readBack.rh_alignment_2_point, "###0.0")


            TempLowPoint.Value = Format$(readBack.temperature_alignment_1_point, "###0.0")
            TempHighpoint.Value = Format$(readBack.temperature_alignment_2_point, "###0.0")

            RHalignCalLow.Text = Format$(readBack.rh_alignment_1_correction, "###0.0")
            RHalignCalhigh.Text = Format$(readBack.rh_alignment_2_correction, "###0.0")
            TempAlignCalLow.Text = Format$(readBack.temperature_alignment_1_correction, "###0.0")
            TempAlignCalHigh.Text = Format$(readBack.temperature_alignment_2_correction, "###0.0")

        End If

        ' Called with the same placeholder arguments as in the offset handler, after the editor
        ' fields are refreshed.
        ToolStripButton1_Click(1, Nothing) 'all commands restart from reading data

        Me.Cursor = Cursors.Default

        Exit Sub
        'if the command fails, notify the user and exit,
error_trap:
        MsgBox("Alignment did not work")

        Me.Cursor = Cursors.Default

        ' Resumes at the statement after the failing one, so the method still reaches the refresh
        ' and its normal exit.
        Resume Next
    End Sub
End Class
