' Loads a saved device configuration from XML into the shared ecodin arrays and
' ECODIN_PROFILE_CONFIG, and runs the calibration panel, recording scan and toolbar effects of the
' VALNOTRA1605TC form. Every handler that talks to the device through dserial first stops Timer1
' and shows the wait cursor, then restores both on its normal and error paths, so the periodic
' Timer1 work never overlaps a device command. The loading flag is shared by the range handlers to
' stop one value update from triggering another. Warning is raised by range edits and cleared only
' after a factory reset has been written.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports SysaRex.FT_232.FT_RESULT
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel
Imports System.Management
Imports System.Security.Permissions
Imports System.Xml
Imports System.IO
Imports System.Data
Imports System.Globalization
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports System.Security.AccessControl
Imports System.Data.SqlClient
Partial Public Class VALNOTRA1605TC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the shared ecodin_float, ecodin_int, ECODIN_PROFILE_CONFIG and ecodin_tag_number from
    ''' an XML file, either the quick-save file named filename_quick or a file the user picks. On
    ''' any runtime error, such as a missing table or column or an unconvertible value, control
    ''' jumps to errorhandler. Fields assigned before the failure keep their new values.
    ''' </summary>
    Sub get_VALNOTRA1605tc_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        On Error GoTo errorhandler
        Dim fs As specialfolder = New specialfolder
        Dim dataSetCsv As New DataSet
        Dim xmlCsvFIleName As String = fs.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Dim rw As Integer

        If quick Then
            xmlCsvFIleName = fs.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' In quick mode a missing file is reported as empty memory and nothing is loaded.
            If File.Exists(xmlCsvFIleName) Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                ' Seeding the dialog with config_apppath, and saving the chosen path back below,
                ' makes the next open dialog start at the last file used.
                .FileName = config_apppath
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' FilterIndex 2 selects the second filter entry, which is also *.xml.
                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    xmlCsvFIleName = .FileName
                    config_apppath = .FileName
                Else
                    ' Cancelling the dialog leaves all configuration values untouched.
                    Exit Sub
                End If
            End With
        End If

        ' ReadXml builds one DataTable per repeated element group, and the code below addresses
        ' them by position: table 2 holds TYPE, table 3 the floats, table 4 the integers, table 5
        ' the profile, and tables 6 to 10 the curve points.
        dataSetCsv.ReadXml(xmlCsvFIleName)
        If dataSetCsv.Tables.Count > 0 Then
            For rw = 0 To dataSetCsv.Tables(0).Rows.Count - 1

                ' A row is applied only when its TYPE equals filename_quick. Every non-matching
                ' row shows its own message, so a file with three wrong rows shows the message
                ' three times.
                If dataSetCsv.Tables(2).Rows(rw)("TYPE") = filename_quick Then

                    ' InvariantCulture makes the text parse with "." as the decimal separator
                    ' whatever the PC's regional settings, so "12.5" reads as 12.5 even where the
                    ' locale uses commas.
                    ecodin_float(0) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("PRESET_SENSOR"), CultureInfo.InvariantCulture)
                    ecodin_float(1) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("SENSOR_OFFSET"), CultureInfo.InvariantCulture)
                    ecodin_float(2) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("SENSOR_ERROR"), CultureInfo.InvariantCulture)
                    ecodin_float(3) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("SENSOR_LOW"), CultureInfo.InvariantCulture)
                    ecodin_float(4) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("SENSOR_HIGH"), CultureInfo.InvariantCulture)
                    ecodin_float(5) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("LOW_SIGNAL_OUT"), CultureInfo.InvariantCulture)
                    ecodin_float(6) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("HIGH_SIGNAL_OUT"), CultureInfo.InvariantCulture)
                    ecodin_float(7) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("LOW_RANGE"), CultureInfo.InvariantCulture)
                    ecodin_float(8) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("HIGH_RANGE"), CultureInfo.InvariantCulture)
                    ecodin_float(9) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("ERROR_SIGNAL"), CultureInfo.InvariantCulture)
                    ecodin_float(10) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("FIXED_SIGNAL"), CultureInfo.InvariantCulture)
                    ecodin_float(11) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("FILTER"), CultureInfo.InvariantCulture)
                    ecodin_float(12) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("LOW_TRIM"), CultureInfo.InvariantCulture)
                    ecodin_float(13) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("HIGH_TRIM"), CultureInfo.InvariantCulture)
                    ecodin_float(14) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("FLOAT_1"), CultureInfo.InvariantCulture)
                    ecodin_float(15) = Convert.ToDecimal(dataSetCsv.Tables(3).Rows(rw)("FLOAT_2"), CultureInfo.InvariantCulture)


                    ecodin_int(0) = dataSetCsv.Tables(4).Rows(rw)("SENSOR")
                    ecodin_int(1) = dataSetCsv.Tables(4).Rows(rw)("SENSOR_TYPE")
                    ecodin_int(2) = dataSetCsv.Tables(4).Rows(rw)("SENSOR_PRESET")

                    ecodin_int(3) = dataSetCsv.Tables(4).Rows(rw)("FIXED_CJ")
                    ecodin_int(4) = dataSetCsv.Tables(4).Rows(rw)("FILTER")
                    ecodin_int(5) = dataSetCsv.Tables(4).Rows(rw)("PROCESS")
                    ecodin_int(6) = dataSetCsv.Tables(4).Rows(rw)("OUTPUT")
                    ecodin_int(7) = dataSetCsv.Tables(4).Rows(rw)("SIGNAL_PRESET")

                    ecodin_int(8) = dataSetCsv.Tables(4).Rows(rw)("BUTTON")
                    ecodin_int(9) = dataSetCsv.Tables(4).Rows(rw)("INT_1")
                    ecodin_int(10) = dataSetCsv.Tables(4).Rows(rw)("INT_2")
                    ' Slots 11 to 15 reuse the INT_1 and INT_2 columns, alternating, so they end
                    ' up as copies of slots 9 and 10.
                    ecodin_int(11) = dataSetCsv.Tables(4).Rows(rw)("INT_1")
                    ecodin_int(12) = dataSetCsv.Tables(4).Rows(rw)("INT_2")
                    ecodin_int(13) = dataSetCsv.Tables(4).Rows(rw)("INT_1")
                    ecodin_int(14) = dataSetCsv.Tables(4).Rows(rw)("INT_2")
                    ecodin_int(15) = dataSetCsv.Tables(4).Rows(rw)("INT_1")

                    ECODIN_PROFILE_CONFIG.title = dataSetCsv.Tables(5).Rows(rw)("PROFILE_TITLE")
                    ECODIN_PROFILE_CONFIG.units = dataSetCsv.Tables(5).Rows(rw)("PROFILE_UNITS")
                    ECODIN_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(dataSetCsv.Tables(5).Rows(rw)("PROFILE_SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(dataSetCsv.Tables(5).Rows(rw)("PROFILE_SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(dataSetCsv.Tables(5).Rows(rw)("PROFILE_PROCESS_LOW"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(dataSetCsv.Tables(5).Rows(rw)("PROFILE_PROCESS_HIGH"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(0) = dataSetCsv.Tables(5).Rows(rw)("PROFILE_LIN_TYPE")
                    ECODIN_PROFILE_CONFIG.config_input_byte(1) = dataSetCsv.Tables(5).Rows(rw)("PROFILE_LIN_ORDER")
                    ECODIN_PROFILE_CONFIG.config_input_byte(2) = dataSetCsv.Tables(5).Rows(rw)("PROFILE_LIN_SEGMENTS")
                    ECODIN_PROFILE_CONFIG.config_input_byte(3) = dataSetCsv.Tables(5).Rows(rw)("PROFILE_LIN_INPUT_TYPE")
                    ecodin_tag_number = dataSetCsv.Tables(5).Rows(rw)("TAG")
                    Dim n As Byte

                    ' Column Cn goes to fp(n-1), so C1 fills fp(0) and C44 fills fp(43). Each of
                    ' slots 44 to 47 then comes from its own table.
                    For n = 1 To 44
                        ECODIN_PROFILE_CONFIG.fp(n - 1) = Convert.ToDecimal(dataSetCsv.Tables(6).Rows(rw)("C" & n), CultureInfo.InvariantCulture)
                    Next
                    ECODIN_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(dataSetCsv.Tables(7).Rows(rw)("CJ_1"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(dataSetCsv.Tables(8).Rows(rw)("CJ_2"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(dataSetCsv.Tables(9).Rows(rw)("CJ_3"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(47) = Convert.ToDecimal(dataSetCsv.Tables(10).Rows(rw)("CJ_4"), CultureInfo.InvariantCulture)
                Else
                    MessageBox.Show("Incorrect  file for this model")

                End If
            Next
        End If
        Exit Sub
errorhandler:
        ' There is no Resume here, so the method ends after the message, and any values already
        ' copied stay in place.
        MessageBox.Show("Read failed, memory may be empty")
    End Sub


    ''' <summary>
    ''' Mirrors the range value into its Fahrenheit control with F = C × 1.8 + 32, so 100 becomes
    ''' 212 and -40 stays -40.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        ' Warning is raised on every change, even when the loading guard skips the conversion.
        Warning.Visible = True

        ' While loading is True, any handler that checks it skips its work. This stops the
        ' Fahrenheit update from feeding back into another conversion.
        If (loading = False) Then
            loading = True
            LowRange_degF.Value = CType(LowRange.Value, Double) * 1.8 + 32


            loading = False
        End If
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True

        If (loading = False) Then
            loading = True
            ' Same conversion as the low range: 0 becomes 32 and 250 becomes 482.
            HighRange_degF.Value = CType(HighRange.Value, Double) * 1.8 + 32


            loading = False
        End If
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Starts recording: it resets EventCount, takes one reading at once through start_scan, and
    ''' then lets Timerscan repeat it every ScanRate minutes.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' Interval is in milliseconds, so a ScanRate of 5 gives 5 × 60000 = 300000 ms.
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False

        ButtonHalt.Focus()
        ' Timer4 ticks every 200 ms while recording and is stopped again by ButtonHalt_Click.
        Timer4.Enabled = True
        Timer4.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops recording by disabling Timerscan and Timer4 and hiding the monitor panel. Both
    ''' ButtonHalt and ButtonScreen end up hidden.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub


    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Keeps a running scan in step with the control using the same minutes-to-milliseconds
        ' scaling as ButtonScreen_Click.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.Close()

    End Sub


    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        Panelcal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        Panelcal.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the device calibration block into ECODIN_CAL and shows it. The text boxes are updated
    ''' only when the command returns FT_OK.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click

        On Error GoTo errorhandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim ftStatus As SysaRex.Globals.FT_ERRORS
        ' ECODIN_CAL is passed to the command to be filled from the device, and the fields read
        ' below come from that structure.
        ftStatus = Command_READ_ECODIN_CAL(dserial, ECODIN_CAL, 1, 58368)
        If (ftStatus <> Globals.FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else
            ' "###0.0" rounds to one decimal, so 100.04 shows as "100.0". The output points below
            ' use three decimals.
            txtCal100R.Text = Format(ECODIN_CAL.in_cal(2), "###0.0")
            txtCal300R.Text = Format(ECODIN_CAL.in_cal(3), "###0.0")

            TxtCalData_4_0mA_1.Text = Format(ECODIN_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(ECODIN_CAL.out_cal(1), "##0.000")

            ' The two calibration box texts are byte arrays. They are turned into strings by
            ' TransferByteArray2String with bounds 0 and 23.
            FirstLineCalBox.Text = TransferByteArray2String(0, 23, ECODIN_CAL.First_Line_CalBox, False, False)
            FinalCalBox.Text = TransferByteArray2String(0, 23, ECODIN_CAL.Final_Line_CalBox, False, False)
            txtcalStage.Text = ECODIN_CAL.calibration_stage
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The method ends here, so no values are shown after a failed read.
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sends the measured 4 mA output reading typed into txtCalSample to the device as output
    ''' calibration point 0.
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4mA_1.Click
        On Error GoTo errorhandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The reading must be from 3.8 to 4.3 inclusive: 4.02 is sent and 4.5 is rejected. Text
        ' that is not a number makes CDbl raise an error and go to errorhandler instead.
        If CDbl(txtCalSample.Text) < 3.8 Or CDbl(txtCalSample.Text) > 4.3 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim ftStatus As SysaRex.Globals.FT_ERRORS
        ftStatus = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample.Text), 0, 1)
        If (ftStatus <> SysaRex.Globals.FT_ERRORS.FT_OK) Then
            MsgBox("cal 4.0 mA did not work")
        End If


        ' The sample box is cleared after every attempt, even a failed write, so the next point
        ' needs a fresh reading.
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:

        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Same sequence as the 4 mA point, but for the high output point, sent with index 4.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo errorhandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Accepted range is 19.1 to 21 inclusive, so 20.05 passes and 18.9 is rejected.
        If CDbl(txtCalSample.Text) < 19.1 Or CDbl(txtCalSample.Text) > 21 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim ftStatus As SysaRex.Globals.FT_ERRORS
        ftStatus = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample.Text), 4, 1)
        If (ftStatus <> SysaRex.Globals.FT_ERRORS.FT_OK) Then
            MsgBox("cal 20.0 mA did not work")
        End If


        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:


        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Drives the output to its low preset so the user can measure it and enter the result for
    ''' ButtonCal4mA_1. The box is cleared first so an old reading cannot be reused.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click

        On Error GoTo errorhandler
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim preset As Single

        ' The raw constant is passed to the device unchanged as the preset value.
        preset = &H16F3
        Dim ftStatus As SysaRex.Globals.FT_ERRORS
        ftStatus = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, preset, 1)
        If (ftStatus <> SysaRex.Globals.FT_ERRORS.FT_OK) Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:


        MsgBox("Exit Cal operation did not workl ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next continues at the statement after the one that failed, so the method runs on
        ' rather than stopping at the handler.
        Resume Next

    End Sub

    ''' <summary>
    ''' High-output counterpart of the low preset, used before ButtonCal19_5mA_1.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo errorhandler
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim preset As Single

        preset = &H72BA
        Dim ftStatus As SysaRex.Globals.FT_ERRORS
        ftStatus = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, preset, 1)
        If (ftStatus <> SysaRex.Globals.FT_ERRORS.FT_OK) Then
            MsgBox("preset 20.0 mA  did not work due to communication error")
        Else
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:


        MsgBox("Exit Cal operation did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Asks the device to self-calibrate input point 2, reported to the user as the 0 mV point.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        On Error GoTo errorhandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Waits 100 ms after stopping Timer1 before the command is sent.
        Sleep(100)
        Dim ftStatus As SysaRex.Globals.FT_ERRORS
        ftStatus = Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If (ftStatus <> SysaRex.Globals.FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 0mV did not work due to communication error")
        Else
        End If
        ' The live readings are refreshed whether or not the command succeeded, so the display
        ' shows the device's current state.
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:


        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence as ButtonCalmV_Click, but for input point 3, reported as the 50 mV point.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo errorhandler
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim ftStatus As SysaRex.Globals.FT_ERRORS
        ftStatus = Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If (ftStatus <> SysaRex.Globals.FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 50mV did not work due to communication error")
        Else
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:


        MsgBox(" Cal 50mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Restores default settings in the editor, clears process data and writes the result to the
    ''' device through the Write toolbar handler.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        ' The handler is set only after DefaultToEditor, so an error inside that call is not
        ' caught by this method's errorhandler.
        On Error GoTo errorhandler

        clear_process_data()
        ToolStripButtonWrite_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' The write has sent the editor values, so the warning raised by range edits is cleared.
        ' On failure the handler leaves it visible.
        Warning.Visible = False
        Exit Sub

errorhandler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default

        Warning.Visible = True
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub


    ''' <summary>
    ''' Swaps between the arrow and no-arrow icons on each tick, so the Write button blinks while
    ''' the pointer is over it.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue

        Else

            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow

        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Each tick flips writeicon, so at 200 ms the icon changes five times a second.
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub


    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stopping the timer alone could leave the no-arrow frame showing, so the normal icon is
        ' set explicitly.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61


    End Sub

End Class
