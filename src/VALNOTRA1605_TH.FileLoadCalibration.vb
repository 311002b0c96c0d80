' Handles the configuration editor's file load, temperature range edits, scan monitor, device
' calibration buttons and toolbar hover effects. get_VALNOTRA1605P_xml reads a saved XML profile,
' either from the quick folder or from a file the user picks, and copies its values into the
' shared ecodin_float, ecodin_int and ECODIN_PROFILE_CONFIG arrays. The calibration handlers share
' one pattern: they stop Timer1 and show a wait cursor, call one device command with dserial,
' compare its return code with FT_OK, and then restart Timer1 and restore the cursor on every exit
' path. The loading flag, Warning label and Timerscan interval are shared between several of these
' handlers.
#Region "Imports"
Imports System.IO
Imports System.Data
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing
Imports System.Globalization
#End Region


Partial Public Class VALNOTRA1605_TH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a profile into the in-memory configuration. With quick set, the path is built from the
    ''' common application data folder, the supplier name and filename_quick; otherwise the user
    ''' picks a file. filename_quick is also the TYPE value each row must match, so it must be
    ''' passed even when quick is False. Any runtime error, such as a missing table or column or a
    ''' value that cannot convert, jumps to problem and shows one message.
    ''' </summary>
    Public Sub get_VALNOTRA1605P_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        On Error GoTo problem
        Dim S As specialfolder = New specialfolder

        Dim ds As DataSet = New DataSet
        Dim pos As Integer = 0

        ' This default path is the same as the one built in the quick branch, so only the dialog
        ' branch replaces it.
        Dim config_file As String = S.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"

        If quick = True Then
            config_file = S.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
            ' A missing quick file ends the load before anything is read, so the shared arrays
            ' keep their earlier values.
            If File.Exists(config_file) = False Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                ' The dialog opens on the last file chosen, because config_apppath is updated
                ' after each accepted choice below.
                .FileName = config_apppath
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' Both filter entries are the same XML filter, so index 2 shows the same files as
                ' index 1.
                .FilterIndex = 2
                .RestoreDirectory = True
            End With
            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                config_file = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling the dialog returns without touching the shared arrays.
                Exit Sub
            End If
        End If

        ' ReadXml infers one DataTable per nested element group, so the tables are reached by
        ' position: table 2 holds TYPE, 3 the decimal settings, 4 the integer settings, 5 the
        ' profile text and limits, 6 the coefficients C1 to C44, and 7 to 10 the four CJ values.
        ds.ReadXml(config_file)


        If ds.Tables.Count > 0 Then
            ' The same row index pos is used in every table, so the rows of tables 2 to 10 must
            ' line up one-to-one with the rows of table 0.
            For pos = 0 To ds.Tables(0).Rows.Count - 1
                ' When TYPE matches filename_quick, every value in that row is copied. When it
                ' does not match, the message is shown once for that row and nothing from it is
                ' copied.
                If ds.Tables(2).Rows(pos).Item("TYPE") = filename_quick Then
                    ' InvariantCulture makes the conversion read a point as the decimal separator
                    ' whatever the PC's regional settings, so "1.5" gives 1.5 even on a
                    ' comma-decimal system.
                    ecodin_float(0) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("PRESET_SENSOR"), CultureInfo.InvariantCulture)
                    ecodin_float(1) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("SENSOR_OFFSET"), CultureInfo.InvariantCulture)
                    ecodin_float(2) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("SENSOR_ERROR"), CultureInfo.InvariantCulture)
                    ecodin_float(3) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("SENSOR_LOW"), CultureInfo.InvariantCulture)
                    ecodin_float(4) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("SENSOR_HIGH"), CultureInfo.InvariantCulture)
                    ecodin_float(5) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("LOW_SIGNAL_OUT"), CultureInfo.InvariantCulture)
                    ecodin_float(6) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("HIGH_SIGNAL_OUT"), CultureInfo.InvariantCulture)
                    ecodin_float(7) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("LOW_RANGE"), CultureInfo.InvariantCulture)
                    ecodin_float(8) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("HIGH_RANGE"), CultureInfo.InvariantCulture)
                    ecodin_float(9) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("ERROR_SIGNAL"), CultureInfo.InvariantCulture)
                    ecodin_float(10) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("FIXED_SIGNAL"), CultureInfo.InvariantCulture)
                    ecodin_float(11) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("FILTER"), CultureInfo.InvariantCulture)
                    ecodin_float(12) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("LOW_TRIM"), CultureInfo.InvariantCulture)
                    ecodin_float(13) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("HIGH_TRIM"), CultureInfo.InvariantCulture)
                    ecodin_float(14) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("FLOAT_1"), CultureInfo.InvariantCulture)
                    ecodin_float(15) = Convert.ToDecimal(ds.Tables(3).Rows(pos).Item("FLOAT_2"), CultureInfo.InvariantCulture)

                    ' CInt rounds any fractional text to the nearest integer and throws on
                    ' non-numeric text, which lands in problem.
                    ecodin_int(0) = CInt(ds.Tables(4).Rows(pos).Item("SENSOR"))
                    ecodin_int(1) = CInt(ds.Tables(4).Rows(pos).Item("SENSOR_TYPE"))
                    ecodin_int(2) = CInt(ds.Tables(4).Rows(pos).Item("SENSOR_PRESET"))
                    ecodin_int(3) = CInt(ds.Tables(4).Rows(pos).Item("FIXED_CJ"))
                    ecodin_int(4) = CInt(ds.Tables(4).Rows(pos).Item("FILTER"))
                    ecodin_int(5) = CInt(ds.Tables(4).Rows(pos).Item("PROCESS"))
                    ecodin_int(6) = CInt(ds.Tables(4).Rows(pos).Item("OUTPUT"))
                    ecodin_int(7) = CInt(ds.Tables(4).Rows(pos).Item("SIGNAL_PRESET"))
                    ecodin_int(8) = CInt(ds.Tables(4).Rows(pos).Item("BUTTON"))

                    ' Slots 9 to 15 are filled from only the two columns INT_1 and INT_2, in
                    ' alternating order.
                    ecodin_int(9) = CInt(ds.Tables(4).Rows(pos).Item("INT_1"))
                    ecodin_int(10) = CInt(ds.Tables(4).Rows(pos).Item("INT_2"))
                    ecodin_int(11) = CInt(ds.Tables(4).Rows(pos).Item("INT_1"))
                    ecodin_int(12) = CInt(ds.Tables(4).Rows(pos).Item("INT_2"))
                    ecodin_int(13) = CInt(ds.Tables(4).Rows(pos).Item("INT_1"))
                    ecodin_int(14) = CInt(ds.Tables(4).Rows(pos).Item("INT_2"))
                    ecodin_int(15) = CInt(ds.Tables(4).Rows(pos).Item("INT_1"))
                    ECODIN_PROFILE_CONFIG.title = CStr(ds.Tables(5).Rows(pos).Item("PROFILE_TITLE"))
                    ECODIN_PROFILE_CONFIG.units = CStr(ds.Tables(5).Rows(pos).Item("PROFILE_UNITS"))
                    ECODIN_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(ds.Tables(5).Rows(pos).Item("PROFILE_SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(ds.Tables(5).Rows(pos).Item("PROFILE_SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(ds.Tables(5).Rows(pos).Item("PROFILE_PROCESS_LOW"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(ds.Tables(5).Rows(pos).Item("PROFILE_PROCESS_HIGH"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.config_input_byte(0) = CInt(ds.Tables(5).Rows(pos).Item("PROFILE_LIN_TYPE"))
                    ECODIN_PROFILE_CONFIG.config_input_byte(1) = CInt(ds.Tables(5).Rows(pos).Item("PROFILE_LIN_ORDER"))
                    ECODIN_PROFILE_CONFIG.config_input_byte(2) = CInt(ds.Tables(5).Rows(pos).Item("PROFILE_LIN_SEGMENTS"))
                    ECODIN_PROFILE_CONFIG.config_input_byte(3) = CInt(ds.Tables(5).Rows(pos).Item("PROFILE_LIN_INPUT_TYPE"))
                    ecodin_tag_number = CStr(ds.Tables(5).Rows(pos).Item("TAG"))

                    ' M is a Byte, so the 1 to 44 loop stays well inside its range. Column C1 goes
                    ' to fp(0) and C44 goes to fp(43).
                    Dim M As Byte
                    For M = 1 To 44
                        ECODIN_PROFILE_CONFIG.fp(M - 1) = Convert.ToDecimal(ds.Tables(6).Rows(pos).Item("C" + CStr(M)), CultureInfo.InvariantCulture)
                    Next M
                    ' The four CJ values fill fp(44) to fp(47), each from its own table, which
                    ' gives 48 entries in fp altogether.
                    ECODIN_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(ds.Tables(7).Rows(pos).Item("CJ_1"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(ds.Tables(8).Rows(pos).Item("CJ_2"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(ds.Tables(9).Rows(pos).Item("CJ_3"), CultureInfo.InvariantCulture)
                    ECODIN_PROFILE_CONFIG.fp(47) = Convert.ToDecimal(ds.Tables(10).Rows(pos).Item("CJ_4"), CultureInfo.InvariantCulture)
                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next pos
        Else
        End If
        Exit Sub
problem:
        MessageBox.Show("Read failed, memory may be empty")

    End Sub
    ''' <summary>
    ''' Mirrors the Celsius low range into the Fahrenheit box with F = C × 1.8 + 32, so 100 becomes
    ''' 212. Warning is shown before the loading check, so changes made by code also show it.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
        ' The loading flag guards against re-entry: while it is True, a range change made by code
        ' does not write the Fahrenheit box again.
        If loading Then Exit Sub
        loading = True
        LowRange_degF.Value = CDec(LowRange.Value * 1.8 + 32)
        loading = False

    End Sub

    ''' <summary>
    ''' The same mirroring as the low range, so -40 stays -40 and 0 becomes 32.
    ''' </summary>
    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
        If loading Then Exit Sub
        loading = True
        HighRange_degF.Value = CDec(HighRange.Value * 1.8 + 32)
        loading = False

    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
    End Sub

    ''' <summary>
    ''' Starts recording. ScanRate is in minutes and is turned into milliseconds, so 0.5 gives
    ''' 30000. start_scan runs before Timerscan is enabled.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' CInt throws an overflow error for a scan rate above about 35791 minutes, because the
        ' product would then be larger than Integer.MaxValue.
        Timerscan.Interval = CInt(ScanRate.Value * 60000)
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
        ' Timer4 is enabled first and its 200 ms interval is set afterwards.
        Timer4.Enabled = True
        Timer4.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops recording and hides the monitor panel and both buttons. It restores the scan toolbar
    ''' image to the record icon.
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
    ''' <summary>
    ''' Changes the interval live while recording, using the same minutes-to-milliseconds conversion
    ''' as ButtonScreen_Click.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = CInt(ScanRate.Value * 60000)

    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        Panelcal.Visible = True

    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click

        Panelcal.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the device's calibration block into ECODIN_CAL and shows its input and output points,
    ''' its two text lines and the stage number. Timer1 is stopped during the exchange so that its
    ''' tick does not use the device at the same time.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo problem
        Timer1.Enabled = False
        Dim fn_return As UInt32


        Me.Cursor = Cursors.WaitCursor
        fn_return = Command_READ_ECODIN_CAL(dserial, ECODIN_CAL, 1, 58368)
        If fn_return <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' "###0.0" rounds to one decimal place, so 100.04 is shown as 100.0.
            txtCal100R.Text = Format(ECODIN_CAL.in_cal(0), "###0.0")
            txtCal300R.Text = Format(ECODIN_CAL.in_cal(1), "###0.0")
            TxtCalData_4_0mA_1.Text = Format(ECODIN_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(ECODIN_CAL.out_cal(1), "##0.000")
            ' Converts bytes 0 to 23 of each calibration line into text for the two line boxes.
            FirstLineCalBox.Text = TransferByteArray2String(0, 23, ECODIN_CAL.First_Line_CalBox, False, False)
            FinalCalBox.Text = TransferByteArray2String(0, 23, ECODIN_CAL.Final_Line_CalBox, False, False)
            txtcalStage.Text = CStr(ECODIN_CAL.calibration_stage)
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
problem:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The method ends here, so no values are shown after a failed read.
        Exit Sub
    End Sub

 
    ''' <summary>
    ''' Sends the measured low output value to the device. Only readings from 3.8 to 4.3 are
    ''' accepted: 4.05 is sent, while 4.4 is rejected before any device command.
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4mA_1.Click
        On Error GoTo problem
        Timer1.Enabled = False
        Dim fn_return As UInt32
        Me.Cursor = Cursors.WaitCursor
        ' Empty or non-numeric text makes CDbl throw, which goes to problem rather than to the
        ' range message.
        If CDbl(txtCalSample.Text) < 3.8 Or CDbl(txtCalSample.Text) > 4.3 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' This address, 0, is the one the low point uses. The high point uses address 4.
        fn_return = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample.Text), CULng(0), 1)
        If fn_return <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.0 mA did not work")
        Else
        End If
        ' The sample box is cleared after every attempt, successful or not, so each point needs a
        ' fresh reading.
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
problem:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    ''' <summary>
    ''' Sends the measured high output value. The accepted window is 19.1 to 21, so a reading of
    ''' 20.02 is sent and 18.9 is rejected.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        On Error GoTo problem
        Timer1.Enabled = False
        Dim fn_return As UInt32

        Me.Cursor = Cursors.WaitCursor
        If CDbl(txtCalSample.Text) < 19.1 Or CDbl(txtCalSample.Text) > 21 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        fn_return = Command_ECODIN_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample.Text), CULng(4), 1)
        If fn_return <> FT_ERRORS.FT_OK Then
            MsgBox("cal 20.0 mA did not work")
        Else
        End If
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
problem:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Drives the output to a fixed preset so that the user can measure it and enter the reading
    ''' for ButtonCal4mA_1. The sample box is cleared first so no older reading is left in it.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click
        On Error GoTo problem
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Dim fn_return As UInt32
        Dim sample As Single

        Me.Cursor = Cursors.WaitCursor
        sample = 5875
        fn_return = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, sample, 1)

        If fn_return <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
problem:
        MsgBox("Exit Cal operation did not workl ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next goes back to the statement after the one that failed, so the rest of the
        ' handler runs after the message and restores Timer1 and the cursor again.
        Resume Next
    End Sub

    ''' <summary>
    ''' The high-point counterpart of ButtonPreset4_5mA_1, sending its own fixed preset before the
    ''' user measures it for ButtonCal19_5mA_1.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo problem
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Dim fn_return As UInt32
        Dim sample As Single

        Me.Cursor = Cursors.WaitCursor
        sample = 29370
        fn_return = Command_ECODIN_PRESET_ADDRESS_OUTPUT(dserial, sample, 1)

        If fn_return <> FT_ERRORS.FT_OK Then
            MsgBox("preset 20.0 mA  did not work due to communication error")
        Else
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
problem:
        MsgBox("Exit Cal operation did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click


    End Sub

    ''' <summary>
    ''' Runs an input self-calibration on the device, waiting 100 ms first. It then refreshes the
    ''' live data through ReadLiveData_Click, whether the command succeeded or not.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo problem
        Timer1.Enabled = False
        Dim fn_return As UInt32

        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        fn_return = Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)

        If fn_return <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 300R did not work due to communication error")
        Else
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
problem:
        MsgBox(" Cal 300R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Restores the editor to defaults, clears the process data and writes the result to the device
    ''' by running the toolbar write handler. Warning is hidden only when all of this finishes
    ''' without error.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        ' The error handler is set up only after DefaultToEditor, so an error raised inside that
        ' call is not routed to problem.
        On Error GoTo problem
        clear_process_data()
        ToolStripButtonWrite_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub

problem:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub


    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick swaps between the arrow and no-arrow write icons, so the icon blinks every 200 ms
    ''' while the mouse is over the button.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    ''' <summary>
    ''' Stopping Timer2 and setting the plain icon ends the blink in a known state, whichever frame
    ''' was showing.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Each tick swaps between the two read icons, the same way Timer2 blinks the write button.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Stopping Timer3 and resetting the image leaves the plain read icon showing after the mouse
    ''' leaves.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub

End Class
