' Loads a saved transmitter profile from XML into the shared configuration arrays and handles the
' form's monitoring, calibration and toolbar controls. The XML loader fills ecodin_float,
' ecodin_int, ECODIN_PROFILE_CONFIG and ecodin_tag_number, which other code in the form reads
' later. Most calibration handlers follow one pattern: pause Timer1, show the wait cursor, send
' one command over dserial, report a status other than FT_OK, then restore Timer1 and the cursor.
' Recording is driven by Timerscan, whose interval follows the ScanRate control in minutes, and
' toolbar icons are swapped or blinked by mouse and timer events.
Imports System.IO
Imports System.Data.SqlClient
Imports System.IO.Ports                   ' for the serial ports
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Xml
Imports System.Globalization

Partial Public Class VALNOTRA1605P
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies one profile from an XML file into the shared arrays. With quick set, it uses a fixed
    ''' file named after filename_quick; otherwise the user picks the file in a dialog. Rows are
    ''' accepted only when their TYPE column equals filename_quick.
    ''' </summary>
    Public Sub get_VALNOTRA1605P_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' Any runtime error from here on jumps to L0 and shows a read-failed message. This covers
        ' an unreadable file, a missing table or column, or a value that will not convert. Values
        ' copied before the error stay in the shared arrays.
        On Error GoTo L0
        Dim special_folder As New specialfolder
        Dim config_file As String

        Dim DSprofile As New DataSet()
        Dim Dsrowcount As Integer
        ' The path is the quick-store file for filename_quick. For example, a filename_quick of X
        ' gives X.xml in the quick subfolder under the common application data folder and
        ' Supplier_Name.
        config_file = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        If quick Then
            config_file = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' A missing quick file is treated as empty memory, so the sub returns before any
            ' shared value is touched.
            If (System.IO.File.Exists(config_file) = True) Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else
            'select file
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .FileName = config_apppath
                .Filter = "All files (*.xml)|*.xml|" & _
                          "All files (*.xml)|*.xml"
                ' FilterIndex is 1-based, so 2 selects the second filter entry.
                .FilterIndex = 2
                .RestoreDirectory = True
                If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    config_file = .FileName
                    config_apppath = .FileName
                Else : Exit Sub
                End If

            End With
        End If

        ' ReadXml builds the tables from the file's element structure. The code below addresses
        ' them by position (2 to 10) and by column name, so the file must keep that layout.
        DSprofile.ReadXml(config_file)
        Dim c As Byte
        If DSprofile.Tables.Count > 0 Then
            ' Rows are matched by index across tables: row n of table 2 is read together with row
            ' n of tables 3 to 10.
            For Dsrowcount = 0 To DSprofile.Tables(0).Rows.Count - 1
                ' A row whose TYPE differs from filename_quick copies nothing and shows the
                ' message below, once for each such row.
                If DSprofile.Tables(2).Rows(Dsrowcount)("TYPE") = filename_quick Then
                    ' InvariantCulture makes a stored "12.5" read as 12.5 whatever decimal
                    ' separator the PC's regional settings use.
                    ecodin_float(0) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("PRESET_SENSOR"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(1) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("SENSOR_OFFSET"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(2) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("SENSOR_ERROR"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(3) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("SENSOR_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(4) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("SENSOR_HIGH"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(5) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("LOW_SIGNAL_OUT"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(6) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("HIGH_SIGNAL_OUT"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(7) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("LOW_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(8) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("HIGH_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(9) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("ERROR_SIGNAL"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(10) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("FIXED_SIGNAL"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(11) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("FILTER"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(12) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("LOW_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(13) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("HIGH_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(14) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("FLOAT_1"), System.Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(15) = Convert.ToDecimal(DSprofile.Tables(3).Rows(Dsrowcount)("FLOAT_2"), System.Globalization.CultureInfo.InvariantCulture)

                    'integers
                    ecodin_int(0) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("SENSOR"))
                    ecodin_int(1) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("SENSOR_TYPE"))
                    ecodin_int(2) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("SENSOR_PRESET"))
                    ecodin_int(3) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("FIXED_CJ"))
                    ecodin_int(4) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("FILTER"))
                    ecodin_int(5) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("PROCESS"))
                    ecodin_int(6) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("OUTPUT"))
                    ecodin_int(7) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("SIGNAL_PRESET"))
                    ecodin_int(8) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("BUTTON"))
                    ecodin_int(9) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("INT_1"))
                    ecodin_int(10) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("INT_2"))
                    ecodin_int(11) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("INT_1"))
                    ecodin_int(12) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("INT_2"))
                    ecodin_int(13) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("INT_1"))
                    ecodin_int(14) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("INT_2"))
                    ecodin_int(15) = CInt(DSprofile.Tables(4).Rows(Dsrowcount)("INT_1"))

                    'text
                    ECODIN_PROFILE_CONFIG.title = CStr(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_TITLE"))
                    ECODIN_PROFILE_CONFIG.units = CStr(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_UNITS"))

                    ECODIN_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_SIGNAL_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_SIGNAL_HIGH"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_PROCESS_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_PROCESS_HIGH"), System.Globalization.CultureInfo.InvariantCulture)

                    ECODIN_PROFILE_CONFIG.config_input_byte(0) = CInt(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_LIN_TYPE"))
                    ECODIN_PROFILE_CONFIG.config_input_byte(1) = CInt(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_LIN_ORDER"))
                    ECODIN_PROFILE_CONFIG.config_input_byte(2) = CInt(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_LIN_SEGMENTS"))
                    ECODIN_PROFILE_CONFIG.config_input_byte(3) = CInt(DSprofile.Tables(5).Rows(Dsrowcount)("PROFILE_LIN_INPUT_TYPE"))

                    ecodin_tag_number = CStr(DSprofile.Tables(5).Rows(Dsrowcount)("TAG"))

                    ' c is a Byte running from 1 to 44, so columns C1 to C44 fill fp(0) to fp(43).
                    ' Then fp(44) to fp(47) each take one CJ column from tables 7 to 10 in turn.
                    For c = 1 To 44
                        ECODIN_PROFILE_CONFIG.fp(c - 1) = Convert.ToDecimal(DSprofile.Tables(6).Rows(Dsrowcount)("C" & c), System.Globalization.CultureInfo.InvariantCulture)
                    Next
                    ECODIN_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(DSprofile.Tables(7).Rows(Dsrowcount)("CJ_1"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(DSprofile.Tables(8).Rows(Dsrowcount)("CJ_2"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(DSprofile.Tables(9).Rows(Dsrowcount)("CJ_3"), System.Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(47) = Convert.ToDecimal(DSprofile.Tables(10).Rows(Dsrowcount)("CJ_4"), System.Globalization.CultureInfo.InvariantCulture)


                Else : MessageBox.Show("Incorrect  file for this model")
                End If

            Next
        End If
        ' Keeps the normal path from falling into the error handler.
        Exit Sub
L0:
        MessageBox.Show("Read failed, memory may be empty")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Mirrors the low range into the °F control, for example 100 becomes 100 × 1.8 + 32 = 212.
    ''' Warning is shown on every change, including changes made by code.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
        ' loading is raised while the °F control is set, so any handler that checks the flag does
        ' not write back and start a loop of updates.
        If loading = False Then
            loading = True
            Me.LowRange_degF.Value() = LowRange.Value * 1.8 + 32
            loading = False
        End If
    End Sub

    ''' <summary>
    ''' Same °F mirroring as the low range, for example 0 becomes 32.
    ''' </summary>
    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
        If loading = False Then
            loading = True
            Me.HighRange_degF.Value() = HighRange.Value * 1.8 + 32
            loading = False
        End If
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
    End Sub

    ''' <summary>
    ''' Starts recording: resets EventCount, shows the monitor panel and Halt button, and starts
    ''' Timerscan and Timer4.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        EventCount = 0
        Me.lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        ' Interval is in milliseconds and ScanRate is in minutes, so a ScanRate of 5 gives 300000
        ' ms. A ScanRate of 0 would give an Interval of 0, which the Windows Forms Timer rejects
        ' with an exception.
        Timerscan.Interval = ScanRate.Value * 60000
        ' start_scan is called once before Timerscan is enabled, so the first tick comes one full
        ' interval after this call.
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        Me.PanelMonitor.Visible = True
        Me.ButtonHalt.Visible = True
        Me.ButtonScreen.Visible = False
        Me.ButtonHalt.Focus()

        ' Timer4 ticks every 200 ms until Halt disables it.
        Timer4.Enabled = True
        Timer4.Interval = 200

    End Sub

    ''' <summary>
    ''' Stops recording by disabling both timers. It hides the monitor panel, both buttons and the
    ''' label, and restores the record image on the toolbar.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Me.PanelMonitor.Visible = False
        Me.ButtonHalt.Visible = False
        Me.ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
        Timer4.Enabled = False

        ToolStripButtonScan.Image = My.Resources.record8

    End Sub

    ''' <summary>
    ''' Keeps the scan interval in step with the control, also while recording is running.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    ''' <summary>
    ''' Closes the form from the power button on the toolbar.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows the calibration panel; ExitCal below hides it again.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        Panelcal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        Panelcal.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the stored calibration from the device and shows the input and output points, the two
    ''' text lines and the calibration stage.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim ftStatus As FT_ERRORS

        On Error GoTo L0                    'Default to try to read data from Economy DIN
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor      'change cursor to hourglass

        ' Fills ECODIN_CAL when the status is FT_OK. The arguments 1 and 58368 are passed
        ' unchanged to the comms routine.
        ftStatus = Economy_DIN_Comms.Command_READ_ECODIN_CAL(dserial, ECODIN_CAL, 1, 58368)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else

            ' "###0.0" shows one decimal place, for example 100.04 appears as "100.0".
            txtCal100R.Text = Format$(ECODIN_CAL.in_cal(0), "###0.0")
            txtCal300R.Text = Format$(ECODIN_CAL.in_cal(1), "###0.0")


            ' Output points show three decimal places, for example 4.0012 appears as "4.001".
            TxtCalData_4_0mA_1.Text = Format(ECODIN_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(ECODIN_CAL.out_cal(1), "##0.000")

            ' Both text lines are converted from the stored byte buffers with the same arguments
            ' (0 and 23).
            FirstLineCalBox.Text = TransferByteArray2String(0, 23, ECODIN_CAL.First_Line_CalBox, False, False)
            FinalCalBox.Text = TransferByteArray2String(0, 23, ECODIN_CAL.Final_Line_CalBox, False, False)
            txtcalStage.Text = ECODIN_CAL.calibration_stage

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        Exit Sub
L0:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Timer1 and the cursor are restored above, so the sub is left here without writing the
        ' text boxes.
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sends the measured low output current typed in txtCalSample to the device as the low
    ''' calibration point.
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4mA_1.Click
        Dim Status As FT_ERRORS

        On Error GoTo L0                    'Default to try to read data from Economy DIN
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor      'change cursor to hourglass

        ' The text is converted to Double for each comparison, so "4.02" passes and "4.5" is
        ' rejected. Empty or non-numeric text raises an error, which goes to L0. Or evaluates both
        ' sides.
        If txtCalSample.Text < 3.8 Or txtCalSample.Text > 4.3 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Sent with 0 as the third argument; the high point below uses 4.
        Status = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample.Text), 0, 1)

        If Status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.0 mA did not work")
        End If
        ' The sample box is cleared after every attempt, whether it worked or not, so a value is
        ' never reused for the next point.
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        Exit Sub
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' High output calibration point, with the same steps as the low point.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        Dim Status As FT_ERRORS
        On Error GoTo L0                    'Default to try to read data from Economy DIN
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor      'change cursor to hourglass

        ' Accepts 19.1 to 21.0, so "20.05" passes and "18.0" is rejected.
        If txtCalSample.Text < 19.1 Or txtCalSample.Text > 21.0 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Status = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample.Text), 4, 1)
        If Status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 20.0 mA did not work")
        End If
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        Exit Sub
L0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Drives the output to a fixed raw preset (5875) so the user can measure it before entering a
    ''' calibration sample. The sample box is cleared first so an old reading cannot be reused.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click
        ' new preset calibration data values for output mA
        Dim Status As FT_ERRORS
        Dim preset_value As Single
        On Error GoTo L0                    'Default to try to read data from Economy DIN
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor      'change cursor to hourglass

        preset_value = 5875
        Status = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, preset_value, 1)
        If Status <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        Exit Sub
L0:
        MsgBox("Exit Cal operation did not workl ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next goes back to the statement after the one that failed. The rest of the normal
        ' path therefore still runs, including its own status check, restore and Exit Sub.
        Resume Next
    End Sub

    ''' <summary>
    ''' Same as the low preset, but it sends the raw value 29370.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        ' new preset calibration data values for output mA
        Dim Status As FT_ERRORS
        Dim preset_value As Single
        On Error GoTo L0                    'Default to try to read data from Economy DIN
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor      'change cursor to hourglass

        preset_value = 29370

        Status = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, preset_value, 1)
        If Status <> FT_ERRORS.FT_OK Then
            MsgBox("preset 20.0 mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        Exit Sub
L0:
        MsgBox("Exit Cal operation did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' As in the low preset, Resume Next continues after the failing statement instead of
        ' leaving the sub.
        Resume Next
    End Sub

    ''' <summary>
    ''' Asks the device to self-calibrate input point 0 (labelled 100R in the messages and shown
    ''' from in_cal(0)), then refreshes the live readings.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        Dim Status As FT_ERRORS

        On Error GoTo L0                    'Default to try to read data from Economy DIN
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor      'change cursor to hourglass

        ' Waits 100 ms before the command is sent.
        Sleep(100) ' 100 ms delay

        Status = Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If Status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 100R did not work due to communication error")
        End If

        ' Calls the live-read handler directly with sender 1 so the new reading appears at once.
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        Exit Sub
L0:
        MsgBox(" Cal 100R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same as the 100R handler, but for input point 1 (labelled 300R and shown from in_cal(1)).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Status As FT_ERRORS

        On Error GoTo L0                    'Default to try to read data from Economy DIN
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor      'change cursor to hourglass

        Sleep(100) ' 100 ms delay

        Status = Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If Status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 300R did not work due to communication error")
        End If

        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        Exit Sub
L0:
        MsgBox(" Cal 300R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Restores defaults in the editor, clears process data and writes the result to the device, in
    ''' that order.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor ' change cursor to hourglass
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor ' change cursor to hourglass
        ' The handler is installed after DefaultToEditor, so an error raised there is not routed
        ' to L0.
        On Error GoTo L0            'Default to try to read data from Economy DIN
        Call clear_process_data()
        ' The write is done by calling the toolbar write handler directly, so it follows the same
        ' path as a manual write.
        ToolStripButtonWrite_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default 'change cursor back
        ' Warning is cleared only when the reset and write succeed; the L0 path leaves it shown.
        Warning.Visible = False
        Exit Sub
L0:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default         'change cursor back
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default         'change cursor back
        Warning.Visible = True
        Exit Sub

    End Sub

    ''' <summary>
    ''' Shows the red power icon while the pointer is over the close button; MouseLeave restores the
    ''' normal one.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        Me.ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        Me.ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Alternates the write icon between two images on each tick, so at 200 ms it blinks five times
    ''' a second.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then Me.ToolStripButtonWrite.Image = My.Resources.download61_blue Else Me.ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Blinking runs only while the pointer is over the write button.
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stops the blink and puts back the plain write icon, whichever image was showing.
        Timer2.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.download61

    End Sub

End Class
