' Runs factory calibration of a two-channel device over USB from form buttons. It also moves
' calibration and identity data between the device, the editor boxes and a 256-byte hex file. Each
' calibration point takes two steps: a preset button hides every calibration button, sends a fixed
' preset code to one channel and shows only the matching calibration button. That button's click
' checks the measured value typed in the sample box and writes it as one calibration point. Device
' replies in dataInBuff are decoded by DataInBuffer_To_Cal_Array and DataInBuffer_To_info into
' CAL_1/CAL_2, cal_hex_buffer and the info labels, and most USB calls set BLOCK_ADDRESS first and
' are bracketed by USB_Busy.
Imports System.Threading

Partial Public Class VALNOTRA1750
    Inherits Form

    ''' <summary>
    ''' Reads the 128-byte calibration block (BLOCK_ADDRESS 2) of channel 1. It does nothing while
    ''' USB_Busy is set, so a click during another transfer is dropped rather than queued.
    ''' saveCalToHex_Click also calls it directly.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        If USB_Busy = False Then

            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 2  'this is calibration data
            read_data(CHANNEL_1, 0, BLOCK_ADDRESS, 0, 128, VendorID, ProductID)
            USB_Busy = False
        End If
    End Sub

    ''' <summary>
    ''' Preset step for the channel 1 0.5 mA point. It hides all eight calibration buttons so only
    ''' one point can be captured at a time, sends preset code 761 to channel 1, then shows only
    ''' ButtonCal0_5mA_1. Unlike cmdReadCal_Click it does not test USB_Busy; it calls USB_Timeout
    ''' first.
    ''' </summary>
    Private Sub ButtonPreset2mAOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mAOut.Click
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
        BLOCK_ADDRESS = 0
        ' BLOCK_ADDRESS is reset to 0 before every write in this file, and the preset code is
        ' passed as a plain number.
        write_preset(CHANNEL_1, 761, VendorID, ProductID)
        USB_Busy = False
        ButtonCal0_5mA_1.Visible = True
    End Sub


    ''' <summary>
    ''' Same pattern for the channel 1 20 mA point, with preset code 16063, afterwards showing only
    ''' ButtonCal20mA_1.
    ''' </summary>
    Private Sub ButtonPreset20mAOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset20mAOut.Click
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
        BLOCK_ADDRESS = 0
        write_preset(CHANNEL_1, 16063, VendorID, ProductID)
        USB_Busy = False
        ButtonCal20mA_1.Visible = True
    End Sub

    ''' <summary>
    ''' Same pattern for the channel 1 10 V point, showing ButtonCal10_0V_1. It sends preset code
    ''' 16063, the same value the 20 mA preset sends.
    ''' </summary>
    Private Sub ButtonPreset10_0VOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10_0VOut.Click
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
        BLOCK_ADDRESS = 0
        write_preset(CHANNEL_1, 16063, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10_0V_1.Visible = True
    End Sub

    ''' <summary>
    ''' Channel 2 counterpart of the 0.5 mA preset: code 761 goes to CHANNEL_2 and only
    ''' ButtonCal0_5mA_2 is shown afterwards.
    ''' </summary>
    Private Sub ButtonPress2mAOutCH2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPress0_5mAOutCH2.Click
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
        BLOCK_ADDRESS = 0
        write_preset(CHANNEL_2, 761, VendorID, ProductID)
        USB_Busy = False
        ButtonCal0_5mA_2.Visible = True

    End Sub

    ''' <summary>
    ''' Channel 2 20 mA preset with code 16063. Here USB_Timeout runs partway through hiding the
    ''' buttons, and ButtonCal20mA_2 is shown at the end.
    ''' </summary>
    Private Sub ButtonPresSet20mAOutCh2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPresSet20mAOutCh2.Click
        ButtonCal0_5mA_1.Visible = False
        ButtonCal0_5mA_2.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal10_0V_2.Visible = False
        ButtonCal20mA_1.Visible = False
        ButtonCal20mA_2.Visible = False
        USB_Timeout()
        ButtonCal10mA_1.Visible = False
        ButtonCal10mA_2.Visible = False
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_preset(CHANNEL_2, 16063, VendorID, ProductID)
        USB_Busy = False
        ButtonCal20mA_2.Visible = True

    End Sub

    ''' <summary>
    ''' Channel 2 10 V preset with code 16063, afterwards showing only ButtonCal10_0V_2.
    ''' </summary>
    Private Sub ButtonPressSet10VoutCH2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPressSet10VoutCH2.Click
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
        BLOCK_ADDRESS = 0
        write_preset(CHANNEL_2, 16063, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10_0V_2.Visible = True

    End Sub
    ''' <summary>
    ''' Captures the channel 1 0.5 mA point from txtCalSample_1, which must hold a value from 0.1 to
    ''' 0.8. Text that IsNumeric rejects becomes 0 and so fails the range test; for example "abc"
    ''' gives 0 and then the out-of-range message. On success the button hides and the box clears,
    ''' so capturing this point again needs the preset button first.
    ''' </summary>
    Private Sub ButtonCal2mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_5mA_1.Click
        Dim inputcodeavalue As Single
        ' An empty box gets the default, which is written only when the button is clicked again.
        If txtCalSample_1.Text = vbNullString Then
            txtCalSample_1.Text = "0.500"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        ' CSng parses with the current culture, so the decimal separator typed must match the
        ' Windows locale.
        If IsNumeric(txtCalSample_1.Text) Then inputcodeavalue = CSng(txtCalSample_1.Text) Else inputcodeavalue = 0
        ' Both bounds are inclusive: 0.8 passes because 0.8 > 0.8 is false, while 0.81 fails.
        If inputcodeavalue > 0.8 Or inputcodeavalue < 0.1 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            ' The second argument selects the calibration point: 0 here, 1 in the 10 mA handlers,
            ' 2 for 20 mA and 3 for 10 V, on both channels.
            write_cal(CHANNEL_1, 0, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ' Hiding the button ends this capture until the preset step shows it again.
            ButtonCal0_5mA_1.Visible = False
            txtCalSample_1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Channel 1 20 mA point. An empty box is filled with "20.000" and the handler returns without
    ''' writing; values from 19.5 to 20.5 are written as point index 2.
    ''' </summary>
    Private Sub ButtonCal20mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA_1.Click
        Dim inputcodeavalue As Single
        If txtCalSample_1.Text = vbNullString Then
            txtCalSample_1.Text = "20.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_1.Text) Then inputcodeavalue = CSng(txtCalSample_1.Text) Else inputcodeavalue = 0
        If inputcodeavalue > 20.5 Or inputcodeavalue < 19.5 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(CHANNEL_1, 2, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ButtonCal20mA_1.Visible = False
            txtCalSample_1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Channel 1 10 V point: default "10.000", accepted range 9.7 to 10.3, written as point index
    ''' 3.
    ''' </summary>
    Private Sub ButtonCal10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_1.Click
        Dim inputcodeavalue As Single
        If txtCalSample_1.Text = vbNullString Then
            txtCalSample_1.Text = "10.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_1.Text) Then inputcodeavalue = CSng(txtCalSample_1.Text) Else inputcodeavalue = 0
        If inputcodeavalue > 10.3 Or inputcodeavalue < 9.7 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(CHANNEL_1, 3, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ButtonCal10_0V_1.Visible = False
            txtCalSample_1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 0.5 mA point, read from txtCalSample_2. Its default is "0.5" and its lower limit
    ''' is 0.2 rather than channel 1's 0.1, so 0.15 is accepted on channel 1 but rejected here.
    ''' </summary>
    Private Sub ButtonCal2mA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_5mA_2.Click
        Dim inputcodeavalue As Single
        If txtCalSample_2.Text = vbNullString Then
            txtCalSample_2.Text = "0.5"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_2.Text) Then inputcodeavalue = CSng(txtCalSample_2.Text) Else inputcodeavalue = 0
        If inputcodeavalue > 0.8 Or inputcodeavalue < 0.2 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(CHANNEL_2, 0, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ButtonCal0_5mA_2.Visible = False
            txtCalSample_2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 20 mA point with range 19.4 to 20.3, which differs from channel 1's 19.5 to 20.5.
    ''' For example, 20.4 passes on channel 1 and fails here; the value is written as point index 2.
    ''' </summary>
    Private Sub ButtonCal20mA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA_2.Click
        Dim inputcodeavalue As Single
        If txtCalSample_2.Text = vbNullString Then
            txtCalSample_2.Text = "20.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_2.Text) Then inputcodeavalue = CSng(txtCalSample_2.Text) Else inputcodeavalue = 0
        If inputcodeavalue > 20.3 Or inputcodeavalue < 19.4 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(CHANNEL_2, 2, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ButtonCal20mA_2.Visible = False
            txtCalSample_2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 10 V point with the same 9.7 to 10.3 range and default as channel 1, written as
    ''' point index 3.
    ''' </summary>
    Private Sub ButtonCal10_0V_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_2.Click
        Dim inputcodeavalue As Single
        If txtCalSample_2.Text = vbNullString Then
            txtCalSample_2.Text = "10.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_2.Text) Then inputcodeavalue = CSng(txtCalSample_2.Text) Else inputcodeavalue = 0
        If inputcodeavalue > 10.3 Or inputcodeavalue < 9.7 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(CHANNEL_2, 3, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ButtonCal10_0V_2.Visible = False
            txtCalSample_2.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Copies one channel's decoded calibration into its editor boxes with Format "0.000", so
    ''' 19.98765 shows as "19.988". Only CalValue entries 0 to 4 and expCalvalue entries 2, 4, 6 and
    ''' 15 are shown; the other slots the decoders fill are kept but not displayed. Any channel
    ''' value other than CHANNEL_1 fills the channel 2 boxes.
    ''' </summary>
    Public Sub calToEditor(ByVal channel As Byte)

        If channel = CHANNEL_1 Then

            txt20mACal_1.Text = Format(CAL_1.CalValue(1), "0.000")
            txt30mACal_1.Text = Format(CAL_1.CalValue(2), "0.000")
            txt10VCal_1.Text = Format(CAL_1.CalValue(3), "0.000")
            txt30VCal_1.Text = Format(CAL_1.CalValue(4), "0.000")

            TxtCalData_0_5mA_1.Text = Format(CAL_1.expCalvalue(2), "0.000")
            TxtCalData_10mA_1.Text = Format(CAL_1.expCalvalue(4), "0.000")
            TxtCalData_19_5mA_1.Text = Format(CAL_1.expCalvalue(6), "0.000")
            TxtCalData_10_0V_1.Text = Format(CAL_1.expCalvalue(15), "0.000")

            txt0VCal_1.Text = Format(CAL_1.CalValue(0), "0.000")

        Else

            txt20mACalData_2.Text = Format(CAL_2.CalValue(1), "0.000")
            txt30mACalData_2.Text = Format(CAL_2.CalValue(2), "0.000")
            txt10VCalData_2.Text = Format(CAL_2.CalValue(3), "0.000")
            txt30VCalData_2.Text = Format(CAL_2.CalValue(4), "0.000")

            TxtCalData_0_5mA_2.Text = Format(CAL_2.expCalvalue(2), "0.000")
            TxtCalData10mA_2.Text = Format(CAL_2.expCalvalue(4), "0.000")
            TxtCalData_19_5mA_2.Text = Format(CAL_2.expCalvalue(6), "0.000")
            TxtCalData_10_0V_2.Text = Format(CAL_2.expCalvalue(15), "0.000")

            txt0VCal_2.Text = Format(CAL_2.CalValue(0), "0.000")

        End If

    End Sub

    ''' <summary>
    ''' Decodes a calibration reply in dataInBuff into CAL_1 or CAL_2 and into that channel's half
    ''' of cal_hex_buffer, then refreshes the editor. The payload starts after four leading bytes:
    ''' CalValue(idx) comes from offset 4+4*idx (4 to 67) and expCalvalue(idx) from 68+4*idx (68 to
    ''' 131). For example, expCalvalue(15) reads bytes 128 to 131.
    ''' </summary>
    Public Sub DataInBuffer_To_Cal_Array(ByVal channel As Byte)
        ' Any runtime error while decoding jumps to err1, which only shows a message. calToEditor
        ' is then skipped and the arrays may be left partly updated.
        On Error GoTo err1
        dim idx as integer
        If channel = CHANNEL_1 Then
             For idx = 0 To 15
                CAL_1.CalValue(idx) = TransferByteArray2Float((idx * 4) + 4, dataInBuff)
            Next

           For idx = 0 To 15
                CAL_1.expCalvalue(idx) = TransferByteArray2Float((idx * 4) + 68, dataInBuff)

            Next

            ' Copies the same 128 payload bytes (dataInBuff 4 to 131) raw. Within each 128-byte
            ' half of cal_hex_buffer, the CalValue floats therefore sit at 0 to 63 and expCalvalue
            ' at 64 to 127, the layout LoadCalFromHex_Click reads back.
            For idx = 0 To 127
                cal_hex_buffer(idx) = dataInBuff(idx + 4)
            Next

        ElseIf channel = CHANNEL_2 Then

            For idx = 0 To 15
                CAL_2.CalValue(idx) = TransferByteArray2Float((idx * 4) + 4, dataInBuff)

            Next

             For idx = 0 To 15
                CAL_2.expCalvalue(idx) = TransferByteArray2Float((idx * 4) + 68, dataInBuff)
            Next

             ' Channel 2 bytes go to cal_hex_buffer 128 to 255, so the 256-byte image holds
             ' channel 1 first.
             For idx = 0 To 127
                cal_hex_buffer(idx + 128) = dataInBuff(idx + 4)
            Next
        
        Else

        End If
        ' Also reached for a channel that is neither CHANNEL_1 nor CHANNEL_2; then no arrays
        ' change and calToEditor shows the channel 2 values.
        calToEditor(channel)
        ' Exit Sub keeps the normal path from falling into the error label.
        Exit Sub
err1:
        MessageBox.Show("error reading calibration")


    End Sub

    ''' <summary>
    ''' Channel 1 10 mA preset: sends code 8216, then shows only ButtonCal10mA_1.
    ''' </summary>
    Private Sub ButtonPreset10mAOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10mAOut.Click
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
        BLOCK_ADDRESS = 0
        write_preset(CHANNEL_1, 8216, VendorID, ProductID)
        USB_Busy = False

        ButtonCal10mA_1.Visible = True
    End Sub

    ''' <summary>
    ''' Channel 2 10 mA preset with code 8216, afterwards showing ButtonCal10mA_2.
    ''' </summary>
    Private Sub ButtonPreset10mAOut2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10mAOut2.Click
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
        BLOCK_ADDRESS = 0
        write_preset(CHANNEL_2, 8216, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10mA_2.Visible = True

    End Sub


    ''' <summary>
    ''' Channel 1 10 mA point: default "10.0", accepted range 9.2 to 10.8 inclusive, written as
    ''' point index 1.
    ''' </summary>
    Private Sub ButtonCal10mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10mA_1.Click
        Dim inputcodeavalue As Single
        If txtCalSample_1.Text = vbNullString Then
            txtCalSample_1.Text = "10.0"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_1.Text) Then inputcodeavalue = CSng(txtCalSample_1.Text) Else inputcodeavalue = 0
        If inputcodeavalue > 10.8 Or inputcodeavalue < 9.2 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(CHANNEL_1, 1, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ButtonCal10mA_1.Visible = False
            txtCalSample_1.Text = ""
        End If
    End Sub

    '10mA cal
    Private Sub ButtonCal10mA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10mA_2.Click
        ' Reads txtCalSample_2 and uses the same 9.2 to 10.8 range and point index 1 as channel 1.
        Dim inputcodeavalue As Single
        If txtCalSample_2.Text = vbNullString Then
            txtCalSample_2.Text = "10.0"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        If IsNumeric(txtCalSample_2.Text) Then inputcodeavalue = CSng(txtCalSample_2.Text) Else inputcodeavalue = 0
        If inputcodeavalue > 10.8 Or inputcodeavalue < 9.2 Then
            MessageBox.Show(" value out of range, Please re-enter")
        Else
            USB_Timeout()
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 0
            write_cal(CHANNEL_2, 1, inputcodeavalue, VendorID, ProductID)
            USB_Busy = False

            ButtonCal10mA_2.Visible = False
            txtCalSample_2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes cal_hex_buffer, the raw 256-byte image, to a .hex file the user chooses. It first
    ''' triggers a channel 1 calibration read by calling cmdReadCal_Click with CHANNEL_1 as sender.
    ''' The bytes saved are whatever cal_hex_buffer holds when WriteAllBytes runs.
    ''' </summary>
    Private Sub saveCalToHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveCalToHex.Click
        ' On error, error1 clears loading, restores the cursor and shows a message; Resume Next
        ' then continues after the failing statement.
        On Error GoTo error1
        cmdReadCal_Click(CHANNEL_1, Nothing) 'CHANNEL_1 is 1
        Dim filepathname As String
        Dim steadystatestring As String
        Me.Cursor = Cursors.WaitCursor
        With Welcome.SaveFileDialog

            .Title = "Save File"
            .Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            .FileName = "cal1.hex"
            ' FilterIndex is 1-based, so 2 selects the second filter entry.
            .FilterIndex = 2
            .RestoreDirectory = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                filepathname = .FileName
                ' config_apppath remembers the chosen path; LoadCalFromHex_Click offers it as the
                ' starting file name.
                config_apppath = .FileName
            Else
                ' Cancelling restores the cursor before leaving, since WaitCursor was already set.
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            steadystatestring = filepathname
        End With

        'save down config file
        IO.File.WriteAllBytes(steadystatestring, cal_hex_buffer)
        Me.Cursor = Cursors.Default
        Exit Sub
error1:
        loading = False
        Me.Cursor = Cursors.Default
        MessageBox.Show("File save did not work")
        Resume Next
End Sub

''' <summary>
''' Loads a 256-byte calibration image from a file, decodes it into CAL_1 and CAL_2, shows it and
''' writes both channels to the device. The offsets follow the layout DataInBuffer_To_Cal_Array
''' produces, without its four-byte prefix. Channel 1 CalValue sits at 0 to 63 and expCalvalue at 64
''' to 127; channel 2 uses 128 to 191 and 192 to 255. For example, CAL_2.expCalvalue(3) reads bytes
''' 204 to 207.
''' </summary>
Private Sub LoadCalFromHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCalFromHex.Click
        On Error GoTo error1
        
        Dim filepathname As String
        Dim steadystatestring As String
       
        With Welcome.LoadFileDialog

            .Title = "Open Existing File"
            ' The last saved or loaded path is offered as the starting file name.
            .FileName = config_apppath
            .Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            .FilterIndex = 2
            .RestoreDirectory = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                filepathname = .FileName
                config_apppath = .FileName
            Else
                ' Cancelling leaves the cursor and all calibration data untouched.
                Exit Sub
            End If

            steadystatestring = filepathname


        End With
        ' The file read below replaces cal_hex_buffer outright, so a later save writes exactly
        ' these bytes unless a new device read overwrites them.
        Me.Cursor = Cursors.WaitCursor
        'load config file
        cal_hex_buffer = IO.File.ReadAllBytes(filepathname)


        Dim idx As Integer
        
        
        'now transfer buffer to data array
        For idx = 0 To 15
            CAL_1.CalValue(idx) = TransferByteArray2Float((idx * 4), cal_hex_buffer)

        Next
        For idx = 0 To 15
            CAL_1.expCalvalue(idx) = TransferByteArray2Float((idx * 4) + 64, cal_hex_buffer)

        Next


        For idx = 0 To 15
            CAL_2.CalValue(idx) = TransferByteArray2Float((idx * 4) + 128, cal_hex_buffer)

        Next

        For idx = 0 To 15
            CAL_2.expCalvalue(idx) = TransferByteArray2Float((idx * 4) + 192, cal_hex_buffer)

        Next

        calToEditor(CHANNEL_1)
        calToEditor(CHANNEL_2)

        ' Both channels are sent from CAL_1 and CAL_2 only after the editor shows them. The
        ' two-second Thread.Sleep blocks the UI thread between the channel 1 and channel 2 writes.
        ' Unlike the button handlers, these writes do not set USB_Busy.
        write_VALNOTRA17x0_cal(CHANNEL_1, VendorID, ProductID)
        Thread.Sleep(2000)
        write_VALNOTRA17x0_cal(CHANNEL_2, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        Exit Sub
' Any failure in reading, decoding or writing lands here. There is no Resume, so the handler ends
' after the message.
error1:

        MessageBox.Show("Save did not work")
        Me.Cursor = Cursors.Default
    End Sub



    ''' <summary>
    ''' Reads the 128-byte info block (BLOCK_ADDRESS 4) of channel 1, guarded by USB_Busy like
    ''' cmdReadCal_Click.
    ''' </summary>
    Private Sub ReadInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadInfo.Click
        If USB_Busy = False Then

            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 4
            read_data(CHANNEL_1, 0, BLOCK_ADDRESS, 0, 128, VendorID, ProductID)
            USB_Busy = False
        End If

    End Sub

    ''' <summary>
    ''' Formats the two numeric boxes into fixed-width strings, so 42 becomes "000042" and 7 becomes
    ''' "07". These shared fields are set before the write call, which receives only the channel and
    ''' the IDs.
    ''' </summary>
    Private Sub SetSerialNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSerialNumber.Click
        Serial_Number = Format(SerialNumber.Value, "000000")
        Serial_Number_var = Format(SerialNumberVar.Value, "00")


        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_VALNOTRA17x0_serial_number(CHANNEL_1, VendorID, ProductID)
        USB_Busy = False

    End Sub

    ''' <summary>
    ''' Stamps today's date with ToShortDateString, which follows the current culture's short date
    ''' pattern. The date is shown in lblCalDate and then written to the device, held in the
    ''' cal_date field.
    ''' </summary>
    Private Sub SetCalDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetCalDate.Click
        cal_date = Today.ToShortDateString

        lblCalDate.Text = "Cal Date " & cal_date


        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_VALNOTRA17x0_cal_date(CHANNEL_1, VendorID, ProductID)
        USB_Busy = False

    End Sub

    ''' <summary>
    ''' Decodes an info reply in dataInBuff into the identity fields and labels. After the four
    ''' leading bytes come a four-byte serial at 4, two-byte values at 8, 10, 12, 14, 16 and 18, and
    ''' three 16-byte strings at 20 to 35, 36 to 51 and 52 to 67.
    ''' </summary>
    Public Sub DataInBuffer_To_info()

        Serial_Number = TransferByteArray2FourByteLong(4, dataInBuff, False)
        Serial_Number_var = TransferByteArray2twoByteInterger(8, dataInBuff)
        Software_version = TransferByteArray2twoByteInterger(10, dataInBuff)
        Software_variant = TransferByteArray2twoByteInterger(12, dataInBuff)
        hardware_version = TransferByteArray2twoByteInterger(14, dataInBuff)
        hardware_variant = TransferByteArray2twoByteInterger(16, dataInBuff)
        model_code = TransferByteArray2twoByteInterger(18, dataInBuff)
        model_name = TransferByteArray2String(20, 35, dataInBuff, False, False)
        software_number = TransferByteArray2String(36, 51, dataInBuff, False, False)
        cal_date = TransferByteArray2String(52, 67, dataInBuff, False, False)


        SerialNumber.Value = Serial_Number
        SerialNumberVar.Value = Serial_Number_var

        ' Format "00" pads to two digits, so version 3 with variant 1 shows "Software version 03
        ' Var 01".
        SoftwareVersion.Text = "Software version " & Format(Software_version, "00") & " Var " & Format(Software_variant, "00")
        HardwareVersion.Text = "Hardware version " & Format(hardware_version, "00") & " Var " & Format(hardware_variant, "00")

        lblModelCode.Text = "Model Code " & model_code
        lblModelName.Text = "Model Name " & model_name
        lblSoftwareNumber.Text = "Software Number " & software_number
        lblCalDate.Text = "Cal Date " & cal_date

    End Sub

    ''' <summary>
    ''' Stores the channel 1 low value, shows ToolStripWarning and refreshes editor 1. Whenever
    ''' loading is True the change is ignored, so nothing is stored or redrawn.
    ''' </summary>
    Private Sub UpDownIn1Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownIn1Low.ValueChanged

        If loading Then Exit Sub
        DATA_1.outAnaValue(LOW) = UpDownIn1Low.Value
        ToolStripWarning.Visible = True
        ConfigToEditor(1)
    End Sub

    ''' <summary>
    ''' Same for the channel 1 high value.
    ''' </summary>
    Private Sub UpDownIn1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownIn1High.ValueChanged

        If loading Then Exit Sub
        DATA_1.outAnaValue(HIGH) = UpDownIn1High.Value
        ToolStripWarning.Visible = True
        ConfigToEditor(1)
    End Sub

    ''' <summary>
    ''' Channel 2 low value, refreshing editor 2 under the same loading guard.
    ''' </summary>
    Private Sub UpDownIn2Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownIn2Low.ValueChanged

        If loading Then Exit Sub
        DATA_2.outAnaValue(LOW) = UpDownIn2Low.Value
        ToolStripWarning.Visible = True
        ConfigToEditor(2)
    End Sub

    ''' <summary>
    ''' Channel 2 high value, handled the same way.
    ''' </summary>
    Private Sub UpDownIn2High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownIn2High.ValueChanged

        If loading Then Exit Sub
        DATA_2.outAnaValue(HIGH) = UpDownIn2High.Value
        ToolStripWarning.Visible = True
        ConfigToEditor(2)
    End Sub



    ''' <summary>
    ''' Hovering swaps the power icon to its red version; leaving restores the plain one.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub


    ''' <summary>
    ''' Each tick swaps the write icon between its blue arrow and no-arrow images, so it blinks at
    ''' the 200 ms interval set on hover.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    ''' <summary>
    ''' Hovering starts the blink. Leaving stops Timer2 and sets the plain image, so the button
    ''' never stays on a blue frame.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Blinks the read icon with Timer3, using the same scheme as the write icon.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon Then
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
    ''' Restores the plain upload image, replacing whichever frame was last shown.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Toggles the scan icon between its red and circle-less images. The hover handlers below set
    ''' images directly and do not start Timer4.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red

    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8

    End Sub
End Class
