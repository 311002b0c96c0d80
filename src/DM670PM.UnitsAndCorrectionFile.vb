' Converts the transducer's bar range into the display unit chosen by DM600_config.Int(2), and
' saves and loads the calibration correction set as XML. scale_to_units reads TX_min_BAR and
' TX_max_BAR and scales them by a per-unit factor. It stores the result in DM600_config.floats(2)
' and floats(3), updates the range controls, and then redraws the scales and grids. Export writes
' calibration_correction(0..13) and segments_correction to a file picked in a dialog. Import reads
' them back through the table positions that this element order produces, pushes the segment count
' into NumberCalPoint and redraws. The loading flag is held True while this code sets control
' values.
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports System.Xml
Imports System.Management

Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Transducer range in bar, mirrored into DM600_config.floats(0) and floats(1) at the start of
    ''' scale_to_units.
    ''' </summary>
    Dim scale_min_BAR As Decimal
    Dim scale_max_BAR As Decimal

    ''' <summary>
    ''' Area from sq_m, used only by the force units 20 to 23, where the range becomes bar × 100 ×
    ''' area × force_scale_factor.
    ''' </summary>
    Dim ram_area As Decimal
    ''' <summary>
    ''' Multiplier applied to the kN figure for the chosen force unit: 1 for kN, 1000 for N, about
    ''' 101.97 for kgf and about 0.102 for tnf.
    ''' </summary>
    Dim force_scale_factor As Decimal
    ''' <summary>
    ''' Picks a unit branch from DM600_config.Int(2), and each branch sets the unit text, the panels
    ''' and the scaled range. The range is then checked against ±999999, stored rounded in the
    ''' config, copied into the spinners and text boxes, and the scales and grids are redrawn.
    ''' </summary>
    Private Sub scale_to_units()
        loading = True
        panelUserSetScale.Visible = False
        DataGridProfile.Visible = False
        PanelstdDisplayRange.Visible = True
        PanelXY.Visible = False

        ' The bar range is stored before any unit check, so floats(0) and floats(1) are updated
        ' even when the scaled range is later rejected.
        scale_min_BAR = TX_min_BAR
        DM600_config.floats(0) = scale_min_BAR

        scale_max_BAR = TX_max_BAR
        DM600_config.floats(1) = scale_max_BAR


        loScaleBar.Text = Format(scale_min_BAR, "0.000")
        hiScaleBar.Text = Format(scale_max_BAR, "0.000")
        ' ram_area is read before the branch so the force units use the area currently shown in
        ' sq_m.
        ram_area = sq_m.Value()
        DM600_config.fp(46) = sq_m.Value()

        loading = False

        ' Unit 0 is user-defined: the unit text is whatever was typed in PV_units, and the range
        ' is taken from lo_display and High_display rather than converted from bar; this is the
        ' only branch that offers the XY profile panel.
        If DM600_config.Int(2) = 0 Then

            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False

            panelUserSetScale.Visible = True
            PanelstdDisplayRange.Visible = False

            pressure_units_string = PV_units.Text
            scale_min_PV = TX_min_BAR
            scale_max_PV = TX_max_BAR

            scale_min_PV = lo_display.Value()
            scale_max_PV = High_display.Value()

            loading = True
            SetX_Y.Visible = True
            PanelXY.Visible = True
            If SetX_Y.Checked = True Then
                DataGridProfile.Visible = True
                PanelXY.Visible = True
            End If
            loading = False

            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 1 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   bar"

            scale_min_PV = TX_min_BAR
            scale_max_PV = TX_max_BAR
            SetX_Y.Visible = False
            PanelXY.Visible = False

            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 2 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   PSI"
            ' Example: a 10 bar transducer gives 10 × 14.503773773 = 145.03773773 psi.
            scale_min_PV = (TX_min_BAR * 14.503773773) 'bar to psi
            scale_max_PV = (TX_max_BAR * 14.503773773)
            SetX_Y.Visible = False
            PanelXY.Visible = False

            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 3 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "  mbar"
            ' Example: 2.5 bar gives 2500 mbar.
            scale_min_PV = TX_min_BAR * 1000
            scale_max_PV = TX_max_BAR * 1000
            SetX_Y.Visible = False
            PanelXY.Visible = False

            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 4 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   hPa"
            ' hPa uses the same factor as mbar because 1 hPa equals 1 mbar.
            scale_min_PV = TX_min_BAR * 1000
            scale_max_PV = TX_max_BAR * 1000
            SetX_Y.Visible = False
            PanelXY.Visible = False

            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 5 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "    Pa"
            ' Example: a 10 bar transducer gives 1,000,000 Pa, which is past the 999999 limit
            ' checked below, so the range is rejected.
            scale_min_PV = TX_min_BAR * 100000
            scale_max_PV = TX_max_BAR * 100000
            SetX_Y.Visible = False
            PanelXY.Visible = False

            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 6 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   kPa"
            ' Example: 7 bar gives 700 kPa.
            scale_min_PV = TX_min_BAR * 100
            scale_max_PV = TX_max_BAR * 100
            SetX_Y.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 7 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   MPa"
            ' Example: 600 bar gives 60 MPa.
            scale_min_PV = TX_min_BAR * 0.1
            scale_max_PV = TX_max_BAR * 0.1
            SetX_Y.Visible = False

            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 8 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = " kg/M2"
            ' Example: 2 bar gives 2 × 10197.162129779 = 20394.32 kg/M2.
            scale_min_PV = TX_min_BAR * 10197.162129779
            scale_max_PV = TX_max_BAR * 10197.162129779

            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 9 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "kg/cm2"
            ' Example: 10 bar gives 10.19716213 kg/cm2.
            scale_min_PV = TX_min_BAR * 1.019716213
            scale_max_PV = TX_max_BAR * 1.019716213
            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 10 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "kg/mm2"
            ' Example: 700 bar gives about 7.138 kg/mm2.
            scale_min_PV = TX_min_BAR * 0.010197162
            scale_max_PV = TX_max_BAR * 0.010197162
            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string

            DM600_config.title = pressure_units_string
        ElseIf DM600_config.Int(2) = 11 Then
            range_type.Text = "Pressure Range:-"
            Panel_area.Visible = False
            pressure_units_string = "   ATM"

            ' Example: 10 bar gives 9.86923267 ATM.
            scale_min_PV = TX_min_BAR * 0.986923267
            scale_max_PV = TX_max_BAR * 0.986923267

            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 20 Then

            ' The force units show Panel_area so the area can be entered, and they multiply the
            ' bar range by 100 × ram_area to give kN before force_scale_factor is applied.
            Panel_area.Visible = True
            pressure_units_string = "    kN"
            range_type.Text = "Pressure Range:-"
            force_scale_factor = CDec(1)
            ' Example: 700 bar with ram_area 0.01 gives 700 × 100 × 0.01 × 1 = 700 kN.
            scale_min_PV = (TX_min_BAR * (CDec(100) * ram_area)) * force_scale_factor
            scale_max_PV = (TX_max_BAR * (CDec(100) * ram_area)) * force_scale_factor
            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 21 Then

            Panel_area.Visible = True
            pressure_units_string = "     N"
            range_type.Text = "Force Range:-"
            ' Example: with the same 700 bar and area 0.01, 700 × 1000 gives 700,000 N, which is
            ' still inside the 999999 limit.
            force_scale_factor = CDec(1000)
            scale_min_PV = (TX_min_BAR * (CDec(100) * ram_area)) * force_scale_factor
            scale_max_PV = (TX_max_BAR * (CDec(100) * ram_area)) * force_scale_factor
            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string

        ElseIf DM600_config.Int(2) = 22 Then
            Panel_area.Visible = True
            pressure_units_string = "   kgf"
            range_type.Text = "Force Range:-"
            ' Example: 700 kN × 101.9716212978 gives about 71,380 kgf.
            force_scale_factor = 101.9716212978D 'kgf displayed in range
            scale_min_PV = (TX_min_BAR * (CDec(100) * ram_area)) * force_scale_factor
            scale_max_PV = (TX_max_BAR * (CDec(100) * ram_area)) * force_scale_factor
            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        ElseIf DM600_config.Int(2) = 23 Then
            Panel_area.Visible = True
            pressure_units_string = "   tnf"
            range_type.Text = "Force Range:-"
            ' Example: 700 kN × 0.1019716212978 gives about 71.38 tnf.
            force_scale_factor = 0.1019716212978D 'tnf displayed in  range
            scale_min_PV = (TX_min_BAR * (CDec(100) * ram_area)) * force_scale_factor
            scale_max_PV = (TX_max_BAR * (CDec(100) * ram_area)) * force_scale_factor
            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        Else
            ' Any unit code not handled above is rewritten to 1, so the config then holds bar, and
            ' the range is treated as bar.
            DM600_config.Int(2) = 1
            Panel_area.Visible = False
            range_type.Text = "Pressure Range:-"
            pressure_units_string = "   bar"
            scale_min_PV = TX_min_BAR
            scale_max_PV = TX_max_BAR
            SetX_Y.Visible = False
            PanelXY.Visible = False
            PV_units.Text = pressure_units_string
            DM600_config.title = pressure_units_string
        End If

        ' If the range is rejected, the method leaves here. The title and the bar range above are
        ' already updated, so the units go back to bar, whose selection runs this method again and
        ' stores the bar range with the bar title.
        If scale_min_PV > 999999 Or scale_min_PV < -999999 Or scale_max_PV > 999999 Or scale_max_PV < -999999 Then
            MessageBox.Show("Range too large")
            cboSelectUnits.SelectedIndex = 1
            Exit Sub
        End If

        DM600_config.title = pressure_units_string

        ' Format rounds to six decimals before CDec, so 145.03773773 is stored as 145.037738; both
        ' calls use the current culture, so the text converts back.
        DM600_config.floats(2) = CDec(Format(scale_min_PV, "0.000000"))
        DM600_config.floats(3) = CDec(Format(scale_max_PV, "0.000000"))
        ' range_decimal_point runs after the scaled range is stored and before the spinners
        ' receive their values.
        range_decimal_point()
        loading = True
        ' For ATM (unit 11) the lo_display and High_display spinners keep their previous values;
        ' every other unit copies the scaled range into them.
        If DM600_config.Int(2) = 11 Then

        Else
            lo_display.Value = scale_min_PV
            High_display.Value = scale_max_PV
        End If

        ' The text boxes show the range at five decimals, so the stored six-decimal value can
        ' differ from them in the last place.
        min_unit_pressure.Text = Format(scale_min_PV, "0.00000")
        max_unit_pressure.Text = Format(scale_max_PV, "0.00000")
        loading = False
        ' The scales and grids are redrawn only after every range value is in place, and a
        ' rejected range never reaches this point.
        scale_ranges()
        Draw_X_Y_Grid_Profile()
        Draw_X_Y_Grid_Sections()
    End Sub
    ''' <summary>
    ''' Writes the correction set to a file chosen in the save dialog, under a DataSet root in the
    ''' order DATE, FILE, MODEL, CORRECTION_FLOATS, CORRECTION_INTS. When DataSet.ReadXml infers
    ''' tables from this layout, they come out as tables 0 to 4 in that order, and
    ''' get_DM670PM_Correction reads them by those positions, so reordering elements breaks loading.
    ''' </summary>
    Private Sub save_DM670PM_correction(ByVal filename_quick As String)
        ' Any runtime error jumps to save_error, which closes the writer if it exists and reports
        ' the failure.
        On Error GoTo save_error


        Dim specialized_dir As New specialfolder
        Dim time_saved As Date
        time_saved = Date.Now

        Dim xmlDoc As XmlDocument 'Declare an XML document
        xmlDoc = New XmlDocument

        ' The model name is only a starting value; it is replaced by the dialog's path, and a
        ' cancel exits before any file is opened.
        Dim correction_file As String = DM670PM_MODEL
        Welcome.SaveFileDialog.Title = "Save File"
        ' The dialog opens in the Config folder under the common application data folder and the
        ' supplier name.
        Welcome.SaveFileDialog.InitialDirectory = specialized_dir.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
        Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
        Welcome.SaveFileDialog.FileName = "Correction File 1"
        Welcome.SaveFileDialog.FilterIndex = 2

        Welcome.SaveFileDialog.RestoreDirectory = True

        If (Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            correction_file = Welcome.SaveFileDialog.FileName
            ' config_apppath is also set to the chosen path, so other code that reads it sees this
            ' file.
            config_apppath = Welcome.SaveFileDialog.FileName
        Else
            MessageBox.Show("File save abandoned")
            Exit Sub

        End If

        ' The writer creates or overwrites the chosen file in UTF-8, and WriteStartDocument(True)
        ' marks the declaration standalone.
        Dim textWritter1 As XmlTextWriter = New XmlTextWriter(correction_file, System.Text.Encoding.UTF8)
        textWritter1.WriteStartDocument(True)
        textWritter1.Formatting = Formatting.Indented
        textWritter1.Indentation = 2

        ' date
        textWritter1.WriteStartElement("DataSet")

        textWritter1.WriteStartElement("DATE")
        textWritter1.WriteStartElement("FILE_CREATED")
        ' CStr formats the time with the current culture, so the text in FILE_CREATED depends on
        ' the machine's regional settings.
        textWritter1.WriteString(CStr(time_saved))
        textWritter1.WriteEndElement()
        textWritter1.WriteEndElement()

        ' profile name

        textWritter1.WriteStartElement("FILE")
        textWritter1.WriteStartElement("NAME")
        ' The full path chosen in the dialog is stored, not just the file name.
        textWritter1.WriteString(correction_file)
        textWritter1.WriteEndElement()
        textWritter1.WriteEndElement()

        textWritter1.WriteStartElement("MODEL")
        textWritter1.WriteStartElement("TYPE")
        ' The loader accepts only the exact text DM670PM_Correction, so the file reads back only
        ' when DM670PM_MODEL is DM670PM.
        textWritter1.WriteString(DM670PM_MODEL & "_Correction")
        textWritter1.WriteEndElement()
        textWritter1.WriteEndElement()

        'SAVE FLOATS CORRECTION DATA
        textWritter1.WriteStartElement("CORRECTION_FLOATS")
        ' Fourteen values go out as FLOAT_0 to FLOAT_13; WriteValue uses invariant XML number
        ' format, matching the InvariantCulture parse in the loader.
        textWritter1.WriteStartElement("FLOAT_0")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(0))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_1")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(1))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_2")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(2))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_3")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(3))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_4")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(4))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_5")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(5))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_6")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(6))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_7")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(7))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_8")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(8))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_9")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(9))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_10")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(10))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_11")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(11))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_12")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(12))
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("FLOAT_13")
        textWritter1.WriteValue(DM6x0PM_CORRECTION.calibration_correction(13))
        textWritter1.WriteEndElement()
        textWritter1.WriteEndElement()
        textWritter1.WriteStartElement("CORRECTION_INTS")
        textWritter1.WriteStartElement("SEGMENTS")
        ' The segment count is written as an integer; the loader converts it back with CByte, so a
        ' value above 255 fails to load.
        textWritter1.WriteValue(CInt(DM6x0PM_CORRECTION.segments_correction))
        textWritter1.WriteEndElement()
        textWritter1.WriteEndElement()

        'close the document
        textWritter1.Close()
        Exit Sub
save_error:
        ' The writer may not exist yet if the failure came before it was created, hence the check
        ' before Close.
        If textWritter1 IsNot Nothing Then textWritter1.Close()

        MessageBox.Show("Save did not work")
    End Sub
    ''' <summary>
    ''' Loads a correction set from a file picked in the open dialog into DM6x0PM_CORRECTION. The
    ''' quick-folder path built from filename_quick is only a default and is replaced by the
    ''' dialog's choice; a cancel exits with nothing changed.
    ''' </summary>
    Public Sub get_DM670PM_Correction(ByVal filename_quick As String)
        On Error GoTo get_error
        Dim specialized_dir As New specialfolder
        Dim ds As DataSet = New DataSet
        Dim intCurrentRecord As Integer
        Dim filename As String = specialized_dir.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Welcome.LoadFileDialog.Title = "Open Existing File"
        Welcome.LoadFileDialog.FileName = "Correction File 1"
        Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
        Welcome.LoadFileDialog.FilterIndex = 2
        Welcome.LoadFileDialog.RestoreDirectory = True
        If (Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            filename = Welcome.LoadFileDialog.FileName
            config_apppath = Welcome.LoadFileDialog.FileName
        Else
            Exit Sub
        End If
        ' ReadXml infers one table per element group: 0 DATE, 1 FILE, 2 MODEL, 3
        ' CORRECTION_FLOATS, 4 CORRECTION_INTS, as written by save_DM670PM_correction.
        ds.ReadXml(filename)
        If ds.Tables.Count > 0 Then
            ' Rows are counted in the DATE table and the same row index is used in tables 2, 3 and
            ' 4; a file from save_DM670PM_correction has one DATE entry, so the loop runs once.
            Dim x As Integer = ds.Tables(0).Rows.Count - 1
            For intCurrentRecord = 0 To x Step +1
                ' A file whose TYPE differs shows the message and leaves the correction values
                ' unchanged.
                If ds.Tables(2).Rows(intCurrentRecord).Item("TYPE") = "DM670PM_Correction" Then
                    ' Values are assigned one at a time, so if a later field is missing or not a
                    ' number, the error handler runs and the earlier indices keep their new
                    ' values.
                    DM6x0PM_CORRECTION.calibration_correction(0) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_0"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(1) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_1"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(2) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_2"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(3) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_3"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(4) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_4"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(5) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_5"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(6) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_6"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(7) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_7"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(8) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_8"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(9) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_9"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(10) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_10"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(11) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_11"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(12) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_12"), Globalization.CultureInfo.InvariantCulture)
                    DM6x0PM_CORRECTION.calibration_correction(13) = Convert.ToDecimal(ds.Tables(3).Rows(intCurrentRecord).Item("FLOAT_13"), Globalization.CultureInfo.InvariantCulture)

                    'MK4 CORRECTION ints
                    DM6x0PM_CORRECTION.segments_correction = CByte(ds.Tables(4).Rows(intCurrentRecord).Item("SEGMENTS"))
                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If
        Exit Sub
get_error:
        ' Missing tables, missing columns, unreadable XML and failed number conversions all end
        ' here with the same message.
        MessageBox.Show("Read failed, memory may be empty")
    End Sub
    ''' <summary>
    ''' Timer1 is stopped for the load and restarted at the end. Errors inside
    ''' get_DM670PM_Correction are handled there, so control returns here and reaches the restart.
    ''' </summary>
    Private Sub Import_Correction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Import_Correction.Click
        Timer1.Enabled = False
        Me.Cursor() = Cursors.WaitCursor
        get_DM670PM_Correction(DM670PM_MODEL & "_Correction")

        'MK4+ CALIBRATION_CORRECTION segments

        loading = True
        ' The segment count is copied into NumberCalPoint with loading raised, even when the
        ' dialog was cancelled, in which case the current count is reapplied.
        NumberCalPoint.Value = DM6x0PM_CORRECTION.segments_correction
        loading = False
        Draw_X_Y_Grid1()
        Me.Cursor() = Cursors.Default
        ' The warning strip is shown after every import attempt, including a cancelled or failed
        ' one.
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub
    Private Sub Export_Correction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export_Correction.Click

        Me.Cursor() = Cursors.WaitCursor
        ' save_DM670PM_correction handles its own errors, so the cursor is restored and the
        ' warning strip shown whether the save succeeded, failed or was abandoned.
        save_DM670PM_correction(DM670PM_MODEL)
        Me.Cursor() = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub
End Class
