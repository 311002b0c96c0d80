' This partial form loads a saved device configuration from an XML file into the shared
' ecodin_float, ecodin_int, ECODIN_PROFILE_CONFIG and ecodin_tag_number fields, either from a
' fixed quick-save folder or from a file picked in a dialog. It also starts and stops scan
' recording through Timerscan, and runs the calibration panel, which reads calibration values from
' the device and writes measured output samples back through dserial. Every device command holds
' Timer1 off and shows the wait cursor until the command ends, and failures are reported as
' message boxes rather than thrown. Timers 2, 3 and 4 flash toolbar icons by flipping a boolean
' flag on each tick.
Imports System.Xml
Imports System.IO
Partial Public Class VALNOTRA1400VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the file (quick-save path or dialog), reads it into a DataSet, and copies each row
    ''' whose TYPE equals filename_quick into the shared configuration fields. filename_quick is
    ''' used for that match in dialog mode as well, so a file chosen by hand only loads if its TYPE
    ''' equals the name passed in.
    ''' </summary>
    Public Sub get_VALNOTRA1605tc_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Any error here, such as a missing table or column, too few rows or a value that fails to
        ' convert, jumps to end_file. Fields assigned before the failing line keep their new
        ' values, so a failed read can leave a partial load.
        On Error GoTo end_file
        Dim i As Byte
        Dim strFilename As String
        Dim sf As specialfolder = New specialfolder()
        Dim ds As New DataSet

        ' For filename_quick "A" this gives <COMMON_APPDATA>\<Supplier_Name>\USB Speed Link
        ' Data\USB_Link\quick\A.xml. The dialog branch below replaces it with the chosen file.
        strFilename = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        If (quick = True) Then
            strFilename = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

            ' Only a missing file is acted on: the method leaves before anything is read, so the
            ' current configuration is untouched.
            If (File.Exists(strFilename) = True) Then

            Else
                System.Windows.Forms.MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            ' with open dialog

            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The dialog opens on the last file accepted, because config_apppath is updated when
            ' the user presses OK.
            Welcome.LoadFileDialog.FileName = config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' FilterIndex is 1-based, so this selects the second entry; both entries list the same
            ' *.xml pattern.
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
                strFilename = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' On Cancel nothing is read and no field changes.
                Exit Sub
            End If
        End If

        ' ReadXml infers tables from the element nesting, and the code below depends on their
        ' positions: table 2 holds TYPE, 3 the floats, 4 the integers, 5 the profile, 6 the C1–C44
        ' points, and 7 to 10 the four CJ values. The row count of table 0 drives the loop, so
        ' each of those tables needs at least that many rows.
        ds.ReadXml(strFilename)
        If ds.Tables.Count > 0 Then
            For ctr = 0 To ds.Tables(0).Rows.Count - 1
                ' A row that does not match shows a message but the loop goes on, and if several
                ' rows match, the last one wins because each overwrites the same fields.
                If (ds.Tables(2).Rows(ctr)("TYPE") = filename_quick) Then
                    ' InvariantCulture makes the file format locale-independent: "12.5" parses as
                    ' 12.5 even on a system whose decimal separator is a comma.
                    ecodin_float(0) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("PRESET_SENSOR"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(1) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("SENSOR_OFFSET"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(2) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("SENSOR_ERROR"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(3) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("SENSOR_LOW"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(4) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("SENSOR_HIGH"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(5) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("LOW_SIGNAL_OUT"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(6) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("HIGH_SIGNAL_OUT"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(7) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("LOW_RANGE"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(8) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("HIGH_RANGE"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(9) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("ERROR_SIGNAL"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(10) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("FIXED_SIGNAL"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(11) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("FILTER"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(12) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("LOW_TRIM"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(13) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("HIGH_TRIM"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(14) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("FLOAT_1"), Globalization.CultureInfo.InvariantCulture)
                    ecodin_float(15) = System.Convert.ToDecimal(ds.Tables(3).Rows(ctr)("FLOAT_2"), Globalization.CultureInfo.InvariantCulture)

                    ' These assignments rely on implicit conversion from the row values, so a
                    ' non-numeric entry raises an error and control goes to end_file.
                    ecodin_int(0) = ds.Tables(4).Rows(ctr)("SENSOR")
                    ecodin_int(1) = ds.Tables(4).Rows(ctr)("SENSOR_TYPE")
                    ecodin_int(2) = ds.Tables(4).Rows(ctr)("SENSOR_PRESET")
                    ecodin_int(3) = ds.Tables(4).Rows(ctr)("FIXED_CJ")
                    ecodin_int(4) = ds.Tables(4).Rows(ctr)("FILTER")
                    ecodin_int(5) = ds.Tables(4).Rows(ctr)("PROCESS")
                    ecodin_int(6) = ds.Tables(4).Rows(ctr)("OUTPUT")
                    ecodin_int(7) = ds.Tables(4).Rows(ctr)("SIGNAL_PRESET")
                    ecodin_int(8) = ds.Tables(4).Rows(ctr)("BUTTON")
                    ' From slot 9 on, only two columns are read: slots 9, 11, 13 and 15 take INT_1
                    ' and slots 10, 12 and 14 take INT_2.
                    ecodin_int(9) = ds.Tables(4).Rows(ctr)("INT_1")
                    ecodin_int(10) = ds.Tables(4).Rows(ctr)("INT_2")
                    ecodin_int(11) = ds.Tables(4).Rows(ctr)("INT_1")
                    ecodin_int(12) = ds.Tables(4).Rows(ctr)("INT_2")
                    ecodin_int(13) = ds.Tables(4).Rows(ctr)("INT_1")
                    ecodin_int(14) = ds.Tables(4).Rows(ctr)("INT_2")
                    ecodin_int(15) = ds.Tables(4).Rows(ctr)("INT_1")

                    ECODIN_PROFILE_CONFIG.title = ds.Tables(5).Rows(ctr)("PROFILE_TITLE")
                    ECODIN_PROFILE_CONFIG.units = ds.Tables(5).Rows(ctr)("PROFILE_UNITS")
                    ECODIN_PROFILE_CONFIG.config_input_float(0) = System.Convert.ToDecimal(ds.Tables(5).Rows(ctr)("PROFILE_SIGNAL_LOW"), Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(1) = System.Convert.ToDecimal(ds.Tables(5).Rows(ctr)("PROFILE_SIGNAL_HIGH"), Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(2) = System.Convert.ToDecimal(ds.Tables(5).Rows(ctr)("PROFILE_PROCESS_LOW"), Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(3) = System.Convert.ToDecimal(ds.Tables(5).Rows(ctr)("PROFILE_PROCESS_HIGH"), Globalization.CultureInfo.InvariantCulture)
                    ' The byte slots hold only 0 to 255; a larger value overflows and ends the
                    ' load through end_file.
                    ECODIN_PROFILE_CONFIG.config_input_byte(0) = ds.Tables(5).Rows(ctr)("PROFILE_LIN_TYPE")
                    ECODIN_PROFILE_CONFIG.config_input_byte(1) = ds.Tables(5).Rows(ctr)("PROFILE_LIN_ORDER")
                    ECODIN_PROFILE_CONFIG.config_input_byte(2) = ds.Tables(5).Rows(ctr)("PROFILE_LIN_SEGMENTS")
                    ECODIN_PROFILE_CONFIG.config_input_byte(3) = ds.Tables(5).Rows(ctr)("PROFILE_LIN_INPUT_TYPE")
                    ecodin_tag_number = ds.Tables(5).Rows(ctr)("TAG")

                    ' i is a Byte counting 1 to 44 and fills fp(0) to fp(43). For example, i = 1
                    ' reads column "C1" into fp(0).
                    For i = 1 To 44
                        ECODIN_PROFILE_CONFIG.fp(i - 1) = System.Convert.ToDecimal(ds.Tables(6).Rows(ctr)("C" & i), Globalization.CultureInfo.InvariantCulture)
                    Next
                    ' The four CJ values come from four separate tables and fill fp(44) to fp(47),
                    ' so fp must have at least 48 elements.
                    ECODIN_PROFILE_CONFIG.fp(44) = System.Convert.ToDecimal(ds.Tables(7).Rows(ctr)("CJ_1"), Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(45) = System.Convert.ToDecimal(ds.Tables(8).Rows(ctr)("CJ_2"), Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(46) = System.Convert.ToDecimal(ds.Tables(9).Rows(ctr)("CJ_3"), Globalization.CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(47) = System.Convert.ToDecimal(ds.Tables(10).Rows(ctr)("CJ_4"), Globalization.CultureInfo.InvariantCulture)
                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next
        End If

        Exit Sub
' This single handler serves every failure above, whether the file is missing, malformed or in the
' wrong format.
end_file:
        MessageBox.Show("Read failed, memory may be empty")
        Exit Sub
    End Sub


    Private Sub Panel2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
    End Sub

    ''' <summary>
    ''' Starts recording. ScanRate is read as minutes and multiplied by 60000 to give the timer
    ''' interval in milliseconds. For example, 0.5 gives 30000 ms.
    ''' </summary>
    Private Sub ButtonScreen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.Click
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = System.Drawing.Color.Red

        Dim Minutes As Decimal = ScanRate.Value
        Dim seconds As Decimal = Minutes * 60000
        ' Timer.Interval rejects values below 1, so a ScanRate of 0 throws here, and this handler
        ' has no error trap.
        Timerscan.Interval = Convert.ToInt32(seconds)
        start_scan()
        ToolStripButtonScan.ForeColor = System.Drawing.Color.Black

        ' The monitor panel, Halt button and flashing record icon appear only if start_scan left
        ' Timerscan enabled. Otherwise the label still reads RECORDING but the buttons stay as
        ' they were.
        If Not Timerscan.Enabled Then Exit Sub
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
        ' Timer4 flashes the scan icon every 200 ms until ButtonHalt_Click turns it off.
        Timer4.Enabled = True
        Timer4.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops both the scan timer and the icon timer, and restores the static record icon so a
    ''' half-finished flash frame is not left showing. ButtonScreen is hidden here as well.
    ''' </summary>
    Private Sub ButtonHalt_Click(sender As System.Object, e As System.EventArgs) Handles ButtonHalt.Click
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

    ''' <summary>
    ''' Uses the same minutes-to-milliseconds rule as ButtonScreen_Click, so a running scan picks up
    ''' the new rate at once, with the same failure at 0.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles ScanRate.ValueChanged

        Dim Minutes As Decimal = ScanRate.Value
        Dim seconds As Decimal = Minutes * 60000
        Timerscan.Interval = Convert.ToInt32(seconds)

    End Sub

    Private Sub ToolStripButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    Private Sub Calibration_Click(sender As System.Object, e As System.EventArgs) Handles Calibration.Click
        Panelcal.Visible = True

    End Sub

    Private Sub ExitCal_Click(sender As System.Object, e As System.EventArgs) Handles ExitCal.Click
        Panelcal.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the calibration block into ECODIN_CAL and shows it. On a bad status only a message is
    ''' shown and the boxes keep their old text.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As System.Object, e As System.EventArgs) Handles cmdReadCal.Click
        Dim sts As FT_ERRORS
        On Error GoTo cal_error
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' The values 1 and &HE400 are passed unchanged to the read command.
        sts = Command_READ_ECODIN_CAL(dserial, ECODIN_CAL, 1, &HE400)
        If sts <> FT_ERRORS.FT_OK Then
            Call MsgBox("Error reading calibration")
        Else
            ' With "###0.0" the value is rounded to one decimal and always shows at least one
            ' integer digit. For example, 3.96 shows as "4.0" and 0.04 as "0.0".
            txtCal0mA.Text = Format(ECODIN_CAL.in_cal(0), "###0.0")
            txtCal20mA.Text = Format(ECODIN_CAL.in_cal(1), "###0.0")

            txtCal0V.Text = Format(ECODIN_CAL.in_cal(2), "###0.0")

            txtCal20V.Text = Format(ECODIN_CAL.in_cal(3), "###0.0")

            txtCal50V.Text = Format(ECODIN_CAL.in_cal(4), "###0.0")

            ' out_cal
            TxtCalData_4_0mA_1.Text = Format(ECODIN_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(ECODIN_CAL.out_cal(1), "##0.000")

            ' Converts the stored byte arrays to text for the two line boxes, using the same
            ' arguments for both.
            FirstLineCalBox.Text = ByteArrays.TransferByteArray2String(0, 23, ECODIN_CAL.First_Line_CalBox, False, False)
            FinalCalBox.Text = ByteArrays.TransferByteArray2String(0, 23, ECODIN_CAL.Final_Line_CalBox, False, False)
            txtcalStage.Text = ECODIN_CAL.calibration_stage
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
cal_error:
        Call MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Resume Next goes back to the statement after the one that failed, so the rest of the
        ' method still runs after the message.
        Resume Next
    End Sub
    ''' <summary>
    ''' Sends the measured 4 mA sample typed into txtCalSample to the device as an output
    ''' calibration point.
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal4mA_1.Click
        Dim sts As FT_ERRORS

        On Error GoTo exit_error
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        '****** ******** ****** 4ma
        If txtCalSample.Text < 3.8 Or txtCalSample.Text > 4.3 Then
            Call MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' The 4 mA point passes 0 as the third argument, where the 20 mA handler passes 4. The
        ' sample box is cleared afterwards whether the write succeeded or not.
        sts = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample.Text, 0, 1)
        If sts <> FT_ERRORS.FT_OK Then
            Call MsgBox("cal 4.0 mA did not work")
        End If
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_error:
        Call MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Does the same job as the 4 mA handler for the upper point, accepting 19.1 to 21.0 inclusive
    ''' and passing 4 as the third argument.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        Dim sts As FT_ERRORS

        On Error GoTo exit_error
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        If txtCalSample.Text < 19.1 Or txtCalSample.Text > 21.0 Then
            Call MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        sts = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample.Text, 4, 1)
        If sts <> FT_ERRORS.FT_OK Then
            Call MsgBox("cal 20.0 mA did not work")
        End If
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_error:
        Call MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Drives the output to its lower preset by sending a fixed constant. Any old sample is cleared
    ''' first, so a new reading has to be typed in before a calibration write.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click
        Dim sts As FT_ERRORS
        Dim temp As Single
        On Error GoTo exit_error
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        temp = 5875.0F
        sts = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, temp, 1)
        If sts <> FT_ERRORS.FT_OK Then
            Call MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_error:
        Call MsgBox("Exit Cal operation did not workl ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Does the same as the lower preset but with a different fixed constant, for the upper point.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        Dim sts As FT_ERRORS
        Dim temp As Single
        On Error GoTo exit_error
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        temp = 29370.0F
        sts = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, temp, 1)
        If sts <> FT_ERRORS.FT_OK Then
            Call MsgBox("preset 20.0 mA  did not work due to communication error")
        Else
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
exit_error:
        Call MsgBox("Exit Cal operation did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Loads the factory defaults into the editor, clears the process data and then runs the write
    ''' handler directly, so the defaults are sent to the device just as if Write had been clicked.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        DefaultToEditor()                             ' reset is a ready to go model with factory defaults
        Cursor = Cursors.WaitCursor

        ' The error trap is set only after DefaultToEditor, so a failure inside that call is not
        ' caught by failed_restore.
        On Error GoTo failed_restore
        clear_process_data()

        ToolStripButtonWrite_Click(1, Nothing)


        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Warning is hidden only when the whole restore completes, and shown again if any step
        ' after the trap fails.
        Warning.Visible = False

        Exit Sub
failed_restore:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Cursor = Cursors.Default
        Warning.Visible = True

    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub
    Private Sub ToolStripButton1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' Each tick swaps the write icon and flips writeicon, so with a 200 ms interval the two images
    ''' alternate five times a second while the mouse is over the button.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub
    ''' <summary>
    ''' Stopping the timer and setting the plain image means a flash frame is never left showing
    ''' after the pointer leaves.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    ''' <summary>
    ''' Does the same as Timer2_Tick for the read button, driven by readicon.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub

    ''' <summary>
    ''' Alternates between two record images while a scan is running. It is started by
    ''' ButtonScreen_Click and stopped by ButtonHalt_Click.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle

        End If
        recordicon = Not recordicon
    End Sub

    ''' <summary>
    ''' While Timer4 is running, its next tick replaces this hover image.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
    Private Sub ToolStripButtonScan_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8

    End Sub
    Private Sub ButtonScreen_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green

    End Sub
    Private Sub ButtonScreen_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripDropDownButton1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStripDropDownButton1.MouseEnter
        ToolStripDropDownButton1.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripDropDownButton1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripDropDownButton1.MouseLeave
        ToolStripDropDownButton1.Image = My.Resources.floppy1
    End Sub

End Class
