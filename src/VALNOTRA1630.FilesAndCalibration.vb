' Saves and loads the device configuration held in VALNOTRA16x0_CONFIG as XML, starts and stops
' monitor recording, and runs the calibration panel's device commands over dserial.
' Save_VALNOTRA1630_Xml writes the DATE, FILE, MODEL and CONFIG groups. get_VALNOTRA1630_xml reads
' them into a DataSet and copies the CONFIG row back only when the MODEL TYPE matches the same
' filename_quick key. Device handlers disable Timer1 and show the wait cursor before any command
' and restore both before returning. The preset buttons are what make ButtonCal_4mA and
' ButtonCal_20mA visible, so a preset has to run before its sample can be written. The self-cal
' buttons write a temporary configuration, pause, then send the self-cal command.
Imports System
Imports System.IO
Imports System.Linq
Imports System.Xml.Linq
Imports System.Data
Imports System.Management
Imports System.Globalization

Partial Public Class VALNOTRA1630
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the form-level VALNOTRA16x0_CONFIG as XML. With quick = True it writes straight to the
    ''' fixed "quick" folder under common application data without asking. Otherwise the user picks
    ''' the path, and a cancel shows a message and writes nothing.
    ''' </summary>
    Sub Save_VALNOTRA1630_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' The specialfolder instance supplies the common application data root for both the quick
        ' path and the dialog defaults.
        Dim Special_folder_new As New specialfolder
        ' Taken once at entry. WriteString receives it through VB's implicit Date-to-String
        ' conversion, so the stored text follows the current culture's date format.
        Dim file_created As DateTime = Date.Now
        Dim ConfigfileName As String = Nothing

        Dim doc As New System.Xml.XmlDocument

        If quick = True Then
            ' Example: filename_quick "A" gives <CommonAppData>\<Supplier_Name>\USB Speed Link
            ' Data\USB_Link\quick\A.xml. The writer below overwrites any file already there. It
            ' does not create the folder, so the folder must already exist.
            ConfigfileName = Special_folder_new.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            My.Forms.Welcome.SaveFileDialog.Title = "Save File"
            My.Forms.Welcome.SaveFileDialog.InitialDirectory = Special_folder_new.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
            ' Both filter entries are the same *.xml pattern. FilterIndex is 1-based, so 2 selects
            ' the second entry, which behaves the same as the first.
            My.Forms.Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' Proposes filename_quick as the file name inside the Config folder. The user can
            ' still pick any other path.
            My.Forms.Welcome.SaveFileDialog.FileName = Special_folder_new.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Config\" & filename_quick & ".xml"
            My.Forms.Welcome.SaveFileDialog.FilterIndex = 2
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so a folder the user browses to does not change how relative paths resolve
            ' elsewhere.
            My.Forms.Welcome.SaveFileDialog.RestoreDirectory = True
            If My.Forms.Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ConfigfileName = My.Forms.Welcome.SaveFileDialog.FileName
            Else
                ' A cancel returns before the writer exists, so no file is created or truncated.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If
        ' The target file is created or truncated here, before any content is written, with UTF-8
        ' encoding.
        Dim writer = New System.Xml.XmlTextWriter(ConfigfileName, System.Text.Encoding.UTF8)
        ' Passing True writes standalone="yes" into the XML declaration.
        writer.WriteStartDocument(True)
        ' Formatting and Indentation are set after the declaration but before the first element,
        ' so every element below is written indented by two spaces.
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2

        ' get_VALNOTRA1630_xml reads these groups back by table index (MODEL as table 2, CONFIG as
        ' table 3), so keep the DATE, FILE, MODEL, CONFIG order and element names in step with the
        ' loader.
        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        ' FILE_CREATED and the FILE NAME below are for the reader of the file only. The loader
        ' copies neither of them back into the configuration.
        writer.WriteStartElement("FILE_CREATED") : writer.WriteString(file_created) : writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME") : writer.WriteString(ConfigfileName) : writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("MODEL")
        ' The loader compares this TYPE against its own filename_quick argument. Save and load
        ' must therefore use the same key, or the loader reports "Incorrect  file for this model".
        writer.WriteStartElement("TYPE") : writer.WriteString(filename_quick) : writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteStartElement("CONFIG")
        ' WriteValue writes typed values in XML schema format, which uses the invariant culture;
        ' for example 555.68 is written as "555.68". This is why the loader parses the decimal
        ' fields with InvariantCulture.
        writer.WriteStartElement("RANGE") : writer.WriteValue(VALNOTRA16x0_CONFIG.tc_code) : writer.WriteEndElement()
        writer.WriteStartElement("ERROR") : writer.WriteValue(VALNOTRA16x0_CONFIG.up_scale) : writer.WriteEndElement()
        ' UNITS goes through WriteString, so its value is turned into text by VB's implicit
        ' conversion rather than by WriteValue's schema formatting.
        writer.WriteStartElement("UNITS") : writer.WriteString(VALNOTRA16x0_CONFIG.units) : writer.WriteEndElement()
        ' This MODEL element, inside CONFIG, holds model_type. It is separate from the outer MODEL
        ' group that holds TYPE.
        writer.WriteStartElement("MODEL") : writer.WriteValue(VALNOTRA16x0_CONFIG.model_type) : writer.WriteEndElement()
        writer.WriteStartElement("OUTPUT_RANGE") : writer.WriteValue(VALNOTRA16x0_CONFIG.vout_range) : writer.WriteEndElement()
        writer.WriteStartElement("TRIP_A_ACTION") : writer.WriteValue(VALNOTRA16x0_CONFIG.action_A) : writer.WriteEndElement()
        writer.WriteStartElement("TRIP_B_ACTION") : writer.WriteValue(VALNOTRA16x0_CONFIG.action_B) : writer.WriteEndElement()
        writer.WriteStartElement("SPARE") : writer.WriteValue(VALNOTRA16x0_CONFIG.spare) : writer.WriteEndElement()
        writer.WriteStartElement("LOW_RANGE") : writer.WriteValue(VALNOTRA16x0_CONFIG.low_range) : writer.WriteEndElement()
        writer.WriteStartElement("HIGH_RANGE") : writer.WriteValue(VALNOTRA16x0_CONFIG.high_range) : writer.WriteEndElement()
        writer.WriteStartElement("LOW_TRIM") : writer.WriteValue(VALNOTRA16x0_CONFIG.low_trim) : writer.WriteEndElement()
        writer.WriteStartElement("HIGH_TRIM") : writer.WriteValue(VALNOTRA16x0_CONFIG.high_trim) : writer.WriteEndElement()
        writer.WriteStartElement("TRIP_A_SETPOINT") : writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_A) : writer.WriteEndElement()
        writer.WriteStartElement("TRIP_A_DEADBAND") : writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_A) : writer.WriteEndElement()
        writer.WriteStartElement("TRIP_B_SETPOINT") : writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_B) : writer.WriteEndElement()
        writer.WriteStartElement("TRIP_B_DEADBAND") : writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_B) : writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteEndElement()
        ' WriteEndDocument closes any elements still open. Close then flushes the buffered output
        ' to disk and releases the file handle.
        writer.WriteEndDocument()
        writer.Close()

    End Sub

    ''' <summary>
    ''' Loads VALNOTRA16x0_CONFIG from XML written by Save_VALNOTRA1630_Xml. In quick mode a missing file
    ''' shows "Memory is empty." and leaves the config untouched. In dialog mode the chosen path is
    ''' kept in config_apppath as the next default.
    ''' </summary>
    Sub get_VALNOTRA1630_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim Special_folder_new As New specialfolder
        ' ReadXml infers one table for each repeated group element, in document order: DATE
        ' becomes table 0, FILE table 1, MODEL table 2 and CONFIG table 3. The loader depends on
        ' those positions.
        Dim ds As New DataSet()
        Dim ConfigfileName As String = ""

        If quick = True Then
            ConfigfileName = Special_folder_new.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' The True branch is empty. Only a missing file acts, showing the message and leaving
            ' VALNOTRA16x0_CONFIG as it was.
            If File.Exists(ConfigfileName) = True Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            My.Forms.Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The dialog opens on the last file loaded, because config_apppath is updated on every
            ' successful pick below.
            My.Forms.Welcome.LoadFileDialog.FileName = config_apppath
            My.Forms.Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            My.Forms.Welcome.LoadFileDialog.FilterIndex = 2
            My.Forms.Welcome.LoadFileDialog.RestoreDirectory = True
            If My.Forms.Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ConfigfileName = My.Forms.Welcome.LoadFileDialog.FileName
                ' config_apppath changes only after OK. A cancel keeps the previous default and
                ' exits without any message, unlike a cancelled save.
                config_apppath = My.Forms.Welcome.LoadFileDialog.FileName
            Else : Exit Sub
            End If
        End If

        Dim readerSettings As New System.Xml.XmlReaderSettings()
        ' Prohibiting DTDs makes the reader throw XmlException for any file that contains a
        ' document type declaration. Clearing XmlResolver stops external resources from being
        ' fetched.
        readerSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        readerSettings.XmlResolver = Nothing
        ' The Using block closes the file even when ReadXml throws, so the file is not left open
        ' after a parse error.
        Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(ConfigfileName, readerSettings)
            ds.ReadXml(reader)
        End Using
        ' A file that yields fewer than four tables is skipped with no message, and the
        ' configuration stays unchanged.
        If ds.Tables.Count > 3 Then
            Dim q As Integer = 0
            ' Loops over the DATE table's row count and indexes tables 2 and 3 by the same row
            ' number. A file from Save_VALNOTRA1630_Xml has one row per group, so this is a single
            ' pass.
            For q = 0 To ds.Tables(0).Rows.Count - 1
                ' The DataRow value is an Object, so this compares it to the string through VB's
                ' late-bound comparison. A mismatch only shows the message; no field is changed.
                If ds.Tables(2).Rows(q)("TYPE") = filename_quick Then
                    ' Inferred DataSet columns hold strings, so these eight fields take VB's
                    ' implicit conversion, which follows the current culture.
                    VALNOTRA16x0_CONFIG.tc_code = ds.Tables(3).Rows(q)("RANGE")
                    VALNOTRA16x0_CONFIG.up_scale = ds.Tables(3).Rows(q)("ERROR")
                    VALNOTRA16x0_CONFIG.units = ds.Tables(3).Rows(q)("UNITS")
                    VALNOTRA16x0_CONFIG.model_type = ds.Tables(3).Rows(q)("MODEL")
                    VALNOTRA16x0_CONFIG.vout_range = ds.Tables(3).Rows(q)("OUTPUT_RANGE")
                    VALNOTRA16x0_CONFIG.action_A = ds.Tables(3).Rows(q)("TRIP_A_ACTION")
                    VALNOTRA16x0_CONFIG.action_B = ds.Tables(3).Rows(q)("TRIP_B_ACTION")
                    VALNOTRA16x0_CONFIG.spare = ds.Tables(3).Rows(q)("SPARE")
                    ' The decimal fields parse with InvariantCulture to match WriteValue. For
                    ' example, "555.68" reads back as 555.68 even on a machine whose decimal
                    ' separator is a comma.
                    VALNOTRA16x0_CONFIG.low_range = Convert.ToDecimal(ds.Tables(3).Rows(q)("LOW_RANGE"), CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_range = Convert.ToDecimal(ds.Tables(3).Rows(q)("HIGH_RANGE"), CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.low_trim = Convert.ToDecimal(ds.Tables(3).Rows(q)("LOW_TRIM"), CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_trim = Convert.ToDecimal(ds.Tables(3).Rows(q)("HIGH_TRIM"), CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.setpoint_A = Convert.ToDecimal(ds.Tables(3).Rows(q)("TRIP_A_SETPOINT"), CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_A = Convert.ToDecimal(ds.Tables(3).Rows(q)("TRIP_A_DEADBAND"), CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.setpoint_B = Convert.ToDecimal(ds.Tables(3).Rows(q)("TRIP_B_SETPOINT"), CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_B = Convert.ToDecimal(ds.Tables(3).Rows(q)("TRIP_B_DEADBAND"), CultureInfo.InvariantCulture)
                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If

    End Sub

    Private Sub DeadBandA_ValueChanged_1(sender As System.Object, e As System.EventArgs) Handles DeadBandA.ValueChanged
        ' Any change to DeadBandA shows ToolStripWarning. Nothing in this file hides it again.
        ToolStripWarning.Visible = True
    End Sub


    Private Sub DeadBandB_ValueChanged_1(sender As System.Object, e As System.EventArgs) Handles DeadBandB.ValueChanged
        ' DeadBandB behaves the same way as DeadBandA.
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ButtonScreen_Click(sender As Object, e As EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        ' EventCount is reset so the count for this recording starts at zero.
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate is multiplied to milliseconds; a value of 5 gives 300000. A WinForms Timer
        ' throws ArgumentOutOfRangeException for an Interval below 1, so a ScanRate of 0 fails
        ' here.
        Timerscan.Interval = ScanRate.Value * 60000

        ' start_scan runs once right away. Timerscan is enabled only afterwards, so its first tick
        ' comes one full interval later.
        start_scan()
        ToolStripButtonScan.ForeColor = System.Drawing.Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ' While recording, only ButtonHalt is offered, and focus moves to it so it can be pressed
        ' from the keyboard.
        ButtonScreen.Visible = False
        ButtonHalt.Focus()

    End Sub

    Private Sub ButtonHalt_Click(sender As Object, e As EventArgs) Handles ButtonHalt.Click
        ' Halting disables both Timer4 and Timerscan and hides the monitor panel, ButtonHalt and
        ' lblMonitor.
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = System.Drawing.Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black

        lblMonitor.Visible = False
    End Sub


    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Keeps the interval in step when ScanRate changes during a recording, using the same
        ' conversion to milliseconds as ButtonScreen_Click.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Close closes this form.
        Close()
    End Sub


    Private Sub Calibration_Click(sender As Object, e As EventArgs) Handles Calibration.Click
        ' PanelCal is only shown or hidden. Reading and writing the calibration happen in the
        ' handlers below.
        PanelCal.Visible = True
    End Sub


    Private Sub ExitCal_Click(sender As Object, e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub


    Private Sub ButtonPreset_4mA_Click(sender As Object, e As EventArgs) Handles ButtonPreset_4mA.Click
        ' L0 shows the message and ends the sub, so after an error the remaining steps, including
        ' showing ButtonCal_4mA, do not run.
        On Error GoTo L0
        On Error GoTo L0
        ' The sample box is cleared so that ButtonCal_4mA rejects a stale value and the user must
        ' type the freshly measured reading.
        txtCalSample.Text = ""
        ' While Timer1 is disabled its tick handler cannot run, so it cannot overlap the device
        ' exchange.
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ftstat As FT_ERRORS = Command_PRESET_VALNOTRA16xx_4mA_COUNT(dserial)
        ' A status other than FT_OK only shows a message. Execution continues, and ButtonCal_4mA
        ' is still made visible.
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 0.5V  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' This is the only place ButtonCal_4mA becomes visible, so the preset has to run before
        ' the 4mA sample can be written.
        ButtonCal_4mA.Visible = True
        Exit Sub

L0:
        MsgBox("Cal 0.5V  did not work ")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub


    Private Sub ButtonPreset_20mA_Click(sender As Object, e As EventArgs) Handles ButtonPreset_20mA.Click
        On Error GoTo L0
        On Error GoTo L0
        ' The 20mA preset follows the same steps as the 4mA preset, sending the 20mA count command
        ' and then revealing ButtonCal_20mA.
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ftstat As FT_ERRORS = Command_PRESET_VALNOTRA16xx_20mA_COUNT(dserial)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 9.5V did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' This is the only place ButtonCal_20mA becomes visible.
        ButtonCal_20mA.Visible = True
        Exit Sub

L0:
        MsgBox("Cal 9.5V  did not work ")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub


    Private Sub ButtonCal_4mA_Click(sender As Object, e As EventArgs) Handles ButtonCal_4mA.Click
        Dim ucal As UNIVERSAL_CALIBRATION
        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The text is converted to a number by VB, using the current culture. Empty or non-numeric
        ' text throws and is caught at L0 ("Exit Cal "). The bounds are inclusive: 3.8 passes and
        ' 3.79 is rejected.
        If txtCalSample.Text < 3.8 Or txtCalSample.Text > 4.2 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Dim ftstat As FT_ERRORS
        ' The whole calibration block is read first, so the write below changes only lo_ma and
        ' sends every other field back as it was read.
        ftstat = Command_READ_VALNOTRA16xx_CAL(dserial, ucal)

        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The entered reading becomes the new low output point; for example, typing 4.012 stores
        ' 4.012.
        ucal.lo_ma = txtCalSample.Text
        ftstat = Command_SET_VALNOTRA16xx_CAL(dserial, ucal)
        ' A failed write only shows a message. The retransmission enable command below is still
        ' sent.
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")

        End If
        ' Retransmission is enabled after the calibration attempt whether the write succeeded or
        ' not.
        ftstat = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

    Private Sub cmdReadCal_Click(sender As Object, e As EventArgs) Handles cmdReadCal.Click
        Dim ucal As UNIVERSAL_CALIBRATION
        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ftstat As FT_ERRORS
        ' A failed read leaves the text boxes showing their previous values.
        ftstat = Command_READ_VALNOTRA16xx_CAL(dserial, ucal)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' "###0.0" rounds to one decimal place; 12.345 is shown as "12.3". The mA fields below
            ' use three decimals, so 4.0123 is shown as "4.012".
            txtCal0mV.Text = Format(ucal.lo_mv, "###0.0")
            txtCal50mV.Text = Format(ucal.hi_mv, "###0.0")

            txtCal50R.Text = Format(ucal.lo_rtd, "###0.0")
            txtCal300R.Text = Format(ucal.hi_rtd, "###0.0")

            TxtCalOut4mA.Text = Format(ucal.lo_ma, "###0.000")
            TxtCalOut20mA.Text = Format(ucal.hi_mA, "##0.000")
            txtCal0mA.Text = Format(ucal.lo_mA_in, "##0.000")
            txtCal20mA.Text = Format(ucal.hi_mA_in, "##0.000")

        End If

        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

L0:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal_20mA_Click(sender As Object, e As EventArgs) Handles ButtonCal_20mA.Click
        Dim ucal As UNIVERSAL_CALIBRATION

        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The inclusive bounds are 18.1 to 21.1; 20.05 passes and 18.0 is rejected. Non-numeric
        ' text throws and is caught at L0.
        If txtCalSample.Text < 18.1 Or txtCalSample.Text > 21.1 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Dim ftstat As FT_ERRORS
        ' The same read-modify-write as the 4mA handler, except that only hi_mA is replaced.
        ftstat = Command_READ_VALNOTRA16xx_CAL(dserial, ucal)

        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ucal.hi_mA = txtCalSample.Text
        ftstat = Command_SET_VALNOTRA16xx_CAL(dserial, ucal)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")

        End If
        ' Retransmission is enabled whatever the result of the write above.
        ftstat = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonFactoryReset_Click(sender As Object, e As EventArgs) Handles ButtonFactoryReset.Click

        ' Timer1 is disabled and the wait cursor is set before DefaultToEditor. On Error GoTo L1
        ' is set only after DefaultToEditor, so an exception from it is not routed to L1.
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        DefaultToEditor()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        On Error GoTo L1
        clear_process_data()
        Dim ans As Boolean = editorToconfig()
        If ans = True Then
        Else
            ans = config_to_device()
            If ans = True Then
                GoTo L1
            Else
                Timer1.Enabled = True
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If
' L1 is reached both by a run-time error and by the branches that fall through or jump to it. It
' shows the message and restores the cursor and Timer1.
L1:
        MsgBox("error loading data")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub ButtonCal100R_Click(sender As Object, e As EventArgs) Handles ButtonCal100R.Click
        ' This local CONFIG_DATA is not the form-level VALNOTRA16x0_CONFIG, so the user's edited
        ' configuration is not changed, and fields not set here keep their defaults.
        Dim selfCalConfig As New CONFIG_DATA

        On Error GoTo L0
        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' These input settings, with high_range 555.68, are the same as those used by
        ' ButtonCal300R. Only the self-cal command sent afterwards differs.
        selfCalConfig.tc_code = 8
        selfCalConfig.up_scale = 1
        selfCalConfig.units = 0
        selfCalConfig.spare = 0
        ' Nothing assigns the field type's default value, which is zero for a numeric field.
        selfCalConfig.low_range = Nothing
        selfCalConfig.high_range = 555.68D
        selfCalConfig.low_trim = Nothing
        selfCalConfig.high_trim = Nothing

        Dim ftStatus As FT_ERRORS = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, selfCalConfig)
        ' A failed write shows a warning and exits. The pause and the self-cal command do not
        ' run.
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' Sleep pauses between the configuration write and the self-cal command. The wait cursor
        ' and the disabled Timer1 stay in place during the pause.
        Sleep(10000)
        ftStatus = Command_SELF_CAL_VALNOTRA16xx_100R(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("100 R  Cal did not work")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' ToolStripButton1_Click is a different method from the ToolStripButton1_Click_1 handler
        ' above, which closes the form. It is reached only after both device commands succeed.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

L0:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal0mV_Click(sender As Object, e As EventArgs) Handles ButtonCal0mV.Click
        Dim selfCalConfig As New CONFIG_DATA
        On Error GoTo L0
        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Unlike the ohms self-cals, this sets tc_code 7, units 2 and high_range 50; the failure
        ' message refers to the mV input.
        selfCalConfig.tc_code = 7
        selfCalConfig.up_scale = 1
        selfCalConfig.units = 2
        selfCalConfig.spare = 0
        selfCalConfig.low_range = Nothing
        selfCalConfig.high_range = 50
        selfCalConfig.low_trim = Nothing
        selfCalConfig.high_trim = Nothing

        Dim ftStatus As FT_ERRORS = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, selfCalConfig)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The same pause as in the ohms self-cals comes before the 0mV self-cal command.
        Sleep(10000)
        ftStatus = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

L0:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal300R_Click(sender As Object, e As EventArgs) Handles ButtonCal300R.Click
        Dim selfCalConfig As New CONFIG_DATA

        On Error GoTo L0
        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' These are the same settings as ButtonCal100R. A write failure exits before the pause, so
        ' the 300R command is sent only to a device that accepted this configuration.
        selfCalConfig.tc_code = 8
        selfCalConfig.up_scale = 1
        selfCalConfig.units = 0
        selfCalConfig.spare = 0
        selfCalConfig.low_range = Nothing
        selfCalConfig.high_range = 555.68D
        selfCalConfig.low_trim = Nothing
        selfCalConfig.high_trim = Nothing

        Dim ftStatus As FT_ERRORS = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, selfCalConfig)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Sleep(10000)
        ftStatus = Command_SELF_CAL_VALNOTRA16xx_300R(dserial)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("300R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' As in the other self-cals, this call runs only after both the configuration write and
        ' the self-cal command succeed.
        ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

L0:
        MsgBox("300 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub


End Class
