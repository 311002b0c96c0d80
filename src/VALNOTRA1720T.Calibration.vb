' Loads fixed default configurations into the two channel records, pushes calibration presets and
' readings to the device over USB, and shows stored calibration values in the editor. Each
' mV_CAL_n and SW_CAL_n routine overwrites every field of DATA_1 or DATA_2, then calls
' ConfigToEditor for that channel and shows ToolStripWarning. Calibration follows a two-click
' order: a preset button sends write_preset for one channel and reveals exactly one matching
' calibration button. That calibration button checks the reading typed in txtCalSample_1 or
' txtCalSample_2, sends it with write_cal, then hides itself and clears the box. USB_Busy,
' BLOCK_ADDRESS and the USB timeout are shared by every handler that talks to the device.
Partial Public Class VALNOTRA1720T
    Inherits Form

    Public Sub mV_CAL_1()
        ' loading stays True while DATA_1 is overwritten and is set back to False just before
        ' ConfigToEditor(1), so the editor refresh runs with the flag cleared.
        loading = True
        '--inputReadings--
        DATA_1.inputLin(0) = -10000%
        DATA_1.inputLin(1) = -10000%
        DATA_1.inputLin(2) = 0%
        DATA_1.inputLin(3) = 0%
        DATA_1.inputLin(4) = 100%
        DATA_1.inputLin(5) = 100%
        DATA_1.inputLin(6) = 10000%
        DATA_1.inputLin(7) = 10000%

        ' A Byte counter is enough here because the highest index is 43.
        For n As Byte = 8 To 43
            DATA_1.inputLin(n) = 0%
        Next n

        DATA_1.inputString = "VALNOTRA1720"
        DATA_1.tag_number = "Channel 1"
        DATA_1.unitsString = "**"
        ' inputValue repeats the same -10000 to 10000 span twice, matching the first and last
        ' inputLin pairs.
        DATA_1.inputValue(0) = -10000%
        DATA_1.inputValue(1) = 10000%
        DATA_1.inputValue(2) = -10000%
        DATA_1.inputValue(3) = 10000%
        DATA_1.inputInt(0) = 0%
        DATA_1.inputInt(1) = 0%
        DATA_1.inputInt(2) = 4%
        DATA_1.inputInt(3) = 0%
        '-outputs
        DATA_1.outAnaValue(0) = 0%
        DATA_1.outAnaValue(1) = 100%
        ' The % suffix makes the other literals Integer. 21.5 has no suffix, so it is a Double
        ' literal; how much of it is kept depends on the field's type.
        DATA_1.outAnaValue(2) = 21.5
        ' This mV preset for channel 1 sets index 3 to 12, while the other three presets set it to
        ' 0.
        DATA_1.outAnaValue(3) = 12%
        DATA_1.outAnaValue(4) = 4%
        DATA_1.outAnaValue(5) = 20%
        DATA_1.outAnaValue(6) = 100000%
        DATA_1.outAnaValue(7) = 0%
        DATA_1.outAnaInt(0) = 0%
        DATA_1.outAnaInt(1) = 0%
        ' outAnaInt(2) is 1 here but 0 in SW_CAL_1; apart from outAnaValue(3) and expantionInt(0),
        ' this is the only other difference between the two channel 1 presets.
        DATA_1.outAnaInt(2) = 1%
        DATA_1.outAnaInt(3) = 0%
        DATA_1.outAnaInt(4) = 0%
        DATA_1.outAnaInt(5) = 0%
        DATA_1.outAnaInt(6) = 0%
        DATA_1.outAnaInt(7) = 0%

        For n As Byte = 0 To 7
            DATA_1.outTripValue(n) = 0%
        Next n

        For n As Byte = 0 To 7
            DATA_1.outTripInt(n) = 0%
        Next n

        ' Maths Block
        For n As Byte = 0 To 7
            DATA_1.mathValue(n) = 0%
        Next n
        ' This is set after the zeroing loop, so mathValue(4) ends at 10 and the other seven
        ' entries end at 0.
        DATA_1.mathValue(4) = 10%
        ' expantionBlock
        For n As Byte = 0 To 7
            DATA_1.expansionValue(n) = 0%
        Next n

        ' Index 7 is not assigned again, so it keeps the 0 from the loop above. Indices 2 to 5
        ' repeat the -10000 to 10000 span as two min/max pairs.
        DATA_1.expansionValue(0) = 0%
        DATA_1.expansionValue(1) = 0%
        DATA_1.expansionValue(2) = -10000%
        DATA_1.expansionValue(3) = 10000%
        DATA_1.expansionValue(4) = -10000%
        DATA_1.expansionValue(5) = 10000%
        DATA_1.expansionValue(6) = 0%

        ' Only element 0 is non-zero. The mV presets set it to 1 and the SW presets set it to 2.
        DATA_1.expantionInt(0) = 1
        DATA_1.expantionInt(1) = 0
        DATA_1.expantionInt(2) = 0
        DATA_1.expantionInt(3) = 0
        DATA_1.expantionInt(4) = 0
        DATA_1.expantionInt(5) = 0
        DATA_1.expantionInt(6) = 0
        DATA_1.expantionInt(7) = 0
        loading = False
        ' ConfigToEditor runs only after every field is filled, so the editor shows the complete
        ' preset. The warning strip is shown after that and is not hidden anywhere in this code.
        Call ConfigToEditor(1)
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Same layout as mV_CAL_1, applied to DATA_2 with a -200 to 1370 span. It also sets
    ''' inputInt(1) to 1, inputInt(3) to 4 and outAnaInt(1) to 1.
    ''' </summary>
    Public Sub mV_CAL_2()

        '--inputReadings--
        DATA_2.inputLin(0) = -200%
        DATA_2.inputLin(1) = -200%
        DATA_2.inputLin(2) = 0%
        DATA_2.inputLin(3) = 0%
        DATA_2.inputLin(4) = 100%
        DATA_2.inputLin(5) = 100%
        ' 1370 appears again in inputValue(1), inputValue(3), expansionValue(3) and
        ' expansionValue(5); a different span means changing all six places together.
        DATA_2.inputLin(6) = 1370%
        DATA_2.inputLin(7) = 1370%

        For n As Byte = 8 To 43
            DATA_2.inputLin(n) = 0%
        Next n

        DATA_2.inputString = "VALNOTRA1720"
        DATA_2.tag_number = "Channel 2"
        DATA_2.unitsString = "**"
        DATA_2.inputValue(0) = -200%
        DATA_2.inputValue(1) = 1370%
        DATA_2.inputValue(2) = -200%
        DATA_2.inputValue(3) = 1370%
        DATA_2.inputInt(0) = 0%
        DATA_2.inputInt(1) = 1%
        DATA_2.inputInt(2) = 4%
        DATA_2.inputInt(3) = 4%
        '-outputs
        DATA_2.outAnaValue(0) = 0%
        DATA_2.outAnaValue(1) = 100%
        DATA_2.outAnaValue(2) = 21.5
        DATA_2.outAnaValue(3) = 0%
        DATA_2.outAnaValue(4) = 4%
        DATA_2.outAnaValue(5) = 20%
        DATA_2.outAnaValue(6) = 100000%
        DATA_2.outAnaValue(7) = 0%
        DATA_2.outAnaInt(0) = 0%
        DATA_2.outAnaInt(1) = 1%
        DATA_2.outAnaInt(2) = 1%
        DATA_2.outAnaInt(3) = 0%
        DATA_2.outAnaInt(4) = 0%
        DATA_2.outAnaInt(5) = 0%
        DATA_2.outAnaInt(6) = 0%
        DATA_2.outAnaInt(7) = 0%

        For n As Byte = 0 To 7
            DATA_2.outTripValue(n) = 0%
        Next n

        For n As Byte = 0 To 7
            DATA_2.outTripInt(n) = 0%
        Next n

        For n As Byte = 0 To 7
            DATA_2.mathValue(n) = 0%
        Next n
        DATA_2.mathValue(4) = 10%

        For n As Byte = 0 To 7
            DATA_2.expansionValue(n) = 0%
        Next n

        DATA_2.expansionValue(0) = 0%
        DATA_2.expansionValue(1) = 0%
        DATA_2.expansionValue(2) = -200%
        DATA_2.expansionValue(3) = 1370%
        DATA_2.expansionValue(4) = -200%
        DATA_2.expansionValue(5) = 1370%
        DATA_2.expansionValue(6) = 0%

        DATA_2.expantionInt(0) = 1
        DATA_2.expantionInt(1) = 0
        DATA_2.expantionInt(2) = 0
        DATA_2.expantionInt(3) = 0
        DATA_2.expantionInt(4) = 0
        DATA_2.expantionInt(5) = 0
        DATA_2.expantionInt(6) = 0
        DATA_2.expantionInt(7) = 0

        Call ConfigToEditor(2)
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Same steps as mV_CAL_1 on DATA_1, except outAnaValue(3) and outAnaInt(2) are 0 and
    ''' expantionInt(0) is 2.
    ''' </summary>
    Public Sub SW_CAL_1()
        loading = True
        '--inputReadings--
        DATA_1.inputLin(0) = -10000%
        DATA_1.inputLin(1) = -10000%
        DATA_1.inputLin(2) = 0%
        DATA_1.inputLin(3) = 0%
        DATA_1.inputLin(4) = 100%
        DATA_1.inputLin(5) = 100%
        DATA_1.inputLin(6) = 10000%
        DATA_1.inputLin(7) = 10000%
        For n As Byte = 8 To 43
            DATA_1.inputLin(n) = 0%
        Next n
        DATA_1.inputString = "VALNOTRA1720"
        DATA_1.tag_number = "Channel 1"
        DATA_1.unitsString = "**"
        DATA_1.inputValue(0) = -10000%
        DATA_1.inputValue(1) = 10000%
        DATA_1.inputValue(2) = -10000%
        DATA_1.inputValue(3) = 10000%
        DATA_1.inputInt(0) = 0%
        DATA_1.inputInt(1) = 0%
        DATA_1.inputInt(2) = 4%
        DATA_1.inputInt(3) = 0%

        DATA_1.outAnaValue(0) = 0%
        DATA_1.outAnaValue(1) = 100%
        DATA_1.outAnaValue(2) = 21.5
        DATA_1.outAnaValue(3) = 0%
        DATA_1.outAnaValue(4) = 4%
        DATA_1.outAnaValue(5) = 20%
        DATA_1.outAnaValue(6) = 100000%
        DATA_1.outAnaValue(7) = 0%
        DATA_1.outAnaInt(0) = 0%
        DATA_1.outAnaInt(1) = 0%
        DATA_1.outAnaInt(2) = 0%
        DATA_1.outAnaInt(3) = 0%
        DATA_1.outAnaInt(4) = 0%
        DATA_1.outAnaInt(5) = 0%
        DATA_1.outAnaInt(6) = 0%
        DATA_1.outAnaInt(7) = 0%

        For n As Byte = 0 To 7
            DATA_1.outTripValue(n) = 0%
        Next n

        For n As Byte = 0 To 7
            DATA_1.outTripInt(n) = 0%
        Next n

        For n As Byte = 0 To 7
            DATA_1.mathValue(n) = 0%
        Next n
        DATA_1.mathValue(4) = 10%

        For n As Byte = 0 To 7
            DATA_1.expansionValue(n) = 0%
        Next n

        DATA_1.expansionValue(0) = 0%
        DATA_1.expansionValue(1) = 0%
        DATA_1.expansionValue(2) = -10000%
        DATA_1.expansionValue(3) = 10000%
        DATA_1.expansionValue(4) = -10000%
        DATA_1.expansionValue(5) = 10000%
        DATA_1.expansionValue(6) = 0%

        ' The value 2 here is what separates this preset from mV_CAL_1 in the expansion block.
        DATA_1.expantionInt(0) = 2
        DATA_1.expantionInt(1) = 0
        DATA_1.expantionInt(2) = 0
        DATA_1.expantionInt(3) = 0
        DATA_1.expantionInt(4) = 0
        DATA_1.expantionInt(5) = 0
        DATA_1.expantionInt(6) = 0
        DATA_1.expantionInt(7) = 0
        loading = False
        Call ConfigToEditor(1)
        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Same layout as mV_CAL_2 on DATA_2, with the span changed to -15 to 115 and expantionInt(0)
    ''' set to 2.
    ''' </summary>
    Public Sub SW_CAL_2()

        '--inputReadings--
        DATA_2.inputLin(0) = -15%
        DATA_2.inputLin(1) = -15%
        DATA_2.inputLin(2) = 0%
        DATA_2.inputLin(3) = 0%
        DATA_2.inputLin(4) = 100%
        DATA_2.inputLin(5) = 100%
        ' 115 and -15 also appear in inputValue and expansionValue, so all of them must move
        ' together.
        DATA_2.inputLin(6) = 115%
        DATA_2.inputLin(7) = 115%

        For n As Byte = 8 To 43
            DATA_2.inputLin(n) = 0%
        Next n

        DATA_2.inputString = "VALNOTRA1720"
        DATA_2.tag_number = "Channel 2"
        DATA_2.unitsString = "**"
        DATA_2.inputValue(0) = -15%
        DATA_2.inputValue(1) = 115%
        DATA_2.inputValue(2) = -15%
        DATA_2.inputValue(3) = 115%
        DATA_2.inputInt(0) = 0%
        DATA_2.inputInt(1) = 1%
        DATA_2.inputInt(2) = 4%
        DATA_2.inputInt(3) = 4%
        '-outputs
        DATA_2.outAnaValue(0) = 0%
        DATA_2.outAnaValue(1) = 100%
        DATA_2.outAnaValue(2) = 21.5
        DATA_2.outAnaValue(3) = 0%
        DATA_2.outAnaValue(4) = 4%
        DATA_2.outAnaValue(5) = 20%
        DATA_2.outAnaValue(6) = 100000%
        DATA_2.outAnaValue(7) = 0%
        DATA_2.outAnaInt(0) = 0%
        DATA_2.outAnaInt(1) = 1%
        DATA_2.outAnaInt(2) = 1%
        DATA_2.outAnaInt(3) = 0%
        DATA_2.outAnaInt(4) = 0%
        DATA_2.outAnaInt(5) = 0%
        DATA_2.outAnaInt(6) = 0%
        DATA_2.outAnaInt(7) = 0%

        For n As Byte = 0 To 7
            DATA_2.outTripValue(n) = 0%
        Next n

        For n As Byte = 0 To 7
            DATA_2.outTripInt(n) = 0%
        Next n

        For n As Byte = 0 To 7
            DATA_2.mathValue(n) = 0%
        Next n
        DATA_2.mathValue(4) = 10%

        For n As Byte = 0 To 7
            DATA_2.expansionValue(n) = 0%
        Next n

        DATA_2.expansionValue(0) = 0%
        DATA_2.expansionValue(1) = 0%
        DATA_2.expansionValue(2) = -15%
        DATA_2.expansionValue(3) = 115%
        DATA_2.expansionValue(4) = -15%
        DATA_2.expansionValue(5) = 115%
        DATA_2.expansionValue(6) = 0%

        DATA_2.expantionInt(0) = 2
        DATA_2.expantionInt(1) = 0
        DATA_2.expantionInt(2) = 0
        DATA_2.expantionInt(3) = 0
        DATA_2.expantionInt(4) = 0
        DATA_2.expantionInt(5) = 0
        DATA_2.expantionInt(6) = 0
        DATA_2.expantionInt(7) = 0

        Call ConfigToEditor(2)
        ToolStripWarning.Visible = True
    End Sub
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        ' A click while USB_Busy is already True does nothing. Otherwise the flag stays set for
        ' the whole read_data call and is cleared once it returns.
        If Not USB_Busy Then
            USB_Busy = True
            initiliseUsbTimeout()
            ' BLOCK_ADDRESS is shared state, so each handler sets it right before its own
            ' transfer: 2 for this read, 0 for the preset and calibration writes.
            BLOCK_ADDRESS = 2
            read_data(1, 0, 2, 0, 128, VendorID, ProductID)
            USB_Busy = False

        Else

        End If

    End Sub

    Private Sub ButtonPreset20mAOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset20mAOut.Click
        ' All eight calibration buttons are hidden first, so after this handler only
        ' ButtonCal20mA_1 is clickable. That ties the next calibration write to the preset just
        ' sent.
        ButtonCal0_5mA_1.Visible = False
        ButtonCal0_5mA_2.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal10_0V_2.Visible = False
        ButtonCal20mA_1.Visible = False
        ButtonCal20mA_2.Visible = False
        ButtonCal10mA_1.Visible = False
        ButtonCal10mA_2.Visible = False
        ' USB_Timeout is called before USB_Busy is set. The busy flag is held only around
        ' write_preset and cleared as soon as it returns.
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        ' The first argument selects channel 1. The channel 2 handlers pass 2 with the same 16063
        ' value.
        write_preset(1, 16063%, VendorID, ProductID)
        USB_Busy = False
        ButtonCal20mA_1.Visible = True
    End Sub
    ''' <summary>
    ''' The call sequence and the write_preset(1, 16063) call match the 20 mA handler; the only
    ''' difference is that ButtonCal10_0V_1 is revealed instead.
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
        write_preset(1, 16063%, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10_0V_1.Visible = True
    End Sub
    ''' <summary>
    ''' Same steps as the channel 1 preset, but for channel 2; only ButtonCal20mA_2 is left visible.
    ''' </summary>
    Private Sub ButtonPresSet20mAOutCh2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPresSet20mAOutCh2.Click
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
        write_preset(2, 16063%, VendorID, ProductID)
        USB_Busy = False
        ButtonCal20mA_2.Visible = True
    End Sub

    ''' <summary>
    ''' Channel 2 counterpart of the 10 V preset; only ButtonCal10_0V_2 is left visible.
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
        write_preset(2, 16063%, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10_0V_2.Visible = True
    End Sub
    Private Sub ButtonCal20mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA_1.Click
        Dim inputdata As Single
        ' An empty box gets the nominal 20.000 and a message; it is written only when the button is
        ' clicked again.
        If txtCalSample_1.Text = vbNullString Then
            txtCalSample_1.Text = "20.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        ' This converts the text to Single with the current culture. Text that is not a number
        ' is refused here, before any range check or USB write.
        If Not Single.TryParse(txtCalSample_1.Text, inputdata) Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        ' The accepted range is 19.5 to 20.5 inclusive, because the tests are strict. For example,
        ' 20.5 passes and 20.6 is refused.
        If (inputdata > 20.5) Or (inputdata < 19.5) Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        ' The second argument is 2 for the current readings and 3 for the 10 V readings, on either
        ' channel.
        write_cal(1, 2, inputdata, VendorID, ProductID)
        USB_Busy = False
        ' Hiding the button and clearing the box means another calibration needs a new preset
        ' click first.
        ButtonCal20mA_1.Visible = False
        txtCalSample_1.Text = ""
    End Sub

    Private Sub ButtonCal10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_1.Click
        Dim inputdata As Single
        ' An empty box gets the nominal "10.000" and the handler exits. The user must click again
        ' to send it.
        If txtCalSample_1.Text = vbNullString Then
            txtCalSample_1.Text = "10.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        ' Non-numeric text becomes 0, which fails the 9.7 lower bound, so it gets the same
        ' out-of-range message. Numeric text is converted implicitly from String to Single, using
        ' the current culture.
        If IsNumeric(txtCalSample_1.Text) Then inputdata = txtCalSample_1.Text Else inputdata = 0
        ' The accepted range is 9.7 to 10.3 inclusive. For example, 10.25 is sent and 10.31 is
        ' refused.
        If (inputdata > 10.3) Or (inputdata < 9.7) Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_cal(1, 3, inputdata, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10_0V_1.Visible = False
        txtCalSample_1.Text = ""
    End Sub

    Private Sub ButtonCal20mA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20mA_2.Click
        Dim inputdata As Single
        If txtCalSample_2.Text = vbNullString Then
            txtCalSample_2.Text = "20.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        ' As in the 10 V handler, text that is not a number becomes 0 and is then refused by the
        ' range test.
        If IsNumeric(txtCalSample_2.Text) Then inputdata = txtCalSample_2.Text Else inputdata = 0
        ' The channel 2 current window is 19.4 to 20.3, narrower at the top than channel 1's 19.5
        ' to 20.5. For example, 20.4 is accepted on channel 1 but refused here.
        If (inputdata > 20.3) Or (inputdata < 19.4) Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_cal(2, 2, inputdata, VendorID, ProductID)
        USB_Busy = False
        ButtonCal20mA_2.Visible = False
        txtCalSample_2.Text = ""
    End Sub
    Private Sub ButtonCal10_0V_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_2.Click
        Dim inputdata As Single
        If txtCalSample_2.Text = vbNullString Then
            txtCalSample_2.Text = "10.000"
            MessageBox.Show("Please ensure you enter a value into the text box, default has been set")
            Exit Sub
        End If
        ' The same numeric fallback to 0 as above, followed by the same 9.7 to 10.3 window as
        ' channel 1.
        If IsNumeric(txtCalSample_2.Text) Then inputdata = txtCalSample_2.Text Else inputdata = 0
        If (inputdata > 10.3) Or (inputdata < 9.7) Then
            MessageBox.Show(" value out of range, Please re-enter")
            Exit Sub
        End If

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        write_cal(2, 3, inputdata, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10_0V_2.Visible = False
        txtCalSample_2.Text = ""
    End Sub
    ''' <summary>
    ''' Only channel 1 selects the CAL_1 branch; any other value, such as 0 or 3, fills the channel
    ''' 2 boxes from CAL_2. Each value is shown with three decimals, so 19.5 appears as "19.500",
    ''' using the current culture's decimal separator.
    ''' </summary>
    Public Sub calToEditor(ByVal channel As Byte)

        If channel = 1 Then
            txt100RCal_1.Text = Format(CAL_1.CalValue(0), "0.000")
            ' The box-to-index mapping is not in index order: CalValue(3) feeds the 200 mV box and
            ' CalValue(1) feeds the 500R box.
            txt200mVCal_1.Text = Format(CAL_1.CalValue(3), "0.000")
            txt500RCal_1.Text = Format(CAL_1.CalValue(1), "0.000")
            txt0mVCal_1.Text = Format(CAL_1.CalValue(2), "0.000")

            ' Only expCalvalue indices 2, 4, 6 and 15 are displayed, so expCalvalue must hold at
            ' least 16 elements.
            TxtCalData_0_5mA_1.Text = Format(CAL_1.expCalvalue(2), "0.000")
            TxtCalData_10mA_1.Text = Format(CAL_1.expCalvalue(4), "0.000")
            TxtCalData_19_5mA_1.Text = Format(CAL_1.expCalvalue(6), "0.000")
            TxtCalData_10_0V_1.Text = Format(CAL_1.expCalvalue(15), "0.000")

            ' CalValue(4) and CalValue(5) fill the two SW boxes for channel 1.
            txt_SW_0.Text = Format(CAL_1.CalValue(4), "0.000")
            txt_SW_0.Text = Format(CAL_1.CalValue(4), "0.000")
            txtSW_100.Text = Format(CAL_1.CalValue(5), "0.000")
        Else

            txt100RCal_2.Text = Format(CAL_2.CalValue(0), "0.000")
            txt200mVCalData_2.Text = Format(CAL_2.CalValue(3), "0.000")
            txt500RCalData_2.Text = Format(CAL_2.CalValue(1), "0.000")
            txt0mVCalData_2.Text = Format(CAL_2.CalValue(2), "0.000")

            TxtCalData_0_5mA_2.Text = Format(CAL_2.expCalvalue(2), "0.000")
            TxtCalData_10mA_2.Text = Format(CAL_2.expCalvalue(4), "0.000")
            TxtCalData_19_5mA_2.Text = Format(CAL_2.expCalvalue(6), "0.000")
            TxtCalData_10_0V_2.Text = Format(CAL_2.expCalvalue(15), "0.000")

            ' Channel 2 reads its SW values from the same CalValue indices 4 and 5, but from
            ' CAL_2.
            txtSW2_0.Text = Format(CAL_2.CalValue(4), "0.000")
            txtSW2_100.Text = Format(CAL_2.CalValue(5), "0.000")
        End If
    End Sub
End Class
