' Lets the user load saved device settings into VALNOTRA16x0_CONFIG, run periodic scan recording,
' and drive the device's calibration steps over the serial link held in dserial. The XML loader
' fills the shared VALNOTRA16x0_CONFIG from a file chosen by name or through a dialog. The scan
' buttons start and stop Timerscan, with ScanRate setting its interval in minutes. Each
' calibration handler pauses Timer1, sends one or more commands that return FT_ERRORS, and
' restarts Timer1 with the default cursor on every exit path. The self-cal handlers first write a
' fixed input configuration, wait, and then ask the device to calibrate that input.
Partial Public Class VALNOTRA1620
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a saved configuration into VALNOTRA16x0_CONFIG, either from the quick store when quick is
    ''' True or from a file the user picks.
    ''' </summary>
    Sub get_VALNOTRA1620_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim VALNOTRA16_data As New DataSet

        Dim fname As String
        Dim s As New specialfolder
        fname = ""


        If quick Then

            ' For the quick store the path is built from the shared application-data folder, so
            ' filename_quick "A" resolves to ...\Supplier_Name\USB Speed Link
            ' Data\USB_Link\quick\A.xml.
            fname = s.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

            ' If the quick file is missing, the user sees the empty-memory message and
            ' VALNOTRA16x0_CONFIG is left unchanged.
            If IO.File.Exists(fname) = False Then
                MessageBox.Show("Memory is empty.")
                Exit Sub

            End If

        Else

            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' Seeding FileName with config_apppath opens the dialog on the last file picked, and
            ' the new pick is stored back so the next load starts there.
            Welcome.LoadFileDialog.FileName = config_apppath

            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' FilterIndex counts from 1, so 2 selects the second of the two identical *.xml
            ' entries.
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True


            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                fname = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName


            Else
                ' Cancelling the dialog leaves the configuration unchanged.
                Exit Sub
            End If
        End If

        ' ReadXml infers a DataTable for each repeated element group, and the code below relies on
        ' that order: table 2 holds the TYPE and table 3 the settings, matched by row position.
        VALNOTRA16_data.ReadXml(fname)


        ' A file with fewer than four tables has no table 3, so it is rejected here, before any
        ' row is indexed.
        If VALNOTRA16_data.Tables.Count > 3 Then

            Dim i As Integer
            ' The loop count comes from table 0's rows. For each i, row i of table 2 must carry a
            ' TYPE equal to filename_quick, and then row i of table 3 supplies every setting, so a
            ' later matching row overwrites an earlier one.
            For i = 0 To VALNOTRA16_data.Tables(0).Rows.Count - 1

                ' This compares against filename_quick in both modes, so a file picked through the
                ' dialog is accepted only when its TYPE equals the string the caller passed.
                If (VALNOTRA16_data.Tables(2).Rows(i).Item("TYPE")) = filename_quick Then

                    ' These fields take the cell value directly and rely on implicit conversion to
                    ' each config field's type.
                    VALNOTRA16x0_CONFIG.tc_code = VALNOTRA16_data.Tables(3).Rows(i).Item("RANGE")
                    VALNOTRA16x0_CONFIG.up_scale = VALNOTRA16_data.Tables(3).Rows(i).Item("ERROR")
                    VALNOTRA16x0_CONFIG.units = VALNOTRA16_data.Tables(3).Rows(i).Item("UNITS")
                    VALNOTRA16x0_CONFIG.model_type = VALNOTRA16_data.Tables(3).Rows(i).Item("MODEL")
                    VALNOTRA16x0_CONFIG.vout_range = VALNOTRA16_data.Tables(3).Rows(i).Item("OUTPUT_RANGE")

                    VALNOTRA16x0_CONFIG.action_A = VALNOTRA16_data.Tables(3).Rows(i).Item("TRIP_A_ACTION")
                    VALNOTRA16x0_CONFIG.action_B = VALNOTRA16_data.Tables(3).Rows(i).Item("TRIP_B_ACTION")
                    VALNOTRA16x0_CONFIG.spare = VALNOTRA16_data.Tables(3).Rows(i).Item("SPARE")
                    ' The invariant culture makes a cell such as "557.68" parse as 557.68 whatever
                    ' the PC's decimal separator. A non-numeric cell throws here, after the fields
                    ' above it have already been overwritten.
                    VALNOTRA16x0_CONFIG.low_range = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("LOW_RANGE")), Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_range = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("HIGH_RANGE")), Globalization.CultureInfo.InvariantCulture)

                    VALNOTRA16x0_CONFIG.low_trim = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("LOW_TRIM")), Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_trim = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("HIGH_TRIM")), Globalization.CultureInfo.InvariantCulture)


                    VALNOTRA16x0_CONFIG.setpoint_A = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("TRIP_A_SETPOINT")), Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_A = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("TRIP_A_DEADBAND")), Globalization.CultureInfo.InvariantCulture)

                    VALNOTRA16x0_CONFIG.setpoint_B = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("TRIP_B_SETPOINT")), Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_B = Convert.ToDecimal((VALNOTRA16_data.Tables(3).Rows(i).Item("TRIP_B_DEADBAND")), Globalization.CultureInfo.InvariantCulture)


                Else
                    ' The message appears once for every row whose TYPE does not match, so several
                    ' mismatched rows give several boxes.
                    MessageBox.Show("Incorrect  file for this model")

                End If
            Next


        Else
            MessageBox.Show("Incorrect  file for this model")
        End If

    End Sub
    Private Sub OutputRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputRange.SelectedIndexChanged
        ' Each setting handler like this one only shows ToolStripWarning and neither reads nor
        ' checks the new value.
        ToolStripWarning.Visible = True
    End Sub

    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        ToolStripWarning.Visible = True
    End Sub
    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub
    Private Sub cboUserTrim_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUserTrim.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub


    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        ' Timer4 runs for the whole recording, and EventCount restarts at zero for each new
        ' session.
        Timer4.Enabled = True
        EventCount = 0

        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ' ScanRate counts minutes at 60000 ms each, so 5 gives 300000 ms. It is set before
        ' start_scan so the timer it starts uses the current rate.
        Timerscan.Interval = ScanRate.Value * 60000

        ' start_scan takes the first sample at once and starts Timerscan only when it succeeds.
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black

        PanelMonitor.Visible = True

        ' Only Halt is visible while recording, and focus moves to it so the keyboard can stop the
        ' scan at once.
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()


    End Sub

    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click

        ' Halting stops both timers and hides both buttons, so ButtonScreen stays hidden after a
        ' halt.
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8

        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black

        lblMonitor.Visible = False

    End Sub
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Changing the value updates a running scan immediately, using the same
        ' minutes-to-milliseconds conversion as ButtonScreen_Click.
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub


    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub
    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub
    Private Sub ButtonPreset_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_4mA.Click

        On Error GoTo err
        ' Clearing txtCalSample forces a fresh reading to be typed in after the preset, before the
        ' matching cal button can accept it.
        txtCalSample.Text = ""
        ' Timer1 is paused while the device command runs and is restarted on every exit path,
        ' together with the default cursor.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim resp As FT_ERRORS
        resp = Command_PRESET_VALNOTRA16xx_4mA_COUNT(dserial)

        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 0.5V  did not work due to communication error")
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The cal button is revealed once the preset call returns, whether or not its status was
        ' FT_OK. An exception skips this line.
        ButtonCal_4mA.Visible = True
        Exit Sub
err:
        MsgBox("Cal 0.5V  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler ends here, so a thrown error skips the rest of the sub.
        Exit Sub

    End Sub

    Private Sub ButtonPreset_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_20mA.Click

        On Error GoTo err
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim resp As FT_ERRORS
        resp = Command_PRESET_VALNOTRA16xx_20mA_COUNT(dserial)

        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 9.5V did not work due to communication error")
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' As with the 4 mA preset, ButtonCal_20mA appears after any returned status, but not after
        ' an exception.
        ButtonCal_20mA.Visible = True
        Exit Sub
err:
        MsgBox("Cal 9.5V  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_4mA.Click
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The accepted window is 3.8 to 4.2 inclusive, so 4.05 passes and 4.3 is refused. Empty or
        ' non-numeric text makes CDbl throw, which lands at err.
        If CDbl(txtCalSample.Text) < 3.8 Or CDbl(txtCalSample.Text) > 4.2 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim resp As FT_ERRORS
        Dim ucalibration As UNIVERSAL_CALIBRATION

        ' This is a read-modify-write: the whole calibration record is read so that only lo_ma
        ' changes and every other point goes back to the device as it was read.
        resp = Command_READ_VALNOTRA16xx_CAL(dserial, ucalibration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' The text is assigned as it stands, relying on implicit conversion from String under the
        ' current culture.
        ucalibration.lo_ma = (Me.txtCalSample.Text)

        resp = Command_SET_VALNOTRA16xx_CAL(dserial, ucalibration)
        If resp <> FT_ERRORS.FT_OK Then

            MsgBox("Cal did not work ")
        End If

        ' The retransmission enable is sent even when the set call failed, and each failure shows
        ' its own message.
        resp = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If resp <> FT_ERRORS.FT_OK Then

            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:


        ' Any exception in the steps above, including a bad txtCalSample value, ends up here.
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim resp As FT_ERRORS
        Dim ucalibration As UNIVERSAL_CALIBRATION
        resp = Command_READ_VALNOTRA16xx_CAL(dserial, ucalibration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else


            ' "###0.0" keeps one decimal, so 49.96 shows as "50.0". The mA fields below keep
            ' three, so 4 shows as "4.000".
            Me.txtCal0mV.Text = Format(ucalibration.lo_mv, "###0.0")

            Me.txtCal50mV.Text = Format(ucalibration.hi_mv, "###0.0")


            Me.txtCal50R.Text = Format(ucalibration.lo_rtd, "###0.0")


            Me.txtCal300R.Text = Format(ucalibration.hi_rtd, "###0.0")


            Me.TxtCalOut4mA.Text = Format(ucalibration.lo_ma, "###0.000")
            Me.TxtCalOut20mA.Text = Format(ucalibration.hi_mA, "##0.000")


            Me.txtCal0mA.Text = Format(ucalibration.lo_mA_in, "##0.000")
            Me.txtCal20mA.Text = Format(ucalibration.hi_mA_in, "##0.000")

        End If
        ' Timer1 restarts whether the read succeeded or reported an error.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

err:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


    End Sub


    Private Sub ButtonCal_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20mA.Click
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The 20 mA window runs from 18.1 to 21.1 inclusive, 1.9 below 20 and 1.1 above it. For
        ' example, 20.02 passes and 17.9 is refused.
        If CDbl(txtCalSample.Text) < 18.1 Or CDbl(txtCalSample.Text) > 21.1 Then
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim resp As FT_ERRORS
        Dim ucalibration As UNIVERSAL_CALIBRATION

        resp = Command_READ_VALNOTRA16xx_CAL(dserial, ucalibration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Only hi_mA changes here. The 4 mA handler changes lo_ma in the same way, so each step
        ' keeps the other's value.
        ucalibration.hi_mA = (Me.txtCalSample.Text)

        resp = Command_SET_VALNOTRA16xx_CAL(dserial, ucalibration)
        If resp <> FT_ERRORS.FT_OK Then

            MsgBox("Cal did not work ")
        End If

        resp = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)
        If resp <> FT_ERRORS.FT_OK Then

            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The defaults go into the editor first, then follow the normal save path: editor to
        ' VALNOTRA16x0_CONFIG, then to the device.
        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor

        ' Errors raised from here on jump to err. DefaultToEditor above runs before this handler
        ' is active.
        On Error GoTo err

        clear_process_data()

        Dim failed As Boolean

        ' editorToconfig and config_to_device return True on failure, and GoTo err gives them the
        ' same message as a thrown exception. The order matters because the device is sent the
        ' config just built from the editor.
        failed = editorToconfig()
        If failed = True Then
            GoTo err
        End If

        failed = config_to_device()
        If failed = True Then
            GoTo err
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

err:
        MsgBox("error loading data", MsgBoxStyle.OkOnly)

        Me.Cursor = Cursors.Default
        ' Timer1 restarts after a failure too, so monitoring resumes either way.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub ButtonCal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal100R.Click
        Dim uconfiguration As CONFIG_DATA
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' This is a fixed resistance-input setup: tc_code 8, units 0, no trim. The input must be
        ' switched before the device can self-calibrate it. ButtonCal300R writes the same config
        ' and differs only in its self-cal command.
        uconfiguration.tc_code = 8
        uconfiguration.up_scale = 1
        uconfiguration.units = 0
        uconfiguration.spare = 0
        '0 to 557.68
        uconfiguration.low_range = 0
        uconfiguration.high_range = 557.68D

        uconfiguration.low_trim = 0
        uconfiguration.high_trim = 0


        Dim resp As FT_ERRORS

        ' A failed write shows a message and ends the sub before the pause and the self-cal.
        resp = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, uconfiguration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'wait 10 seconds
        Sleep(10000)

        ' The self-cal is sent only after the config write succeeded and the pause has ended. The
        ' handler runs on the UI thread, so the form does not respond until both commands finish.
        resp = Command_SELF_CAL_VALNOTRA16xx_100R(dserial)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("100 R  Cal did not work")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' This call is reached only when both the config write and the self-cal returned FT_OK.
        Me.ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
err:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        Dim uconfiguration As CONFIG_DATA

        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' This is the millivolt-input setup: tc_code 7, units 2, spanning 0 to 50. ButtonCal50mV
        ' writes the identical config before its own self-cal command.
        uconfiguration.tc_code = 7
        uconfiguration.up_scale = 1
        uconfiguration.units = 2
        uconfiguration.spare = 0
        'load with 0 to 50mV
        uconfiguration.low_range = 0
        uconfiguration.high_range = 50

        uconfiguration.low_trim = 0
        uconfiguration.high_trim = 0


        Dim resp As FT_ERRORS

        resp = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, uconfiguration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'wait 10 seconds
        Sleep(10000)

        ' The 0 mV point is calibrated only after the millivolt config was accepted and the pause
        ' has ended.
        resp = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)
        If resp <> FT_ERRORS.FT_OK Then

            MsgBox("0mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If


        Me.ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
err:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub ButtonCal300R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal300R.Click
        Dim uconfiguration As CONFIG_DATA
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' This mirrors ButtonCal100R's resistance config exactly, so both resistance points are
        ' calibrated with the device on the same input setup.
        uconfiguration.tc_code = 8
        uconfiguration.up_scale = 1
        uconfiguration.units = 0
        uconfiguration.spare = 0
        '0 to 557.68
        uconfiguration.low_range = 0
        uconfiguration.high_range = 557.68D

        uconfiguration.low_trim = 0
        uconfiguration.high_trim = 0


        Dim resp As FT_ERRORS

        resp = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, uconfiguration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'wait 10 seconds
        Sleep(10000)

        resp = Command_SELF_CAL_VALNOTRA16xx_300R(dserial)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("300R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If
        Me.ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:
        MsgBox("300 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub ButtonCal50mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50mV.Click
        Dim uconfiguration As CONFIG_DATA
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        uconfiguration.tc_code = 7
        uconfiguration.up_scale = 1
        uconfiguration.units = 2
        uconfiguration.spare = 0
        'load with 0 to 50mV
        uconfiguration.low_range = 0
        uconfiguration.high_range = 50

        uconfiguration.low_trim = 0
        uconfiguration.high_trim = 0


        Dim resp As FT_ERRORS

        resp = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, uconfiguration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'wait 10 seconds
        Sleep(10000)

        ' The 50 mV self-cal follows the same write-then-pause order as the 0 mV step.
        resp = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)
        If resp <> FT_ERRORS.FT_OK Then

            MsgBox("50mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:
        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub ButtonCal0mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mA.Click
        Dim uconfiguration As CONFIG_DATA

        On Error GoTo err

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' This is the current-input setup: tc_code 9, units 0, spanning 0 to 20 with no trim.
        uconfiguration.tc_code = 9
        uconfiguration.up_scale = 1
        uconfiguration.units = 0
        uconfiguration.spare = 0
        'load with 0 to 20 mA
        uconfiguration.low_range = 0
        uconfiguration.high_range = 20

        uconfiguration.low_trim = 0
        uconfiguration.high_trim = 0


        Dim resp As FT_ERRORS

        resp = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, uconfiguration)
        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mA input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'wait 10 seconds
        Sleep(10000)

        ' The 0 mA self-cal waits for the mA config and the pause, the same as the other input
        ' calibrations.
        resp = Command_SELF_CAL_VALNOTRA16xx_0mA(dserial)

        If resp <> FT_ERRORS.FT_OK Then
            MsgBox("0mA  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' As in the other self-cal handlers, this runs only after both device commands return
        ' FT_OK.
        Me.ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

err:
        MsgBox("0mA  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


End Class
