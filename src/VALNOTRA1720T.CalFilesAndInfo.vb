' Handlers for a two-channel instrument form. Spinner and radio-button edits are copied into
' DATA_1 and DATA_2 and the warning is shown, but only while `loading` is False. Calibration moves
' between a 256-byte hex file, cal_hex_buffer and CAL_1/CAL_2. Device info, serial number, cal
' date, output presets, calibration points and input self-calibration go over USB, each bracketed
' by the USB_Busy flag. Output calibration buttons are hidden and shown so that each calibration
' step follows its own preset. The rest are hover animations driven by timers that flip a Boolean
' on each tick, and XML save and load of both channels.
Imports System.IO

Partial Public Class VALNOTRA1720T
    Inherits System.Windows.Forms.Form

    Private Sub UpDownOut1High_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpDownOut1High.Validating
        ' Controls(1) is the edit box inside the NumericUpDown. If the user clears it, it is
        ' refilled from Value with three decimals, so an empty box never survives leaving the
        ' control: 4 shows as "4.000" and 12.3456 as "12.346".
        If UpDownOut1High.Controls(1).Text = "" Then
            UpDownOut1High.Controls(1).Text = Format(CDec(UpDownOut1High.Value), "###0.000")
        End If
    End Sub

    Private Sub UpDownOut1High_ValueChanged(sender As Object, e As System.EventArgs) Handles UpDownOut1High.ValueChanged
        ' `loading` is True while the form fills its controls from the device or a file, so
        ' programmatic value changes are not recorded as user edits.
        If loading = False Then
            ' Channel 1's output range high end is kept in outAnaValue slot 5; the low-end spinner
            ' below uses slot 4.
            DATA_1.outAnaValue(5) = UpDownOut1High.Value
            ' The warning stays visible to show the editor holds changes not yet written to the
            ' device.
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub upDownOut1Low_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles upDownOut1Low.Validating
        If upDownOut1Low.Controls(1).Text = "" Then
            upDownOut1Low.Controls(1).Text = Format(upDownOut1Low.Value, "###0.000")
        End If
    End Sub

    Private Sub upDownOut1Low_ValueChanged(sender As Object, e As System.EventArgs) Handles upDownOut1Low.ValueChanged
        If loading = False Then
            DATA_1.outAnaValue(4) = upDownOut1Low.Value
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub saveCalToHex_Click(sender As System.Object, e As System.EventArgs) Handles saveCalToHex.Click
        ' Any runtime error from here on jumps to exitHere, which also clears `loading` and
        ' restores the cursor.
        On Error GoTo exitHere

        'load the calibration information from the unit
        cmdReadCal_Click(1, Nothing)

        Me.Cursor = Cursors.WaitCursor

        Welcome.SaveFileDialog.Title = "Save File"
        ' Both filter entries are identical, so FilterIndex 2 selects the same *.hex filter as
        ' index 1 would.
        Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
        Welcome.SaveFileDialog.FileName = "cal1.hex"
        Welcome.SaveFileDialog.FilterIndex = 2
        Welcome.SaveFileDialog.RestoreDirectory = True

        Dim apppath As String
        If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            apppath = Welcome.SaveFileDialog.FileName
            ' The chosen path is remembered so the load dialog in LoadCalFromHex_Click opens on
            ' it.
            config_apppath = Welcome.SaveFileDialog.FileName
        Else
            ' Cancelling restores the cursor and leaves the buffer and files untouched.
            MessageBox.Show("File save abandoned")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Writes the buffer as raw bytes, replacing any existing file completely.
        File.WriteAllBytes(apppath, cal_hex_buffer)
        Me.Cursor = Cursors.Default
        ' Needed so a successful save does not fall through into the error handler.
        Exit Sub

exitHere:
        loading = False
        Me.Cursor = Cursors.Default
        MessageBox.Show("Save did not work")

    End Sub
    Private Sub LoadCalFromHex_Click(sender As System.Object, e As System.EventArgs) Handles LoadCalFromHex.Click
        'loads the calibration infor from a hex file and downloads it to the instrument

        On Error GoTo exitHere

        Welcome.LoadFileDialog.Title = "Open Existing File"
        ' Preselects the last path used by either the save or the load dialog.
        Welcome.LoadFileDialog.FileName = config_apppath
        Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
        Welcome.LoadFileDialog.FilterIndex = 2
        Welcome.LoadFileDialog.RestoreDirectory = True

        Dim i As Integer
        Dim apppath As String
        If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            apppath = Welcome.LoadFileDialog.FileName
            config_apppath = Welcome.LoadFileDialog.FileName
        Else
            ' Cancelling exits before the cursor changes, so there is nothing to restore.
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The whole file replaces cal_hex_buffer.
        cal_hex_buffer = File.ReadAllBytes(apppath)
        ' The buffer is read as four consecutive blocks of sixteen 4-byte floats: channel 1
        ' CalValue at 0, channel 1 expCalvalue at 64, channel 2 CalValue at 128, channel 2
        ' expCalvalue at 192. For example, the third loop with i = 3 reads offset 3*4+128 = 140.
        ' The last float starts at 252, so the layout spans 256 bytes.
        For i = 0 To 15
            CAL_1.CalValue(i) = TransferByteArray2Float(i * 4, cal_hex_buffer)
        Next
        For i = 0 To 15
            CAL_1.expCalvalue(i) = TransferByteArray2Float(i * 4 + 64, cal_hex_buffer)
        Next
        For i = 0 To 15
            CAL_2.CalValue(i) = TransferByteArray2Float(i * 4 + 128, cal_hex_buffer)
        Next
        For i = 0 To 15
            CAL_2.expCalvalue(i) = TransferByteArray2Float(i * 4 + 192, cal_hex_buffer)
        Next
        ' Both channels are shown in the editor before anything is sent, so the display matches
        ' what is written.
        calToEditor(1)
        calToEditor(2)
        write_VALNOTRA17x0_cal(1, VendorID, ProductID)
        ' Blocks the UI thread for two seconds, so the channel 2 write starts only after that
        ' pause following channel 1.
        System.Threading.Thread.Sleep(2000)
        write_VALNOTRA17x0_cal(2, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        Exit Sub
' Errors in reading, decoding or either write all land here and only the cursor is reset;
' CAL_1/CAL_2 may already hold the new values.
exitHere:
        MessageBox.Show("Save did not work")
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ReadInfo_Click(sender As System.Object, e As System.EventArgs) Handles ReadInfo.Click
        ' A click while another USB exchange is flagged busy is ignored rather than queued.
        If USB_Busy = False Then
            USB_Busy = True
            initiliseUsbTimeout()
            ' Info reads use block address &H4, which is also passed to read_data; the write
            ' handlers below use 0.
            BLOCK_ADDRESS = &H4
            read_data(1, 0, &H4, 0, 128, VendorID, ProductID)
            USB_Busy = False
        Else
        End If
    End Sub
    ''' <summary>
    ''' Decodes the info block in dataInBuff by fixed offsets. It reads a 4-byte serial at 4, then
    ''' 2-byte fields at 8, 10, 12, 14, 16 and 18, then three text fields with start/end pairs
    ''' 20–35, 36–51 and 52–67. It then shows the decoded values in the controls.
    ''' </summary>
    Public Sub DataInBuffer_To_info()
        Serial_Number = TransferByteArray2FourByteLong(0 + 4, dataInBuff, False)
        Serial_Number_var = TransferByteArray2twoByteInterger(0 + 8, dataInBuff)
        Software_version = TransferByteArray2twoByteInterger(0 + 10, dataInBuff)
        Software_variant = TransferByteArray2twoByteInterger(0 + 12, dataInBuff)
        hardware_version = TransferByteArray2twoByteInterger(0 + 14, dataInBuff)
        hardware_variant = TransferByteArray2twoByteInterger(0 + 16, dataInBuff)
        model_code = TransferByteArray2twoByteInterger(0 + 18, dataInBuff)
        model_name = TransferByteArray2String(0 + 20, 0 + 35, dataInBuff, False, False)
        software_number = TransferByteArray2String(0 + 36, 0 + 51, dataInBuff, False, False)
        cal_date = TransferByteArray2String(0 + 52, 0 + 67, dataInBuff, False, False)
        SerialNumber.Value = Serial_Number
        SerialNumberVar.Value = Serial_Number_var
        ' Format with "00" pads to two digits, so version 3 variant 1 displays as "Software
        ' version 03 Var 01".
        SoftwareVersion.Text = "Software version " + Format(Software_version, "00") + " Var " + Format(Software_variant, "00")
        HardwareVersion.Text = "Hardware version " + Format(hardware_version, "00") + " Var " + Format(hardware_variant, "00")
        lblModelCode.Text = "Model Code " & model_code
        lblModelName.Text = "Model Name " + model_name
        lblSoftwareNumber.Text = "Software Number " + software_number
        lblCalDate.Text = "Cal Date " + cal_date
    End Sub
    Private Sub SetCalDate_Click(sender As System.Object, e As System.EventArgs) Handles SetCalDate.Click
        ' ToShortDateString follows the current culture, so the date text sent differs with the
        ' PC's regional settings.
        cal_date = Today.ToShortDateString
        ' The label is updated before the write, whatever the write's outcome.
        lblCalDate.Text = "Cal Date " + cal_date
        ' Same write sequence as the other USB handlers: USB_Timeout, then USB_Busy set, then the
        ' timeout initialised, and USB_Busy cleared once the write call returns.
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_VALNOTRA17x0_cal_date(1, VendorID, ProductID)
        USB_Busy = False
        Exit Sub
    End Sub
    Private Sub SetSerialNumber_Click(sender As System.Object, e As System.EventArgs) Handles SetSerialNumber.Click
        ' Formats the spinner to six digits before storing it, so 123 becomes "000123".
        Serial_Number = Format(SerialNumber.Value, "000000")
        ' The variant is padded to two digits, so 7 becomes "07".
        Serial_Number_var = Format(SerialNumberVar.Value, "00")
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_VALNOTRA17x0_serial_number(1, VendorID, ProductID)
        USB_Busy = False
        Exit Sub
    End Sub

    Private Sub Damp_rise_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Damp_rise_2.Validating
        ' Same refill as the output range spinners, but with no decimals, because damping is held
        ' as an integer.
        If Damp_rise_2.Controls(1).Text = "" Then
            Damp_rise_2.Controls(1).Text = Format(Damp_rise_2.Value, "###0")
        End If
    End Sub
    Private Sub Damp_rise_2_ValueChanged(sender As Object, e As System.EventArgs) Handles Damp_rise_2.ValueChanged
        If loading = False Then
            ' Damping rise time uses outAnaInt slot 4 and fall time slot 5, the same slots in both
            ' DATA_1 and DATA_2.
            DATA_2.outAnaInt(4) = Damp_rise_2.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Damp_Rise_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Damp_Rise_1.Validating
        If Damp_Rise_1.Controls(1).Text = "" Then
            Damp_Rise_1.Controls(1).Text = Format(Damp_Rise_1.Value, "###0")
        End If
    End Sub
    Private Sub Damp_Rise_1_ValueChanged(sender As Object, e As System.EventArgs) Handles Damp_Rise_1.ValueChanged
        If loading = False Then
            DATA_1.outAnaInt(4) = Damp_Rise_1.Value
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub Damp_Fall_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Damp_Fall_1.Validating
        If Damp_Fall_1.Controls(1).Text = "" Then
            Damp_Fall_1.Controls(1).Text = Format(Damp_Fall_1.Value, "###0")
        End If
    End Sub
    Private Sub Damp_Fall_1_ValueChanged(sender As Object, e As System.EventArgs) Handles Damp_Fall_1.ValueChanged
        If loading = False Then
            DATA_1.outAnaInt(5) = Damp_Fall_1.Value
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub Damp_Fall_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Damp_Fall_2.Validating
        If Damp_Fall_2.Controls(1).Text = "" Then
            Damp_Fall_2.Controls(1).Text = Format(Damp_Fall_2.Value, "###0")
        End If
    End Sub
    Private Sub Damp_Fall_2_ValueChanged(sender As Object, e As System.EventArgs) Handles Damp_Fall_2.ValueChanged
        If loading = False Then
            DATA_2.outAnaInt(5) = Damp_Fall_2.Value
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub RadioButtonFailHigh_2_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonFailHigh_2.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            ' expantionInt(4) is the fail direction for a channel: 1 for fail high, 0 for fail
            ' low.
            DATA_2.expantionInt(4) = 1
        End If
    End Sub
    Private Sub RadioButtonFailLow_1_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonFailLow_1.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            DATA_1.expantionInt(4) = 0
        End If
    End Sub
    Private Sub RadioButtonFailHigh_1_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonFailHigh_1.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            DATA_1.expantionInt(4) = 1
        End If
    End Sub
    Private Sub RadioButtonFailLow_2_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButtonFailLow_2.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            DATA_2.expantionInt(4) = 0
        End If
    End Sub
    Private Sub RadButtIn2TC_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles RadButtIn2TC.CheckedChanged
        If loading = False Then
            ' CheckedChanged also fires on the button being unchecked, so only the newly selected
            ' input type acts.
            If RadButtIn2TC.Checked Then
                cboRtdSelect_2.Visible = False
                cboTCSelect_2.Visible = True
                ' expantionInt(0) holds the input type for channel 2: 1 for thermocouple, 0 for
                ' RTD.
                DATA_2.expantionInt(0) = 1
                ' The input type is applied and the output range recalculated before the editor is
                ' redrawn, so both channels show the updated configuration.
                configure_for_input_type(2)
                update_output_range(2)
                ConfigToEditor(1)
                ConfigToEditor(2)
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub
    Private Sub RadButtIn2RTD_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadButtIn2RTD.CheckedChanged
        If loading = False Then
            If RadButtIn2RTD.Checked Then
                cboRtdSelect_2.Visible = True
                cboTCSelect_2.Visible = False
                DATA_2.expantionInt(0) = 0
                configure_for_input_type(2)
                update_output_range(2)
                ConfigToEditor(1)
                ConfigToEditor(2)
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides all eight output calibration buttons so no other point's step stays available. It then
    ''' writes the preset and shows only the matching button, so a calibration click always follows
    ''' its own preset.
    ''' </summary>
    Private Sub ButtonPreset10mAOut_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset10mAOut.Click
        ButtonCal0_5mA_1.Visible = False
        ButtonCal0_5mA_2.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal10_0V_2.Visible = False
        ButtonCal20mA_1.Visible = False
        ButtonCal20mA_2.Visible = False
        ButtonCal10mA_1.Visible = False
        ButtonCal10mA_2.Visible = False

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        ' Both 10 mA preset buttons send 8216 and both low-point preset buttons send 761; only the
        ' channel number differs.
        write_preset(1, 8216, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10mA_1.Visible = True
    End Sub
    Private Sub ButtonPreset10mAOut_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset10mAOut_2.Click
        ButtonCal0_5mA_1.Visible = False
        ButtonCal0_5mA_2.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal10_0V_2.Visible = False
        ButtonCal20mA_1.Visible = False
        ButtonCal20mA_2.Visible = False
        ButtonCal10mA_1.Visible = False
        ButtonCal10mA_2.Visible = False

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        write_preset(2, 8216, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10mA_2.Visible = True
    End Sub
    ''' <summary>
    ''' Same as ButtonPreset0_5mAOut_Click but for channel 2, revealing ButtonCal0_5mA_2.
    ''' </summary>
    Private Sub ButtonPress2mAOutCH2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPress2mAOutCH2.Click
        ButtonCal0_5mA_1.Visible = False
        Me.ButtonCal0_5mA_2.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal10_0V_2.Visible = False
        ButtonCal20mA_1.Visible = False
        ButtonCal20mA_2.Visible = False
        ButtonCal10mA_1.Visible = False
        ButtonCal10mA_2.Visible = False

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        write_preset(2, 761, VendorID, ProductID)
        USB_Busy = False
        ButtonCal0_5mA_2.Visible = True
    End Sub
    Private Sub ButtonPreset0_5mAOut_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPreset0_5mAOut.Click
        ButtonCal0_5mA_1.Visible = False
        ButtonCal0_5mA_2.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal10_0V_2.Visible = False
        ButtonCal20mA_1.Visible = False
        ButtonCal20mA_2.Visible = False
        ButtonCal10mA_1.Visible = False
        ButtonCal10mA_2.Visible = False

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        write_preset(1, 761, VendorID, ProductID)
        USB_Busy = False
        ButtonCal0_5mA_1.Visible = True
    End Sub
    Private Sub ButtonCal0_5mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal0_5mA_1.Click
        Dim val As Single
        ' The measured value comes from the text box; an empty box gets a default and the step
        ' stops without writing.
        If txtCalSample_1.Text = Nothing Then
            txtCalSample_1.Text = "0.500"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        ' Non-numeric text becomes 0, which then fails the range check: "abc" gives 0, below 0.1,
        ' so the out-of-range message appears.
        If IsNumeric(txtCalSample_1.Text) Then val = CSng(txtCalSample_1.Text) Else val = 0
        ' Channel 1 accepts 0.1 to 0.8 inclusive, while channel 2 accepts 0.2 to 0.8. An empty box
        ' is filled with the default and left for the user to check before the next click.
        If val > 0.8 Or val < 0.1 Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        ' write_cal takes channel, point and the measured value; point 0 is the low-end point and
        ' point 1 the 10 mA point.
        write_cal(1, 0, val, VendorID, ProductID)
        USB_Busy = False
        ' Hiding the button and clearing the box means repeating this point needs its preset
        ' button again.
        ButtonCal0_5mA_1.Visible = False
        txtCalSample_1.Text = ""
    End Sub
    Private Sub ButtonCal10mA_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal10mA_1.Click
        Dim val As Single
        If txtCalSample_1.Text = Nothing Then
            txtCalSample_1.Text = "10.0"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_1.Text) Then val = CSng(txtCalSample_1.Text) Else val = 0
        ' The 10 mA points on both channels take values between 9.2 and 10.8.
        If val > 10.8 Or val < 9.2 Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        write_cal(1, 1, val, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10mA_1.Visible = False
        txtCalSample_1.Text = ""
    End Sub

    Private Sub ButtonCal0_5mA_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal0_5mA_2.Click
        Dim val As Single
        If txtCalSample_2.Text = Nothing Then
            txtCalSample_2.Text = "0.5"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_2.Text) Then val = CSng(txtCalSample_2.Text) Else val = 0
        If val > 0.8 Or val < 0.2 Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        write_cal(2, 0, val, VendorID, ProductID)
        USB_Busy = False
        ButtonCal0_5mA_2.Visible = False
        txtCalSample_2.Text = ""
    End Sub

    Private Sub ButtonCal10mA_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal10mA_2.Click
        Dim val As Single
        If txtCalSample_2.Text = Nothing Then
            txtCalSample_2.Text = "10.0"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_2.Text) Then val = CSng(txtCalSample_2.Text) Else val = 0
        If val > 10.8 Or val < 9.2 Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = &H0
        write_cal(2, 1, val, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10mA_2.Visible = False
        txtCalSample_2.Text = ""
    End Sub
    Private Sub ButtonFactoryReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim response As Object
        response = MsgBox("Reset Device to Factory Default", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Reset")
        ' Only No aborts; with a Yes/No box the only other result is Yes.
        If response = MsgBoxResult.No Then
            ' User chose No.
            Exit Sub
        End If
        ' Defaults go into the editor first, then the toolbar write handler is reused with sender
        ' 1 and no event args to send them.
        DefaultToEditor()
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub
    Private Sub User_default_Click(sender As System.Object, e As System.EventArgs) Handles User_default.Click
        ' Moving focus off the current control raises its Validating event before the reset runs.
        txtTagNumber1.Focus()
        Dim response As Object
        response = MsgBox("Reset Device to Factory Default", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Reset")
        If response = MsgBoxResult.No Then
            ' User chose No.
            Exit Sub
        End If
        ' The cursor is not set back to the default within this handler.
        Cursor = Cursors.WaitCursor
        DefaultToEditor()
        ToolStripButtonWrite_Click(1, Nothing)
        ' Clears the live readouts so measurements from before the reset are not left on screen.
        CJ_1.Text = " "
        CJ_2.Text = " "
        Perout_1.Text = " "
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        TempOut_1.Text = ""
        TempOut_2.Text = ""
        Perout_1.Text = " "
        PerOut_2.Text = " "
        TempIn_1.Text = " "
        TempIn_2.Text = " "
    End Sub
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        ' Each tick swaps between the two blue frames and flips writeicon, so the write button
        ' blinks while the timer runs.
        If writeicon = True Then
            ButtonWrite.Image = My.Resources.download61_blue
        Else
            ButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ButtonWrite_MouseEnter(sender As Object, e As System.EventArgs) Handles ButtonWrite.MouseEnter
        ' At 200 ms the image changes five times a second, a full blink cycle every 400 ms.
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub
    Private Sub ButtonWrite_MouseLeave(sender As Object, e As System.EventArgs) Handles ButtonWrite.MouseLeave
        Timer2.Enabled = False
        ' Leaving restores the plain icon, which is neither blink frame.
        ButtonWrite.Image = My.Resources.download61
    End Sub
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        ' Same blink as Timer2, for the read button, alternating with the plain upload icon.
        If readicon = True Then
            ButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ButtonRead_MouseEnter(sender As Object, e As System.EventArgs) Handles ButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ButtonRead_MouseLeave(sender As Object, e As System.EventArgs) Handles ButtonRead.MouseLeave
        Timer3.Enabled = False
        ButtonRead.Image = My.Resources.upload36
    End Sub
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        ' Alternates the scan button between two record images on each tick.
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub
    Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' Hovering the scan button only swaps its image; no timer is involved.
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
    Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub
    Private Sub ButtonScreen_MouseEnter(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub
    Private Sub ButtonScreen_MouseLeave(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub
    Private Sub SaveMem_MouseEnter(sender As Object, e As System.EventArgs) Handles SaveMem.MouseEnter
        SaveMem.ForeColor = Color.Blue
    End Sub
    Private Sub SaveMem_MouseLeave(sender As Object, e As System.EventArgs) Handles SaveMem.MouseLeave
        SaveMem.ForeColor = Color.Black
    End Sub
    Private Sub RecallMem_MouseEnter(sender As Object, e As System.EventArgs) Handles RecallMem.MouseEnter
        ' Only a black label turns blue, so a label shown in any other colour keeps it on hover.
        If RecallMem.ForeColor = Color.Black Then
            RecallMem.ForeColor = Color.Blue
        Else
        End If
    End Sub
    Private Sub RecallMem_MouseLeave(sender As Object, e As System.EventArgs) Handles RecallMem.MouseLeave
        ' Mirrors MouseEnter: only blue returns to black.
        If RecallMem.ForeColor = Color.Blue Then
            RecallMem.ForeColor = Color.Black
        Else
        End If

    End Sub
    Private Sub ToolStripButtonHelp_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonHelp.MouseEnter
        ToolStripButtonHelp.Image = My.Resources.question3blue
    End Sub
    Private Sub ToolStripButtonHelp_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonHelp.MouseLeave
        ToolStripButtonHelp.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub
    Private Sub SaveDeviceToFileToolStripMenuItem_MouseEnter(sender As Object, e As System.EventArgs) Handles SaveDeviceToFileToolStripMenuItem.MouseEnter
        SaveDeviceToFileToolStripMenuItem.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub SaveDeviceToFileToolStripMenuItem_MouseLeave(sender As Object, e As System.EventArgs) Handles SaveDeviceToFileToolStripMenuItem.MouseLeave
        SaveDeviceToFileToolStripMenuItem.Image = My.Resources.floppy1
    End Sub
    Private Sub Timer6_Tick(sender As Object, e As System.EventArgs) Handles Timer6.Tick
        ' Blinks the power image against a blank image, flipping nopower on each tick.
        If nopower = True Then
            lblDevicePowered.Image = My.Resources.power26_red
        Else
            lblDevicePowered.Image = My.Resources.blank
        End If
        nopower = Not nopower
    End Sub
    Private Sub User_default_MouseEnter(sender As Object, e As System.EventArgs) Handles User_default.MouseEnter
        ' The reset icon blinks more slowly, every 300 ms, between two red frames.
        Timer5.Interval = 300
        Timer5.Enabled = True
    End Sub
    Private Sub User_default_MouseLeave(sender As Object, e As System.EventArgs) Handles User_default.MouseLeave
        Timer5.Enabled = False
        ' The plain reset icon is restored when the pointer leaves.
        User_default.Image = My.Resources.reset_1
    End Sub
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        If reseticon = True Then
            User_default.Image = My.Resources.reset_1_red
        Else
            User_default.Image = My.Resources.reset_2_red
        End If
        reseticon = Not reseticon
    End Sub
    Private Sub ExitForm_MouseEnter(sender As Object, e As System.EventArgs) Handles ExitForm.MouseEnter
        ExitForm.Image = My.Resources.power26_red
    End Sub
    Private Sub ExitForm_MouseLeave(sender As Object, e As System.EventArgs) Handles ExitForm.MouseLeave
        ExitForm.Image = My.Resources.power26
    End Sub
    Private Sub Calibration_Click(sender As System.Object, e As System.EventArgs) Handles Calibration.Click
        ' The calibration panel is only shown or hidden; its buttons act on the device directly.
        PanelCalibration.Visible = True
    End Sub
    Private Sub ExitCal_Click(sender As System.Object, e As System.EventArgs) Handles ExitCal.Click
        PanelCalibration.Visible = False
    End Sub
    ''' <summary>
    ''' Input self-calibration of one point, as on VALNOTRA1750: the device measures the signal applied
    ''' and keeps it as CalValue(point), which calToEditor shows (0 100R, 1 300R, 2 0 mV, 3 200 mV,
    ''' 4 SW 0 %, 5 SW 100 %).
    ''' </summary>
    Private Sub self_cal_point(ByVal channel As Byte, ByVal point As Byte)
        ' Same busy and timeout bracket as the other writes, with block address 0.
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(channel, point, VendorID, ProductID)
        USB_Busy = False
    End Sub
    Private Sub ButtonCal_100R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal_100R.Click
        self_cal_point(1, 0)
    End Sub
    Private Sub ButtonCal_300R_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal_300R.Click
        self_cal_point(1, 1)
    End Sub
    Private Sub Button_0mV_Click(sender As System.Object, e As System.EventArgs) Handles Button_0mV.Click
        self_cal_point(1, 2)
    End Sub
    Private Sub ButtonCal_200mV_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal_200mV.Click
        self_cal_point(1, 3)
    End Sub
    Private Sub Button_SW_0_Click(sender As System.Object, e As System.EventArgs) Handles Button_SW_0.Click
        self_cal_point(1, 4)
    End Sub
    Private Sub Button_SW100_Click(sender As System.Object, e As System.EventArgs) Handles Button_SW100.Click
        self_cal_point(1, 5)
    End Sub
    ''' <summary>
    ''' Channel 2 buttons use the same point numbers 0 to 5 as channel 1.
    ''' </summary>
    Private Sub ButtonCal_100R_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal_100R_2.Click
        self_cal_point(2, 0)
    End Sub
    Private Sub ButtonCal_300R_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal_300R_2.Click
        self_cal_point(2, 1)
    End Sub
    Private Sub ButtonCal_0mV_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal_0mV_2.Click
        self_cal_point(2, 2)
    End Sub
    Private Sub ButtonCal_200mV_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCal_200mV_2.Click
        self_cal_point(2, 3)
    End Sub
    Private Sub ButtonSW2_0_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSW2_0.Click
        self_cal_point(2, 4)
    End Sub
    Private Sub ButtonSW2_100_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSW2_100.Click
        self_cal_point(2, 5)
    End Sub
    ''' <summary>
    ''' The input range buttons of the calibration panel (as VALNOTRA1750's SET VOLTAGE / CURRENT I/P):
    ''' both channels take the defaults of the range, written to the device before its points are
    ''' calibrated: resistance (RTD, the editor defaults), mV or slide wire.
    ''' </summary>
    Private Sub ButtonCalResistanceIn_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalResistanceIn.Click
        ' The resistance range uses the editor defaults unchanged, and the write handler sends
        ' both channels.
        DefaultToEditor()
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub
    Private Sub ButtonCalmV_In_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalmV_In.Click
        ' Each channel gets its mV settings in the editor before a single write sends both.
        mV_CAL_1()
        mV_CAL_2()
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub
    Private Sub ButtonCalSW_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalSW.Click
        ' Same as the mV button, with slide-wire settings.
        SW_CAL_1()
        SW_CAL_2()
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub
    ''' <summary>File menu: both channels' configuration to an XML file and back, as the quick memory does.</summary>
    Private Sub SaveDeviceToFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveDeviceToFileToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus first raises Validating on the control being edited, before the editor is
        ' copied.
        txtTagNumber1.Focus()
        ' Both channels are copied from the editor into their configuration before Save_Xml writes
        ' the file, so the file reflects what is on screen.
        EditorToConfig(1)
        EditorToConfig(2)
        Save_Xml(False, VALNOTRA1720_MODEL)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub WriteFileToDeviceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WriteFileToDeviceToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Loads the file into the configuration and then the editor only; nothing is sent to the
        ' device here, so the warning marks a write still to be done.
        get_xml(False, VALNOTRA1720_MODEL)
        ConfigToEditor(1)
        ConfigToEditor(2)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub
End Class
