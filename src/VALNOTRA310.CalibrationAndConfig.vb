' Reads the device calibration, runs input and output calibration points, and packs the
' configuration editor into the shared HART configuration. Each device routine disables Timer1,
' sets the wait cursor, sends one command over dserial and restores both on success and on error.
' A failing status is reported to the operator. Input points are numbered 0 to 5, and the same
' order is used in HART_CAL.in_cal when values are read back. The factory reset reloads editor
' defaults and then runs them through editor_to_config before writing them to the device.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml.Serialization
Imports DotNetUpdater

Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows in_cal(0), the 50R input point, after the calibration is read back.
    ''' </summary>
    Public WithEvents textCal50R As System.Windows.Forms.TextBox

#Region "single sensor"
    ''' <summary>
    ''' Reads the calibration block and copies in_cal(0..9) and out_cal(0..1) into the text boxes.
    ''' The order matches the self-calibration point indices used by the buttons below.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As Object, e As EventArgs) Handles cmdReadCal.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        ' Timer1 is stopped so its polling cannot use the link while this command runs.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        status = Command_READ_HART_CAL(dserial, CALIB, 1)
        If status = FT_ERRORS.FT_OK Then
            textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
            textCal500R.Text = Format(HART_CAL.in_cal(1), "###0.000")
            textCal2000R.Text = Format(HART_CAL.in_cal(2), "###0.000")
            textCal10000R.Text = Format(HART_CAL.in_cal(3), "###0.000")
            txtCal0m_A.Text = Format(HART_CAL.in_cal(4), "##0.000")
            textCal200mV_A.Text = Format(HART_CAL.in_cal(5), "###0.000")
            TxtCal1000mV_A.Text = Format(HART_CAL.in_cal(6), "##0.000")
            txtcal_0mV_B.Text = Format(HART_CAL.in_cal(7), "##0.000")
            txtCal_200mV_B.Text = Format(HART_CAL.in_cal(8), "###0.000")
            TxtCal1000mV_B.Text = Format(HART_CAL.in_cal(9), "##0.000")
            TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")
        Else
            MsgBox("Error reading calibration")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
preisdenten:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Resume Next returns to the statement after the one that failed, so the remaining steps
        ' still run, including restoring the timer and cursor.
        Resume Next
    End Sub

    ''' <summary>
    ''' Resets to factory settings in three steps, in this order: reload editor defaults, convert
    ''' the editor to config, then write. Converting before the defaults are loaded would write the
    ''' old editor values.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFactoryReset.Click

        Dim error_encountered As Boolean
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        TextboxTag.Focus()
        DefaultToEditor()
        Cursor = Cursors.WaitCursor

        ' The handler is armed only after the defaults are loaded. Errors raised in
        ' editor_to_config or in the write handler, which have no handler of their own, come back
        ' to this label.
        On Error GoTo preisdenten
        clear_process_data()
        Cursor = Cursors.WaitCursor
        editor_to_config()
        If error_encountered Then
            GoTo preisdenten
        End If

        ToolStripButtonWrite_Click(1, Nothing)
        If error_encountered Then
            GoTo preisdenten
        End If


        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
' This label has no Resume, so after the message the timer and cursor are restored and the routine
' ends.
preisdenten:
        MsgBox("error loading data")

        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Shows only the resistance points. Outside of loading it also selects the 4 wire radio
    ''' button, which is hart_int(1) = 1, and pushes the change through update_hart_data.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click
        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True

        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False
        If Not loading Then

            RadioButton4Wire.Checked = True
            hart_int(1) = 1
            update_hart_data()

        End If

        ' Shown every time, even while loading, because the resistance points assume a 4 wire
        ' sensor connection.
        MessageBox.Show("Please ensure " + Customise.VALNOTRA310_MODEL + " is wired with a 4 wire RTD")

    End Sub
    ''' <summary>
    ''' Shows only the millivolt points. Unlike the resistance view, it leaves the wiring setting
    ''' unchanged.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        ButtonCal1000mV.Visible = True


    End Sub

    ''' <summary>
    ''' Runs self-calibration point 0 (50R). On success the button is hidden so only the points
    ''' still to be done stay visible. On failure it stays visible so the point can be retried.
    ''' </summary>
    Private Sub ButtonCal50R_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal50R.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Pauses 100 ms after the timer is stopped, before the calibration command is sent.
        d2xx.Sleep(100)
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ButtonCal50R.Visible = True
        Else
            ButtonCal50R.Visible = False
        End If
        ' Live data is refreshed whether or not the point succeeded, so the operator sees the
        ' current reading.
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default

        Exit Sub
preisdenten:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibration point 1 (500R). Same flow as the 50R point.
    ''' </summary>
    Private Sub ButtonCal500R_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal500R.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
preisdenten:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibration point 2 (2000R). Same flow as the 50R point.
    ''' </summary>
    Private Sub ButtonCal2000R_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal2000R.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
preisdenten:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibration point 3 (10000R). Same flow as the 50R point.
    ''' </summary>
    Private Sub ButtonCal10000R_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal10000R.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
preisdenten:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next

    End Sub


    ''' <summary>
    ''' Self-calibration point 4 (0mV). This is in_cal(4) when the calibration is read back.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal0mV.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ButtonCal0mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
preisdenten:
        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Self-calibration point 5 (200mV). This is in_cal(5) when the calibration is read back.
    ''' </summary>
    Private Sub ButtonCal200mV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCal200mV.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        status = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 200mV did not work due to communication error")
            ButtonCal200mV.Visible = True
        Else
            ButtonCal200mV.Visible = False
        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
preisdenten:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ExitCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub
    ''' <summary>
    ''' Writes the loop current measured at the 4 mA point as output calibration slot 0. Values from
    ''' 3.7 to 4.6 are accepted, for example 4.05. A value of 4.8 is refused before anything is
    ''' sent.
    ''' </summary>
    Private Sub ButtonCal4_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4_0mA_1.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' check range first
        If CDbl(txtCalSample_1.Text) < 3.7 Or CDbl(txtCalSample_1.Text) > 4.6 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' CSng converts the same text that passed the range check, so the value written is the one
        ' that was validated.
        status = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 0, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 4.0 mA did not work")


        End If
        ' Both output buttons are hidden and the sample is cleared even when the write failed.
        ' Another point then needs those buttons made visible again.
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        txtCalSample_1.Text = ""

        Exit Sub
preisdenten:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Writes the loop current measured at the 20 mA point as output calibration slot 4. Values
    ''' from 19.1 to 21 are accepted, for example 20.02.
    ''' </summary>
    Private Sub ButtonCal20_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20_0mA_1.Click
        Dim status As FT_ERRORS
        On Error GoTo preisdenten
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' check range first
        If CDbl(txtCalSample_1.Text) < 19.1 Or CDbl(txtCalSample_1.Text) > 21 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        status = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 4, 1)
        If status <> FT_ERRORS.FT_OK Then
            MsgBox("cal 20.0 mA did not work")

        End If
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
preisdenten:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Only RadioButton2Wire's event is handled. It fires both when that button becomes checked and
    ''' when it is cleared, so moving into or out of 2 wire updates hart_int(1). The mapping is 3
    ''' wire = 0, 2 wire = 2, otherwise 4 wire = 1. The loading guard stops form population from
    ''' pushing data.
    ''' </summary>
    Private Sub RadioButton2Wire_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2Wire.CheckedChanged
        If Not loading Then
            If RadioButton3Wire.Checked Then
                hart_int(1) = 0
            ElseIf RadioButton2Wire.Checked Then
                hart_int(1) = 2
            Else
                hart_int(1) = 1
            End If
            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Copies every editor control into message_data, hart_float, hart_int, HART_PROFILE_CONFIG and
    ''' the polling settings. There is no error handler here, so a bad conversion raises the error
    ''' to the caller.
    ''' </summary>
    Private Sub editor_to_config()

        Dim config_input_byte_active(3) As Byte
        Dim fp_index As Byte
        Dim key As Decimal
        Dim i As Integer
        Dim index As Integer
        Dim point_value As Decimal
        config_input_byte_active(0) = 0
        config_input_byte_active(1) = 0
        config_input_byte_active(2) = 0
        config_input_byte_active(3) = 0
        ' PadRight fills short text to the fixed field width (8, 32, 32, 16). Longer text is not
        ' shortened.
        message_data.tag = TextboxTag.Text.PadRight(8, " "c)
        message_data.message = TextBoxMessage.Text.PadRight(32, " "c)
        message_data.long_tag = TextBoxLongTag.Text.PadRight(32, " "c)

        message_data.description = TextboxDescription.Text.PadRight(16, " "c)

        message_data.tag_date.day = Convert.ToByte(TagDateDay.Value)
        message_data.tag_date.month = Convert.ToByte(TagDatemonth.Value)
        ' The year is stored as its offset from the control's minimum, so a value 24 above the
        ' minimum becomes 24. Convert.ToByte raises an error if the offset exceeds 255.
        message_data.tag_date.year = Convert.ToByte(TagDateyear.Value - TagDateyear.Minimum)
        hpsSlaveInfo.AssemblyNumber = Convert.ToUInt64(FinalAssyNumber.Value)
        poll_address = Convert.ToInt32(cboPollingAddress.Value)
        poll_address = Convert.ToInt32(cboPollingAddress.Value)
        ' The filter value is rounded to a whole number through the "#0" format, for example 2.6
        ' becomes 3.
        hart_float(0) = CDec(Format(filter.Value, "#0"))
        hart_float(1) = Setpoint.Value
        hart_float(2) = SensorOffset.Value
        hart_float(12) = SensorOffset_2.Value

        hart_float(5) = FixedCJ_value.Value
        hart_float(6) = MinLoopCurrent.Value
        hart_float(7) = MaxLoopCurrent.Value
        hart_float(8) = PresetOutputValue.Value
        hart_float(9) = 23
        hart_float(10) = PVLow.Value
        hart_float(11) = PVHigh.Value

        If Not PresetOutputcheckBox.Checked Then
            hart_int(0) = 0
        Else
            hart_int(0) = 1
        End If

        ' Uses the same wiring codes as the radio button handler: 2 wire = 2, 4 wire = 1, 3 wire =
        ' 0.
        If RadioButton2Wire.Checked Then

            hart_int(1) = 2
        ElseIf RadioButton4Wire.Checked Then

            hart_int(1) = 1
        Else

            hart_int(1) = 0
        End If

        hart_float(3) = SensorA_Fail.Value
        hart_float(4) = SensorB_fail.Value
        If Not PresetInput.Checked Then
            hart_int(2) = 0
        Else
            hart_int(2) = 1
        End If
        ' hart_int(4) is 0 for automatic cold junction and 1 otherwise.
        If RadioButtonCJAuto.Checked Then

            hart_int(4) = 0

        Else
            hart_int(4) = 1

        End If
        hart_int(3) = 7
        If CheckBoxNamur43.Checked Then
            hart_int(10) = 1
        Else
            hart_int(10) = 0
        End If

        If WriteProtect.Checked Then

            hart_int(15) = 1
        Else
            hart_int(15) = 0
        End If
        ' Sets hart_int(0) the same way as above. It also switches the panels: a preset output
        ' shows its value box and hides the loop range panel.
        If PresetOutputcheckBox.Checked Then
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True

            hart_int(0) = 1

        Else
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False

            hart_int(0) = 0
        End If

        hart_int(5) = CboSelectSensor.SelectedIndex
        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex
        ' The segment count stored here also sets how many table rows the loop below reads.
        HART_PROFILE_CONFIG.config_input_byte(2) = Convert.ToInt32(segments.Value)

        poll_address = Convert.ToInt32(cboPollingAddress.Value)
        ' Address 0 sets bit value 4 in deviceMask, stores hart_int(12) = 0 and shows the loop
        ' output panel. Any other address clears that bit (And 251), stores 1 and hides the panel.
        ' It also adds 256 to poll_address, so address 5 becomes 261. This overrides the earlier
        ' poll_address assignments.
        If cboPollingAddress.Value = 0 Then
            deviceMask = deviceMask Or 4
            hart_int(12) = 0
            Panel_Loop_output.Visible = True
            poll_address = Convert.ToInt32(cboPollingAddress.Value)

        Else
            deviceMask = deviceMask And (255 - 4)
            hart_int(12) = 1
            Panel_Loop_output.Visible = False
            poll_address = Convert.ToInt32(cboPollingAddress.Value + 256)
        End If

        ' All 48 fp slots are cleared first, so points left from a longer previous table do not
        ' remain.
        For i = 0 To 47 Step 1
            HART_PROFILE_CONFIG.fp(i) = 0
        Next

        fp_index = 0
        ' Each segment row supplies a key and value pair, stored in fp(2i) and fp(2i+1). For
        ' example, 3 segments fill fp(0) to fp(5). A count of 0 skips the loop. The 48 cleared
        ' slots hold at most 24 pairs, and the grid must have at least as many rows as the segment
        ' count.
        For index = 0 To (HART_PROFILE_CONFIG.config_input_byte(2) - 1) Step 1
            key = CDec(DataGridChannel.Rows(index).Cells(0).Value)
            point_value = CDec(DataGridChannel.Rows(index).Cells(1).Value)

            HART_PROFILE_CONFIG.fp(fp_index) = key
            HART_PROFILE_CONFIG.fp(fp_index + 1) = point_value
            fp_index = CByte(fp_index + 2)
        Next

    End Sub


#End Region
End Class
