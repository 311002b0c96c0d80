' Event handlers for the device setup form: profile range limits, channel grid, device ID and
' serial number writes, 4 mA and 20 mA loop trim, calibration reset, a full device read, sensor
' burnout values, auto-read and toolbar hover effects. Most handlers follow one path: change
' shared form state (HART_PROFILE_CONFIG, loopCurrentTrimPoint, loopCurrentTrim, HART_CAL,
' hpsNetmanInfo), send a Command_ routine over dserial, then often read the device back so the
' form shows what it now holds. The shared loading flag makes most edit handlers return at once
' while the form is being filled. Warning.Visible marks edits not yet written: profile edits set
' it to True, and a channel grid write, a burnout write or a successful full read sets it to
' False.
Imports System.Text
Imports System.IO.Ports
Imports DotNetUpdater
Imports System.IO.StringWriter
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Management
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    Private Sub ProfileInLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.Leave
        If loading = True Then Exit Sub

    End Sub

    ''' <summary>
    ''' Keeps the input span non-zero when the low limit is edited, stores the new limit in the
    ''' profile config, then rebuilds the profile and redraws the graph and the editor. The blocks
    ''' below run only when loading is False, so filling the form does not start this chain.
    ''' </summary>
    Private Sub ProfileInLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInLo.ValueChanged
        If loading = True Then Exit Sub
        ' When low equals high, the low value is moved one step. It goes up if the high limit is
        ' at profile_min, down if it is at profile_max, and up in any other case. The branch order
        ' matters: the first two tests pick the direction at the ends of the range before the
        ' plain equality test.
        If ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_min Then
            ProfileInLo.Value += 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileInLo.Value = ProfileInHi.Value And ProfileInHi.Value = profile_max Then
            ProfileInLo.Value -= 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileInLo.Value = ProfileInHi.Value Then
            ProfileInLo.Value += 1
            MessageBox.Show("Your span will be zero, please enter span > 0")

        End If
        ' Field 44 holds the input low limit as text with five integer and three decimal digits,
        ' so 12.5 is stored as "00012.500" and -3 as "-00003.000".
        HART_PROFILE_CONFIG.fp(44) = Format(ProfileInLo.Value, "00000.000")
        ' Order matters: the profile is rebuilt from fp before the ranged sensor values are read,
        ' and the grids are drawn after that. The flag is raised because the change exists only in
        ' the form until it is written.
        set_lin_profile()
        InputRangedValuesFromSensor()
        Warning.Visible = True
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid1()
        config_to_editor()

    End Sub
    Private Sub ProfileInHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.Leave
        If loading = True Then Exit Sub

    End Sub

    ''' <summary>
    ''' Mirror of the low limit handler for the input high limit. On equality the high value moves
    ''' one step: up at profile_min, down at profile_max, otherwise up. The result is stored in
    ''' field 45 with the same five-integer-digit format.
    ''' </summary>
    Private Sub ProfileInHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileInHi.ValueChanged
        If loading = True Then Exit Sub
        If ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_min Then
            ProfileInHi.Value += 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileInHi.Value = ProfileInLo.Value And ProfileInLo.Value = profile_max Then
            ProfileInHi.Value -= 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileInHi.Value = ProfileInLo.Value Then
            ProfileInHi.Value += 1
            MessageBox.Show("Your span will be zero, please enter span > 0")

        End If

        HART_PROFILE_CONFIG.fp(45) = Format(ProfileInHi.Value, "00000.000")
        set_lin_profile()
        InputRangedValuesFromSensor()
        Warning.Visible = True
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid1()
        config_to_editor()
    End Sub
    Private Sub ProfileOutLo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.Leave

    End Sub
    Private Sub ProfileOutLo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.LostFocus

    End Sub
    ''' <summary>
    ''' Output low limit handler. It keeps the output span non-zero in the same way as the input
    ''' handlers. The one difference is the plain equal case: here the low value moves down one step
    ''' instead of up. The new value goes into field 46. Unlike the input handlers, it calls
    ''' Draw_X_Y_Grid_1 and does not call config_to_editor.
    ''' </summary>
    Private Sub ProfileOutLo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged

        If loading = True Then Exit Sub
        If ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = profile_min Then
            ProfileOutLo.Value += 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileOutLo.Value = ProfileOutHi.Value And ProfileOutHi.Value = profile_max Then
            ProfileOutLo.Value -= 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileOutLo.Value = ProfileOutHi.Value Then
            ProfileOutLo.Value -= 1
            MessageBox.Show("Your span will be zero, please enter span > 0")

        End If

        ' The output limits use four integer digits, so 12.5 is stored as "0012.500", one digit
        ' shorter than the input fields.
        HART_PROFILE_CONFIG.fp(46) = Format(ProfileOutLo.Value, "0000.000")
        set_lin_profile()
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid_1()
        Warning.Visible = True
    End Sub
    Private Sub ProfileOutHi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.Leave

    End Sub
    Private Sub ProfileOutHi_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.LostFocus

    End Sub
    ''' <summary>
    ''' Output high limit handler. On equality it moves up at profile_min, down at profile_max and
    ''' otherwise up. The value is stored in field 47 and the profile and graphs are rebuilt, but
    ''' the editor is not refreshed.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged

        If loading = True Then Exit Sub
        If ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = profile_min Then
            ProfileOutHi.Value += 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileOutHi.Value = ProfileOutLo.Value And ProfileOutLo.Value = profile_max Then
            ProfileOutHi.Value -= 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        ElseIf ProfileOutHi.Value = ProfileOutLo.Value Then
            ProfileOutHi.Value += 1
            MessageBox.Show("Your span will be zero, please enter span > 0")
        End If

        HART_PROFILE_CONFIG.fp(47) = Format(ProfileOutHi.Value, "0000.000")
        set_lin_profile()
        InputRangedValuesFromSensor()
        Warning.Visible = True
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid_1()
    End Sub

    ''' <summary>
    ''' Leaving the channel grid writes the device through update_device and clears the
    ''' pending-changes flag. Nothing is written while the form is loading.
    ''' </summary>
    Private Sub DataGridChannel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel.Leave
        If loading = True Then Exit Sub

        update_device()
        Warning.Visible = False
    End Sub
    Private Sub DataGridChannel_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel.CellMouseLeave

        DataGridChannel.Invalidate()

    End Sub

    ''' <summary>
    ''' Makes a new three-byte device ID from the number of whole minutes since a fixed start
    ''' instant, writes it to the device and shows it in the three ID boxes.
    ''' </summary>
    Private Sub SetID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetID.Click


        Dim StartDate1 As New DateTime(2015, 1, 14, 0, 0, 0)
        Dim CurrentDate As DateTime = DateTime.Now
        minutes_elapsed = DateDiff(DateInterval.Minute, StartDate1, CurrentDate)
        MessageBox.Show("Please wait for new ID to be generated, within the next 50 seconds")
        ' Busy-waits until the minute count differs from last_minutes_elapsed_used. The loop runs
        ' on the UI thread, so the form does not respond until the next minute boundary. That can
        ' take up to about a minute, as the message above warns.
        Do Until minutes_elapsed <> last_minutes_elapsed_used
            Me.Cursor = Cursors.WaitCursor
            CurrentDate = DateTime.Now
            minutes_elapsed = DateDiff(DateInterval.Minute, StartDate1, CurrentDate)
        Loop

        Me.Cursor = Cursors.Default
        ' Only the three lowest bytes of the minute count are used, taken in the machine's byte
        ' order. On a little-endian host, 300 minutes (0x12C) gives y(0)=0x2C, y(1)=0x01 and
        ' y(2)=0x00, so the boxes read ID_0="00", ID_1="01" and ID_2="2C".
        Dim y As Byte() = BitConverter.GetBytes(minutes_elapsed)

        hpsNetmanInfo.LongSlaveAddress.DeviceId(0) = y(0)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(1) = y(1)
        hpsNetmanInfo.LongSlaveAddress.DeviceId(2) = y(2)
        ' Each box shows two digits, for example 5 shows as 05. DeviceId(0) goes to ID_2 and
        ' DeviceId(2) to ID_0, as in the read path.
        ID_0.Text = y(2).ToString("X2")
        ID_1.Text = y(1).ToString("X2")
        ID_2.Text = y(0).ToString("X2")
        write_ID()
    End Sub
    ''' <summary>
    ''' Write helpers in this file share one bracket. Timer1 is disabled, the form is repainted so
    ''' it looks current before the blocking serial call, and the wait cursor is shown. After the
    ''' Command_ routine returns, Timer1 and the cursor are restored. Here the command sends the ID
    ''' just placed in hpsNetmanInfo.
    ''' </summary>
    Private Sub write_ID()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_HART_WRITE_ID(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub write_TX_SerialNumber()

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TX_SERIAL(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub


    ''' <summary>
    ''' Copies the numeric control's value into the shared Serial_Number field first, because the
    ''' write helper sends that field and not the control.
    ''' </summary>
    Private Sub SetSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSerialNumber.Click
        Serial_Number = lblSerialNumber_1.Value
        write_TX_SerialNumber()
    End Sub
    ''' <summary>
    ''' Sets both trim points to 4 and 20 with no offset, and m to 1 and n to 0. It writes them with
    ''' update_hart_data, reads the device back, and hides every trim control left visible by a trim
    ''' step.
    ''' </summary>
    Private Sub ResetTrim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTrim.Click
        loopCurrentTrimPoint.lowerActual = 4
        loopCurrentTrimPoint.LowerTrim = 4
        loopCurrentTrimPoint.upperActual = 20
        loopCurrentTrimPoint.upperTrim = 20
        loopCurrentTrim.m = 1
        loopCurrentTrim.n = 0
        update_hart_data()
        ToolStripButtonRead_Click(1, Nothing)
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False

    End Sub

    ''' <summary>
    ''' Finishes the 4 mA trim started by Start_4mA_Trim_Click. It stores the user's reading as the
    ''' lower trim point, reads live data, and sends the 4 mA trim command. It then reads the device
    ''' back and hides the trim controls.
    ''' </summary>
    Private Sub Trim4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trim4mA.Click
        ' VB names are case-insensitive, so lowerTrim here and LowerTrim elsewhere are the same
        ' member.
        loopCurrentTrimPoint.lowerTrim = TrimOutLow.Value
        ReadLiveData_Click(1, Nothing)

        set_4mA_Trim()
        ToolStripButtonRead_Click(1, Nothing)
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False


    End Sub

    ''' <summary>
    ''' The 20 mA counterpart: it stores the user's reading as the upper trim point, reads live
    ''' data, sends the 20 mA trim command, reads back and hides the controls.
    ''' </summary>
    Private Sub Trim20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trim20mA.Click
        loopCurrentTrimPoint.upperTrim = TrimOutHigh.Value
        ReadLiveData_Click(1, Nothing)
        set_20mA_Trim()
        ToolStripButtonRead_Click(1, Nothing)
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False


    End Sub
    ''' <summary>
    ''' Sends the 4 mA trim command inside the same Timer1 and cursor bracket as the other write
    ''' helpers. set_20mA_Trim below differs only in the command it sends.
    ''' </summary>
    Private Sub set_4mA_Trim()

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TRIM_4mA(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub
    Private Sub set_20mA_Trim()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TRIM_20mA(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sends the final assembly number with the same Timer1 and cursor bracket.
    ''' </summary>
    Private Sub write_final_assembly_number()

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Command_TX_ASSY_NO(dserial, 1)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub
    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26

    End Sub
    ''' <summary>
    ''' While the pointer is over the write button, each Timer2 tick switches between the arrow and
    ''' no-arrow icons, so at 200 ms the arrow blinks. The MouseLeave handler stops the timer and
    ''' sets the plain icon, so the blink never stays on the wrong frame.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else : ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not (writeicon)
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    ''' <summary>
    ''' Same blink for the read button, driven by Timer3 and readicon.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else : ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not (readicon)
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The color changes only from black to blue and back. A color set elsewhere, other than
        ' black or blue, is left alone by hovering.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If

    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If
    End Sub
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub
    ''' <summary>
    ''' Each Timer5 tick switches the warning icon between two rotations, so the pending-changes
    ''' icon appears to spin while Timer5 runs.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90

        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' When this runs after Warning's visibility changes, it starts the 200 ms spin if the icon is
    ''' now shown and stops Timer5 if it is hidden.
    ''' </summary>
    Sub ToolStripWarning_VisibleChanged(sender As Object, e As EventArgs)
        If Warning.Visible = True Then
            Timer5.Interval = 200
            Timer5.Enabled = True
        Else
            Timer5.Enabled = False
        End If
    End Sub
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter


        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue


    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave

        ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub
    Private Sub ReadLiveData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseEnter
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub ReadLiveData_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseLeave
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionDiagramButton.Click
        Dim ConnectionWizard As New VALNOTRA320ConnectionWizard
        ConnectionWizard.Show()

    End Sub

    ''' <summary>
    ''' Starts a 4 mA trim only if the live loop current, element 4 of the process data, is above
    ''' 3.8 and at most 4.2. For example, 4.15 and 4.2 pass, but 3.8 is refused. The data is read
    ''' first, so the test uses a fresh value.
    ''' </summary>
    Private Sub Start_4mA_Trim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_4mA_Trim.Click
        ReadLiveData_Click(1, Nothing)
        If Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) <= 4.2 AndAlso Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) > 3.8 Then



            ' The loading check comes after the live read, so a read still happens while loading,
            ' but no trim state changes.
            If loading = True Then Exit Sub

            ' Resets only the lower trim point and n, leaving m as it is. The values are written
            ' and read back before the controls for entering the measured 4 mA value are shown.
            loopCurrentTrimPoint.lowerActual = 4
            loopCurrentTrimPoint.LowerTrim = 4
            loopCurrentTrim.n = 0
            update_hart_data()
            ToolStripButtonRead_Click(1, Nothing)
            Trim4mA.Visible = True
            Trim20mA.Visible = False
            mATrimLbl1.Visible = True
            mATrimLbl2.Visible = False
            TrimOutLow.Visible = True
            TrimOutHigh.Visible = False
        Else : MessageBox.Show("Loop outside possible trim range ( > 3.8 mA And < 4.2 mA)")
        End If

    End Sub

    ''' <summary>
    ''' Starts a 20 mA trim only if the live current is above 19.8 and at most 20.2. It resets the
    ''' upper point and m, leaves n as it is, writes and reads back, then shows the 20 mA entry
    ''' controls.
    ''' </summary>
    Private Sub Start_20mA_Trim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_20mA_Trim.Click
        ReadLiveData_Click(1, Nothing)
        If Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) <= 20.2 AndAlso Convert.ToDouble(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4)) > 19.8 Then

            If loading = True Then Exit Sub
            loopCurrentTrimPoint.upperActual = 20
            loopCurrentTrimPoint.upperTrim = 20
            loopCurrentTrim.m = 1
            update_hart_data()
            ToolStripButtonRead_Click(1, Nothing)
            Trim4mA.Visible = False
            Trim20mA.Visible = True
            mATrimLbl1.Visible = False
            mATrimLbl2.Visible = True
            TrimOutLow.Visible = False
            TrimOutHigh.Visible = True
        Else : MessageBox.Show("Loop outside possible trim range ( > 19.8 mA And < 20.2 mA)")
        End If


    End Sub
    ''' <summary>
    ''' After a Yes answer, fills every out_cal and in_cal element shown below with its default. It
    ''' writes the whole calibration block and reads it back through cmdReadCal_Click, so the form
    ''' shows what the device now holds.
    ''' </summary>
    Private Sub ResetCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCal.Click

        ' MsgBox returns a MsgBoxResult. It is kept as a String and compared with vbNo, so any
        ' answer other than No goes on to overwrite the data.
        Dim y As String = MsgBox("All cal data will be lost, Continue ?", _
                 MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
        If y = vbNo Then Exit Sub
        HART_CAL.out_cal(0) = 4
        HART_CAL.out_cal(1) = 20
        HART_CAL.out_cal(2) = 0
        HART_CAL.out_cal(3) = 10
        HART_CAL.out_cal(4) = 2
        HART_CAL.out_cal(5) = 0
        HART_CAL.out_cal(6) = 0
        HART_CAL.out_cal(7) = 0

        HART_CAL.in_cal(0) = 0
        HART_CAL.in_cal(1) = 499
        HART_CAL.in_cal(2) = 499
        HART_CAL.in_cal(3) = 499
        HART_CAL.in_cal(4) = 0
        HART_CAL.in_cal(5) = 200
        HART_CAL.in_cal(6) = 1000
        HART_CAL.in_cal(7) = 0
        HART_CAL.in_cal(8) = 200
        HART_CAL.in_cal(9) = 1000
        HART_CAL.in_cal(10) = 0

        HART_CAL.in_cal(11) = 0
        HART_CAL.in_cal(12) = 0

        HART_CAL.in_cal(13) = 0
        HART_CAL.in_cal(14) = 0

        HART_CAL.in_cal(15) = 0


        Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)
        cmdReadCal_Click(1, Nothing)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the whole device in a fixed order: identity, info, time and date, the profile, TC and
    ''' RTD sensor blocks, process data and history. It then fills the editor, does a live read and
    ''' shows the device ID.
    ''' </summary>
    Private Sub ReadID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadID.Click

        Dim errx As Boolean
        Timer1.Enabled = False

        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        TextboxTag.Focus()
        ' From here on, a run-time error and any command that leaves ftStatus other than FT_OK
        ' both go to ERRORHAND. So the steps after the first failure are skipped.
        On Error GoTo ERRORHAND
        clear_process_data()

        If errx = True Then Exit Sub

        reset_form()

        Me.Refresh()

        ' Each Command_ routine reports its result through the shared ftStatus field, which is
        ' checked after every call. The next read starts only when the one before it succeeded.
        Command_READ_HART_DEVICE(dserial, message_data, 1)
        If ftStatus = FT_ERRORS.FT_OK Then
            Command_READ_HART_INFO(dserial, message_data, 1)
            If ftStatus = FT_ERRORS.FT_OK Then
                Command_READ_HART_TIME_DATE(dserial, time_data, 1)
                If ftStatus = FT_ERRORS.FT_OK Then

                    Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, 21504)
                        If ftStatus = FT_ERRORS.FT_OK Then
                            Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, 21248)
                            If ftStatus = FT_ERRORS.FT_OK Then
                                Command_READ_HART_DATA(dserial, 1)
                                If ftStatus = FT_ERRORS.FT_OK Then
                                    Command_READ_HART_HISTORY(dserial, 1)
                                    If ftStatus = FT_ERRORS.FT_OK Then
                                        ' The editor is filled only after all blocks are read, so
                                        ' it never mixes new and old device data.
                                        config_to_editor()
                                        ReadLiveData_Click(1, Nothing)

                                    Else : GoTo ERRORHAND
                                    End If
                                Else : GoTo ERRORHAND
                                End If
                            Else : GoTo ERRORHAND
                            End If
                        Else : GoTo ERRORHAND
                        End If
                    Else : GoTo ERRORHAND
                    End If
                Else : GoTo ERRORHAND
                End If

            Else : GoTo ERRORHAND
            End If
        Else : GoTo ERRORHAND
        End If

        Warning.Visible = False

        ' Hex gives no leading zero, so values below 16 get one added: DeviceId(0)=10 shows as
        ' "0A" and 200 as "C8".
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(0) < 16 Then
            ID_2.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        Else : ID_2.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(0))
        End If
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(1) < 16 Then
            ID_1.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        Else : ID_1.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(1))
        End If
        If hpsNetmanInfo.LongSlaveAddress.DeviceId(2) < 16 Then
            ID_0.Text = "0" & Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        Else : ID_0.Text = Hex(hpsNetmanInfo.LongSlaveAddress.DeviceId(2))
        End If


        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
' On failure, auto-read is stopped and its buttons are reset through CheckTimerState, then the
' user is told. Timer1 and the cursor are restored as on success. Warning and the ID boxes are
' left unchanged.
ERRORHAND:
        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub mA_value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mA_value.TextChanged
    End Sub

    ''' <summary>
    ''' The burnout value is set before the loading check, so the control changes even while
    ''' loading, but the device is written only when loading is False. The four burnout buttons set
    ''' -2000 for low and 12000 for high on sensor A or B.
    ''' </summary>
    Private Sub butSenABurnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSensorALow.Click
        SensorA_Fail.Value = -2000
        If loading = True Then Exit Sub

        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub butSenABurnHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSensorAHigh.Click
        SensorA_Fail.Value = 12000
        If loading = True Then Exit Sub

        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub butSenBBurnLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnLow.Click
        SensorB_fail.Value = -2000
        If loading = True Then Exit Sub

        update_hart_data()
        Warning.Visible = False
    End Sub

    Private Sub butSenBBurnHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSenBBurnHigh.Click
        SensorB_fail.Value = 12000
        If loading = True Then Exit Sub

        update_hart_data()
        Warning.Visible = False
    End Sub
    ''' <summary>
    ''' Each tick does a live read. The tick interval is set outside this file.
    ''' </summary>
    Private Sub ReadRefreshTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRefreshTimer.Tick
        If ReadRefreshTimer.Enabled = True Then
            ReadLiveData_Click(sender, New EventArgs)
        ElseIf ReadRefreshTimer.Enabled = False Then



        End If
    End Sub


    ''' <summary>
    ''' autoReadVis records whether auto-read is on. Turning it on shows the seconds controls and
    ''' calls AutoRead. Turning it off hides them and stops ReadRefreshTimer.
    ''' </summary>
    Private Sub ButtonAutoRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoRead.Click

        If autoReadVis = False Then

            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            AutoRead()
            ButtonAutoRead.Text = "Stop Auto Read"

        ElseIf autoReadVis = True Then

            ButtonMiniusSeconds.Visible = False
            ButtonPlusSeconds.Visible = False
            lblAutoReadSeconds.Visible = False
            autoReadVis = False
            ButtonAutoRead.Image = My.Resources.player4
            ReadRefreshTimer.Enabled = False
            ButtonAutoRead.Text = "Auto Read"
        End If


    End Sub

    ''' <summary>
    ''' Makes the auto-read buttons match ReadRefreshTimer. When the timer is running it shows the
    ''' controls and calls AutoRead again, but it does not change the button text. When the timer is
    ''' stopped it restores the idle state and the "Auto Read" text.
    ''' </summary>
    Public Sub CheckTimerState()
        If ReadRefreshTimer.Enabled = True Then
            ButtonMiniusSeconds.Visible = True
            ButtonPlusSeconds.Visible = True
            lblAutoReadSeconds.Visible = True
            autoReadVis = True
            ButtonAutoRead.Image = My.Resources._stop
            AutoRead()

        ElseIf ReadRefreshTimer.Enabled = False Then

            ButtonMiniusSeconds.Visible = False
            ButtonPlusSeconds.Visible = False
            lblAutoReadSeconds.Visible = False
            autoReadVis = False
            ButtonAutoRead.Image = My.Resources.player4
            ReadRefreshTimer.Enabled = False
            ButtonAutoRead.Text = "Auto Read"

        End If

    End Sub

End Class
