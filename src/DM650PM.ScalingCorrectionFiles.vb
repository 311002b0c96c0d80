' Part of the DM650PM form that converts the transmitter's range in bar into the display unit the
' user has chosen. It also handles the X-Y profile and preset-pressure switches, and it saves and
' loads calibration-correction tables as XML. scale_to_units picks the unit from
' DM600_config.int(2) and converts TX_min_BAR and TX_max_BAR. It stores the results in
' DM600_config and the range controls, then calls the range and grid-drawing routines. The shared
' loading flag is raised around control updates so that change handlers which test it do nothing
' while values are set from code. Instrument writes go through Command_WRITE_DM6x0PM_INT and
' Command_WRITE_DM6x0PM_FLOAT on dserial, and the order of elements in the correction file fixes
' the table numbers that the loader reads.
Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Derives the display range from TX_min_BAR and TX_max_BAR in the unit chosen by
    ''' DM600_config.int(2). It then writes that range to floats(2) and floats(3), the range
    ''' controls and the text boxes before redrawing. The bar limits go into floats(0) and floats(1)
    ''' first, so those two stay in bar whatever unit is chosen.
    ''' </summary>
    Private Sub scale_to_units()
        '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\


        'work out the settings for the display screen
        '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\


        loading = True

        panelUserSetScale.Visible = False
        DataGridProfile.Visible = False
        PanelstdDisplayRange.Visible = True
        scale_min_BAR = TX_min_BAR
        DM600_config.floats(0) = scale_min_BAR
        scale_max_BAR = TX_max_BAR
        DM600_config.floats(1) = scale_max_BAR
        loScaleBar.Text = Format(scale_min_BAR, "0.000")
        hiScaleBar.Text = Format(scale_max_BAR, "0.000")
        ' ram_area is read here, before the unit branches, because the force units 20 to 23
        ' multiply by it; fp(46) keeps the same area in the configuration.
        ram_area = sq_m.Value
        DM600_config.fp(46) = sq_m.Value
        loading = False

        ' Code 0 is the user-set scale. The two TX assignments are overwritten at once by
        ' lo_display and High_display, so the range comes from the user's controls and not from
        ' the transmitter. The units text is taken from PV_units as typed, and only this branch
        ' shows the X-Y option.
        If DM600_config.int(2) = 0 Then 'voltage
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            panelUserSetScale.Visible = True
            PanelstdDisplayRange.Visible = False
            pressure_units_string = PV_units.Text
            scale_min_PV = TX_min_BAR
            scale_max_PV = TX_max_BAR
            scale_min_PV = lo_display.Value
            scale_max_PV = High_display.Value
            loading = True
            SetX_Y.Visible = True
            ' SetX_Y is changed with loading raised so SetX_Y_Click skips its warning and reset;
            ' the profile grid is shown only if the option was already ticked.
            If SetX_Y.Checked Then DataGridProfile.Visible = True
            loading = False
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 1 Then  'bar
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   bar"
            scale_min_PV = TX_min_BAR
            scale_max_PV = TX_max_BAR
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 2 Then   'psi
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   PSI"
            scale_min_PV = TX_min_BAR * 14.503773773
            scale_max_PV = TX_max_BAR * 14.503773773
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 3 Then   'mbar
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "  mbar"
            scale_min_PV = TX_min_BAR * 1000
            scale_max_PV = TX_max_BAR * 1000
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 4 Then 'hPa
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   hPa"
            scale_min_PV = TX_min_BAR * 1000
            scale_max_PV = TX_max_BAR * 1000
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 5 Then 'Pa
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "    Pa"
            scale_min_PV = TX_min_BAR * 100000
            scale_max_PV = TX_max_BAR * 100000
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 6 Then 'kPa
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   kPa"
            scale_min_PV = TX_min_BAR * 100
            scale_max_PV = TX_max_BAR * 100
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 7 Then 'MPa
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   MPa"
            scale_min_PV = TX_min_BAR * 0.1
            scale_max_PV = TX_max_BAR * 0.1
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 8 Then 'kg/M2
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = " kg/M2"
            scale_min_PV = TX_min_BAR * 10197.162129779
            scale_max_PV = TX_max_BAR * 10197.162129779
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 9 Then '"kg/cm2"
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "kg/cm2"
            scale_min_PV = TX_min_BAR * 1.019716213
            scale_max_PV = TX_max_BAR * 1.019716213
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 10 Then 'kg/mm2
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "kg/mm2"
            scale_min_PV = TX_min_BAR * 0.010197162
            scale_max_PV = TX_max_BAR * 0.010197162
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 11 Then 'atm
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   ATM"
            scale_min_PV = TX_min_BAR * 0.986923267
            scale_max_PV = TX_max_BAR * 0.986923267
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 20 Then 'kN
            Panel_area.Visible = True
            pressure_units_string = "    kN"
            range_type.Text = "Force Range:-"
            ' force_scale_factor is a field that pressure branches leave alone, so it keeps the
            ' last force unit's factor after a pressure unit is chosen.
            force_scale_factor = 1
            scale_min_PV = TX_min_BAR * (100 * ram_area) * force_scale_factor
            scale_max_PV = TX_max_BAR * (100 * ram_area) * force_scale_factor
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 21 Then 'N
            Panel_area.Visible = True
            pressure_units_string = "     N"
            range_type.Text = "Force Range:-"
            force_scale_factor = 1000
            scale_min_PV = TX_min_BAR * (100 * ram_area) * force_scale_factor
            scale_max_PV = TX_max_BAR * (100 * ram_area) * force_scale_factor
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 22 Then 'kgf
            Panel_area.Visible = True
            pressure_units_string = "   kgf"
            range_type.Text = "Force Range:-"
            force_scale_factor = 101.9716212978D
            scale_min_PV = TX_min_BAR * (100 * ram_area) * force_scale_factor
            scale_max_PV = TX_max_BAR * (100 * ram_area) * force_scale_factor
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.int(2) = 23 Then 'tnf
            Panel_area.Visible = True
            pressure_units_string = "   tnf"
            range_type.Text = "Force Range:-"
            force_scale_factor = 0.1019716212978D
            scale_min_PV = TX_min_BAR * (100 * ram_area) * force_scale_factor
            scale_max_PV = TX_max_BAR * (100 * ram_area) * force_scale_factor
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        Else
            DM600_config.int(2) = 1 ' error so default to bar
            Panel_area.Visible = False
            range_type.Text = "Pressure Range:-"
            pressure_units_string = "   bar"
            scale_min_PV = TX_min_BAR
            scale_max_PV = TX_max_BAR
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        End If


        ' Limits of plus or minus 999999 stop the routine here. By this point int(2), title,
        ' floats(0), floats(1) and fp(46) are already updated, so the units go back to bar, whose
        ' selection runs this routine again and stores the bar range with the bar title.
        If (scale_min_PV > 999999) Or (scale_min_PV < -999999) Or (scale_max_PV > 999999) Or (scale_max_PV < -999999) Then
            MessageBox.Show("Range too large")
            cboSelectUnits.SelectedIndex = 1
            Exit Sub
        End If

        DM600_config.title = pressure_units_string
        ' Each limit passes through a six-decimal string before it is stored, so 145.03773773 is
        ' kept as 145.037738.
        DM600_config.floats(2) = Format(scale_min_PV, "0.000000")
        DM600_config.floats(3) = Format(scale_max_PV, "0.000000")

        'setting these values causes a recirculation back thorugh the _Value_changed routine. The loading=true stops any action until the set value function in the display has completed
        range_decimal_point()


        loading = True
        ' With atm the lo_display and High_display controls keep their earlier values; only the
        ' text boxes below and floats(2) and floats(3) get the atm range.
        If DM600_config.int(2) = 11 Then '"atm" need to keep range small for a large cell
        Else
            lo_display.Value = scale_min_PV
            High_display.Value = scale_max_PV
        End If

        ''need to update values in case pressure units were unchanged
        min_unit_pressure.Text = Format(scale_min_PV, "0.00000")
        max_unit_pressure.Text = Format(scale_max_PV, "0.00000")

        loading = False
        ' These run after loading is cleared and after every range value is stored, so they work
        ' from the new unit's limits.
        scale_ranges()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()
    End Sub
    ''' <summary>
    ''' Checked is read as the state after the click, so False takes the untick path. Unticking asks
    ''' for confirmation and, on Yes, sets config_input_byte(3) to 0 and hides the segment panel and
    ''' grid. Ticking sets the byte to 1, shows them, reloads ranged sensor values and redraws.
    ''' </summary>
    Private Sub SetX_Y_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetX_Y.Click
        Dim YesNo As String
        If Not loading Then
            loading = True
            ' The warning strip is shown on any click that passes the loading check, including one
            ' answered No.
            ToolStripWarning.Visible = True
            If SetX_Y.Checked = False Then
                'warn any data will be wiped
                YesNo = (MsgBox("Present X - Y data will be lost, do you wish to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?"))

                ' 7 is the No result of MsgBox. The box is ticked again and no table
                ' data is cleared.
                If YesNo = 7 Then 'No 
                    ' The box is ticked again while loading is still True, so handlers that test
                    ' loading ignore the change.
                    SetX_Y.Checked = True
                    loading = False
                    Exit Sub
                Else


                    loading = True
                    DM600_config.config_input_byte(3) = 0
                    PanelSegments.Visible = False
                    DataGridProfile.Visible = False
                    loading = False
                End If
            Else

                loading = True
                DM600_config.config_input_byte(3) = 1
                PanelSegments.Visible = True
                DataGridProfile.Visible = True
                loading = False
                ' Ranges are rescaled before InputRangedValuesFromSensor and the drawings, so the
                ' loaded values and the grids use the current display range.
                scale_ranges()
                InputRangedValuesFromSensor()
                Draw_X_Y_Grid_Profile()
                Draw_X_Y_Grid_Sections()
                loading = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Switches between preset-pressure mode and signal mode. int(1) becomes 1 for preset and 0
    ''' otherwise, and it is written to the instrument on each change that passes the loading check.
    ''' The correction panel is shown only in signal mode with UserCorrection ticked.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If Not loading Then
            Cursor = Cursors.WaitCursor
            If PresetInput.Checked Then
                PanelPresetPressure.Visible = True
                PanelSignalSet.Visible = False
                PanelCorrect.Visible = False
                DM600_config.int(1) = 1
            Else
                PanelPresetPressure.Visible = False
                PanelSignalSet.Visible = True
                If UserCorrection.Checked Then
                    PanelCorrect.Visible = True
                Else
                    PanelCorrect.Visible = False
                End If
                DM600_config.int(1) = 0
            End If
            Command_WRITE_DM6x0PM_INT(dserial, 0, 53550, DM600_config.int(1))
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' The value is sent to the instrument first and only then recorded in floats(15), so the
    ''' stored copy follows a write that returned.
    ''' </summary>
    Private Sub ButtonSetPreset_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetPreset.Click
        If Not loading Then
            Cursor = Cursors.WaitCursor
            Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 53544, PresetValue.Value)
            DM600_config.floats(15) = PresetValue.Value
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Writes the current calibration_correction values and segment count to an XML file the user
    ''' picks, starting in the Config folder under common application data. The dialog's choice
    ''' names the file and also becomes config_apppath.
    ''' </summary>
    Private Sub save_DM650PM_correction(ByVal filename_quick As String)

        'save the correction values to a file
        Dim path As New specialfolder
        Dim writer As System.Xml.XmlTextWriter
        Dim now As DateTime = DateTime.Now
        Dim doc As New Xml.XmlDocument
        Dim model_save_name As String
        model_save_name = DM650PM_MODEL

        ' Any error from here on, including in the dialog or in creating the writer, jumps to
        ' error1, which closes the writer if it was opened and reports the failure.
        On Error GoTo error1

        Welcome.SaveFileDialog.Title = "Save File"
        Welcome.SaveFileDialog.InitialDirectory = path.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Config" 'get directory

        Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
        Welcome.SaveFileDialog.FileName = "Correction File 1"
        Welcome.SaveFileDialog.FilterIndex = 2
        Welcome.SaveFileDialog.RestoreDirectory = True
        If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            model_save_name = Welcome.SaveFileDialog.FileName
            config_apppath = Welcome.SaveFileDialog.FileName
        Else
            MessageBox.Show("File save abandoned")
            Exit Sub
        End If

        writer = New Xml.XmlTextWriter(model_save_name, System.Text.Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2
        ' This element order fixes the tables that DataSet.ReadXml infers in
        ' get_DM650PM_Correction. DATE, FILE, MODEL, CORRECTION_FLOATS and CORRECTION_INTS become
        ' Tables(0) to Tables(4), which the loader reads by index, so adding or moving a wrapper
        ' element shifts those numbers.
        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' The DateTime is turned into text using the current culture; the loader uses only the row
        ' count of this table.
        writer.WriteString(now)
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        writer.WriteString(model_save_name)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        ' The loader accepts the file only when this text equals DM650PM_Correction exactly.
        writer.WriteString(DM650PM_MODEL + "_Correction")
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' WriteValue writes each number in XML's culture-independent form, which matches the
        ' invariant-culture parse in the loader. All fourteen entries, 0 to 13, are written
        ' whatever the segment count.
        writer.WriteStartElement("CORRECTION_FLOATS")

        writer.WriteStartElement("FLOAT_0")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(0))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_1")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(1))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_2")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(2))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_3")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(3))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_4")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(4))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_5")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(5))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_6")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(6))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_7")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(7))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_8")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(8))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_9")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(9))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_10")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(10))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_11")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(11))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_12")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(12))
        writer.WriteEndElement()
        writer.WriteStartElement("FLOAT_13")
        writer.WriteValue(DM6x0PM_CORRECTION.calibration_correction(13))
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("CORRECTION_INTS")
        writer.WriteStartElement("SEGMENTS")
        ' CInt makes the count an integer, rounding halves to even if the value is fractional.
        writer.WriteValue(CInt(DM6x0PM_CORRECTION.segments_correction))
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.Close()
        ' Keeps the normal path out of the error block below.
        Exit Sub
error1:
        If writer IsNot Nothing Then writer.Close()

        MessageBox.Show("Save did not work")

    End Sub

    ''' <summary>
    ''' Wraps the save in a wait cursor and shows the warning strip afterwards, whether the save
    ''' finished, was abandoned or failed.
    ''' </summary>
    Private Sub Export_Correction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export_Correction.Click
        Cursor = Cursors.WaitCursor
        save_DM650PM_correction(DM650PM_MODEL)
        Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Lets the user pick a correction file and loads its fourteen values and segment count into
    ''' DM6x0PM_CORRECTION. loadfile is first built from filename_quick in the quick folder, but the
    ''' dialog's choice replaces it, and cancelling leaves everything unchanged.
    ''' </summary>
    Public Sub get_DM650PM_Correction(ByVal filename_quick As String)
        Dim loader As System.Data.DataSet
        Dim icount As Integer
        Dim path As New specialfolder
        Dim loadfile As String
        Dim readerSettings As Xml.XmlReaderSettings
        Dim xmlReader As Xml.XmlReader

        loader = New System.Data.DataSet

        loadfile = path.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"

        On Error GoTo reader_error1
        Welcome.LoadFileDialog.Title = "Open Existing File"

        Welcome.LoadFileDialog.FileName = "Correction File 1"
        Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
        Welcome.LoadFileDialog.FilterIndex = 2
        Welcome.LoadFileDialog.RestoreDirectory = True

        If (Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            loadfile = Welcome.LoadFileDialog.FileName
            config_apppath = Welcome.LoadFileDialog.FileName
        Else
            Exit Sub
        End If

        readerSettings = New Xml.XmlReaderSettings
        ' DTD processing is prohibited and no resolver is set, so a file containing a DTD raises
        ' an error and goes to reader_error1 without being parsed.
        readerSettings.DtdProcessing = Xml.DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        xmlReader = Xml.XmlReader.Create(loadfile, readerSettings)
        loader.ReadXml(xmlReader)
        xmlReader.Close()
        ' The loop runs once per DATE row, which is one for a file written by
        ' save_DM650PM_correction, and reads the same row index from Tables(2), (3) and (4). A
        ' file with fewer tables or missing FLOAT columns throws and lands in reader_error1, and
        ' values assigned before that point stay changed.
        If loader.Tables.Count > 0 Then
            For icount = 0 To loader.Tables(0).Rows.Count - 1
                ' TYPE must match exactly; otherwise the message is shown and no value changes for
                ' that row.
                If loader.Tables(2).Rows(icount)("TYPE") = "DM650PM_Correction" Then

                    ' Invariant culture reads the decimal point as a dot, matching how WriteValue
                    ' wrote it, whatever the machine's regional settings.
                    DM6x0PM_CORRECTION.calibration_correction(0) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_0"), _
                    System.Globalization.CultureInfo.InvariantCulture)

                    DM6x0PM_CORRECTION.calibration_correction(1) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_1"), _
                    System.Globalization.CultureInfo.InvariantCulture)

                    DM6x0PM_CORRECTION.calibration_correction(2) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_2"), _
                    System.Globalization.CultureInfo.InvariantCulture)

                    DM6x0PM_CORRECTION.calibration_correction(3) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_3"), _
                    System.Globalization.CultureInfo.InvariantCulture)


                    DM6x0PM_CORRECTION.calibration_correction(4) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_4"), _
                    System.Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(5) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_5"), _
                    System.Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(6) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_6"), _
                    System.Globalization.CultureInfo.InvariantCulture)


                    DM6x0PM_CORRECTION.calibration_correction(7) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_7"), _
                    System.Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(8) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_8"), _
                    System.Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(9) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_9"), _
                    System.Globalization.CultureInfo.InvariantCulture)



                    DM6x0PM_CORRECTION.calibration_correction(10) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_10"), _
                    System.Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(11) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_11"), _
                    System.Globalization.CultureInfo.InvariantCulture)

                    DM6x0PM_CORRECTION.calibration_correction(12) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_12"), _
                    System.Globalization.CultureInfo.InvariantCulture)

                    DM6x0PM_CORRECTION.calibration_correction(13) = _
                    Convert.ToDecimal(loader.Tables(3).Rows(icount)("FLOAT_13"), _
                    System.Globalization.CultureInfo.InvariantCulture)

                    ' Columns in an inferred table hold text, so SEGMENTS is converted on
                    ' assignment.
                    DM6x0PM_CORRECTION.segments_correction = loader.Tables(4).Rows(icount)("SEGMENTS")

                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If


        Exit Sub
' Any failure from the dialog onward ends here; the reader is closed only if it was created.
reader_error1:
        If xmlReader IsNot Nothing Then xmlReader.Close()

        MessageBox.Show("Read failed, memory may be empty")

    End Sub
    ''' <summary>
    ''' Timer1 is stopped while the dialog is open and values load, so no tick runs in between, and
    ''' it is restarted at the end whatever the load did. NumberCalPoint is set with loading raised
    ''' so handlers that test it stay idle. On a cancelled or failed load, the control still
    ''' receives the current segments_correction.
    ''' </summary>
    Private Sub Import_Correction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Import_Correction.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        get_DM650PM_Correction(DM650PM_MODEL + "_Correction")
        loading = True
        NumberCalPoint.Value = DM6x0PM_CORRECTION.segments_correction
        loading = False
        Draw_X_Y_Grid1()
        Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the value 1 with the number 6588 through Command_WRITE_DM6x0PM_FLOAT on dserial;
    ''' nothing is sent while loading is raised.
    ''' </summary>
    Private Sub ButtonDisplayTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDisplayTest.Click
        If Not loading Then
            Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 6588, 1)
        End If
    End Sub


End Class
