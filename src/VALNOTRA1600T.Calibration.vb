' Runs the device's calibration from the form. Output calibration takes two steps: a preset button
' sends a fixed value to output 1 and reveals its matching Cal button, and that button checks the
' measured value typed into txtCalSample_1 against a window before writing it to a fixed address.
' Input self-calibration first loads a resistance or millivolt process setup into TX_CONFIG,
' copies it to the editor and runs the write handler; each point button then asks the device to
' self-calibrate one indexed point. cmdReadCal reads back the stored input and output calibration
' arrays, and the remaining handlers change toolbar images on hover. Handlers that talk to the
' device pause Timer1, show a wait cursor and restore both on each exit path, and On Error sends
' runtime errors to a message box.
Imports FTD2XX_NET
Imports System.Math
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Partial Public Class VALNOTRA1600T
    Inherits System.Windows.Forms.Form
#Region "calibrate Interface"
    ''' <summary>
    ''' Step one of the 19.5 mA output calibration. It sends a fixed preset value to output 1, and
    ''' only when the device answers FT_OK does it show ButtonCal19_5mA_1 so the measured value can
    ''' be entered. The sample box is cleared first, so the entry has to be typed after this preset.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo Err_Renamed
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim calib_increase As Single
        Dim ft As FT_ERRORS
        calib_increase = 58768.0F
        ft = Command_PRESET_ADDRESS_OUTPUT(dserial, calib_increase, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal19_5mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
Err_Renamed:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same preset pattern as the 19.5 mA handler, with its own preset value; on success it reveals
    ''' ButtonCal0_0V_1.
    ''' </summary>
    Private Sub ButtonPreset0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_0V_1.Click
        On Error GoTo Err_Renamed
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim calib_increase As Single
        Dim ft As FT_ERRORS
        calib_increase = 32768.0F
        ft = Command_PRESET_ADDRESS_OUTPUT(dserial, calib_increase, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal0_0V_1.Visible = True
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
Err_Renamed:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same preset pattern again, revealing ButtonCal10_0V_1 when the device answers FT_OK.
    ''' </summary>
    Private Sub ButtonPreset10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset10_0V_1.Click
        On Error GoTo Err_Renamed
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim calib_increase As Single
        calib_increase = 63983.0F
        Dim ft As FT_ERRORS
        ft = Command_PRESET_ADDRESS_OUTPUT(dserial, calib_increase, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal10_0V_1.Visible = True
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
Err_Renamed:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads channel 1 calibration into CALIB and shows it. IN_CAL_DATA slots 0 to 5 go to the 50R,
    ''' 500R, 2000R, 10000R, 200mV and 0mV boxes. OUT_CAL_DATA slots 0 to 3 go to the 0.5 mA, 19.5
    ''' mA, 0 V and 10 V boxes.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ft = Command_READ_CHANNEL_CAL(dserial, CALIB, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' Each value is shown with three decimals, so 19.4873 becomes 19.487. The different
            ' counts of leading # marks do not change the text produced.
            textCal50R.Text = Format$(CALIB.IN_CAL_DATA(0), "###0.000")
            textCal500R.Text = Format$(CALIB.IN_CAL_DATA(1), "###0.000")
            textCal2000R.Text = Format$(CALIB.IN_CAL_DATA(2), "###0.000")
            textCal10000R.Text = Format$(CALIB.IN_CAL_DATA(3), "###0.000")
            textCal200mV.Text = Format$(CALIB.IN_CAL_DATA(4), "###0.000")
            txtCal0mV.Text = Format$(CALIB.IN_CAL_DATA(5), "##0.000")

            TxtCalData_0_5mA_1.Text = Format$(CALIB.OUT_CAL_DATA(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format$(CALIB.OUT_CAL_DATA(1), "##0.000")
            TxtCalData_0_0V_1.Text = Format$(CALIB.OUT_CAL_DATA(2), "###0.000")
            TxtCalData_10_0V_1.Text = Format$(CALIB.OUT_CAL_DATA(3), "##0.000")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
Err_Renamed:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Restores the default setup. DefaultToEditor and clear_process_data prepare the editor,
    ''' write_editor_into_TX_config copies it into TX_CONFIG, and write_TX_config_to_device is
    ''' called only if that copy reports no error. Both write helpers signal failure by returning
    ''' True.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        DefaultToEditor()
        Cursor = Cursors.WaitCursor
        On Error GoTo Err_Renamed
        clear_process_data()
        Cursor = Cursors.WaitCursor
        Cursor = Cursors.WaitCursor
        Dim write_error As Boolean

        'Change here we write the text box back to the editor record
        write_error = write_editor_into_TX_config()
        ' A True result here has an empty branch, so control falls past End If into Err_Renamed
        ' and the device is not written.
        If write_error = True Then
        Else 'if transfer editor to process is OK then we do the write
            write_error = write_TX_config_to_device()
            If write_error = True Then
                GoTo Err_Renamed
            End If

            Timer1.Enabled = True
            Cursor = Cursors.Default
            ' The success path calls clr_update, while the error path below calls Set_Update
            ' instead.
            clr_update()
            Exit Sub
        End If

Err_Renamed:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Step two for the 0.5 mA point. The value measured at the output is typed into txtCalSample_1
    ''' and must lie between 0.2 and 0.8 inclusive; 0.19, for example, is rejected and the buttons
    ''' are left as they are. An accepted value is written to address 34 of output 1.
    ''' </summary>
    Private Sub ButtonCal0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_5mA_1.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' An empty or non-numeric entry makes CDbl throw, which lands in Err_Renamed and shows
        ' "Exit Cal". The same happens if a Cal button is pressed straight after its preset,
        ' because the preset clears the box.
        If CDbl(txtCalSample_1.Text) < 0.2 Or CDbl(txtCalSample_1.Text) > 0.8 Then
            MsgBox("Cal 0.5mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Output calibration addresses step by 4 in OUT_CAL_DATA order, following 34 + 4 × slot:
        ' 0.5 mA is slot 0 at 34, 19.5 mA is 38, 0 V is 42 and 10 V is 46.
        ft = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 34, 1)
        ' A failed write only shows a message. All four Cal buttons are hidden afterwards either
        ' way, so a point must be restarted from its preset button.
        If ft <> FT_ERRORS.FT_OK Then MsgBox("cal 0.5 mA did not work")
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        txtCalSample_1.Text = ""
        Exit Sub

Err_Renamed:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub


    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The window is 18.8 to 20.0 inclusive: 19.46 passes and 20.01 is rejected.
        If CDbl(txtCalSample_1.Text) < 18.8 Or CDbl(txtCalSample_1.Text) > 20.0 Then
            MsgBox("Cal 19.5 mA out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ft = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 38, 1)
        If ft <> FT_ERRORS.FT_OK Then MsgBox("cal 19.5 mA did not work")
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    Private Sub ButtonCal0_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0_0V_1.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The window runs from -0.08 to 0.8, so a small negative reading is accepted.
        If CDbl(txtCalSample_1.Text) < -0.08 Or CDbl(txtCalSample_1.Text) > 0.8 Then
            MsgBox("Cal 0.0 V out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ft = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 42, 1)
        If ft <> FT_ERRORS.FT_OK Then MsgBox("cal 0.0 V did not work")
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonCal10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_1.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The window is 9.0 to 11.0 inclusive; anything outside leaves the buttons visible for
        ' another try.
        If CDbl(txtCalSample_1.Text) < 9.0 Or CDbl(txtCalSample_1.Text) > 11.0 Then
            MsgBox("Cal 10.0 V out of range please check ")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        ft = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 46, 1)
        If ft <> FT_ERRORS.FT_OK Then MsgBox("cal 10.0 V did not work")
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
#End Region
#Region "self cal self calibration"
    ''' <summary>
    ''' Prepares a resistance self-cal session. It shows the four resistance point buttons, hides
    ''' the mV ones, and widens the up/down limits to ±1,000,000. When not loading, it also builds a
    ''' 10 to 10000 ohm process setup in TX_CONFIG. It then copies TX_CONFIG to the editor, calls
    ''' Set_Update, and invokes ToolStripButtonWrite_Click directly with 1 as the sender.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click
        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        input_units = "ohms"
        TX_CONFIG.title = ""
        LBLtITLE.Text = ""
        TX_CONFIG.tag_number = "Resistance Cal"
        input_units = "ohms"
        ' These limits are applied whether or not loading is set.
        min_process = -1000000
        max_process = 1000000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' While loading is True, only the buttons, labels, units and limits change; TX_CONFIG's
        ' ranges and fp table are left as they are.
        If loading = False Then
            Mode = "PROCESS"
            TX_CONFIG.config_input_byte(0) = Ranges.RTD_10
            TX_CONFIG.config_input_byte(3) = Ranges.RES_10000
            TX_CONFIG.title = "Resistance"
            TX_CONFIG.config_input_float(0) = 10L
            TX_CONFIG.config_input_float(1) = 10000L
            TX_CONFIG.config_input_byte(3) = Ranges.RES_10000
            txtSignalRangeLow.Text = CStr(10#)
            txtSignalRangeHigh.Text = CStr(10000#)
            input_units = "ohms"
            ' Slots 2 and 3 get -0.5 and 10500, a wider span than the 10 to 10000 signal range
            ' held in slots 0 and 1.
            TX_CONFIG.config_input_float(2) = -0.5
            TX_CONFIG.config_input_float(3) = 10500L

            TX_CONFIG.title = "PROCESS"
            TX_CONFIG.units = "PV"
            in_min = -0.1
            in_max = 10050L
            ' fp(0) to fp(3) hold 10, 10, 10000 and 10000. Slots 4 to 43 are zeroed, so no entry
            ' from an earlier setup survives past the first four.
            TX_CONFIG.fp(0) = 10L
            TX_CONFIG.fp(1) = 10L
            TX_CONFIG.fp(2) = 10000L
            TX_CONFIG.fp(3) = 10000L

            For i = 4 To 43
                TX_CONFIG.fp(i) = 0
            Next
        End If
        ' TX_CONFIG is finished before being copied to the editor, so the editor and the write
        ' handler called next both see the new setup.
        write_TX_config_to_editor()
        Set_Update()
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub


    ''' <summary>
    ''' Millivolt counterpart that shows only the 0 mV and 200 mV buttons and builds a -105 to 205
    ''' mV setup. Unlike the resistance handler, it sets config_input_float slots 2 and 3 (±210),
    ''' Mode and the title even while loading. When not loading, it also sets the output floats to 0
    ''' and 100.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        input_units = "mV"
        TX_CONFIG.title = ""
        LBLtITLE.Text = ""
        TX_CONFIG.tag_number = "mV Cal"
        min_process = -1000000
        max_process = 1000000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process


        TX_CONFIG.config_input_float(2) = -210L
        TX_CONFIG.config_input_float(3) = 210L

        Mode = "PROCESS"
        TX_CONFIG.title = "mV"
        input_units = "mV"
        LBLtITLE.Text = "mV"
        min_process = -1000000
        max_process = 1000000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        If loading = False Then
            TX_CONFIG.config_input_float(0) = -105L
            TX_CONFIG.config_input_float(1) = 205L
            TX_CONFIG.config_input_byte(3) = Ranges.MV_200
            ' The text box shows -100, while config_input_float(0) and in_min are -105.
            txtSignalRangeLow.Text = CStr(-100)
            txtSignalRangeHigh.Text = CStr(200#)
            in_min = -105L
            in_max = 205L

            TX_CONFIG.fp(0) = -105L
            TX_CONFIG.fp(1) = -105L
            TX_CONFIG.fp(2) = 205L
            TX_CONFIG.fp(3) = 205L

            For i = 4 To 43
                TX_CONFIG.fp(i) = 0
            Next

            TX_CONFIG.config_output_floats(0) = 0
            TX_CONFIG.config_output_floats(1) = 100
        End If

        write_TX_config_to_editor()
        Set_Update()
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub

    ''' <summary>
    ''' Asks the device to self-calibrate input point 0 on channel 1 after a 100 ms pause. The
    ''' button hides on FT_OK and stays visible on failure so it can be pressed again. Index 0
    ''' matches the IN_CAL_DATA slot that cmdReadCal shows in the 50R box.
    ''' </summary>
    Private Sub ButtonCal50R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ft = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50R did not work due to communication error")
            ButtonCal50R.Visible = True
        Else
            ButtonCal50R.Visible = False
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same pattern for input point 1, the IN_CAL_DATA slot shown in the 500R box.
    ''' </summary>
    Private Sub ButtonCal500R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ft = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same pattern for input point 2, the slot shown in the 2000R box.
    ''' </summary>
    Private Sub ButtonCal2000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ft = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same pattern for input point 3, the slot shown in the 10000R box.
    ''' </summary>
    Private Sub ButtonCal10000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ft = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The 0 mV button uses point 5 and the 200 mV button below uses point 4. This matches
    ''' IN_CAL_DATA slots 5 and 4 in cmdReadCal rather than the order of the handlers.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ft = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ButtonCal0mV.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonCal200mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal200mV.Click
        Dim ft As FT_ERRORS
        On Error GoTo Err_Renamed
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        ft = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If ft <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 200mV did not work due to communication error")
            ButtonCal200mV.Visible = True
        Else
            ButtonCal200mV.Visible = False
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

Err_Renamed:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub
#End Region
#Region "Menubar toolstrip icons when they are hovered over"
    ''' <summary>
    ''' The power button turns red while the pointer is over it and reverts on leave.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Each tick flips writeicon and swaps the image. With the 200 ms interval set on hover, the
    ''' arrow blinks on and off every 200 ms, a full cycle of 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not (writeicon)
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub


    ''' <summary>
    ''' Stops the blink and restores the plain image. writeicon is not reset, so the next hover
    ''' starts from whichever frame was due next.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Same blink scheme for the read button, driven by Timer3 and readicon.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not (readicon)
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Stops Timer3 and restores the plain read image; readicon keeps its last value.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Alternates the scan image between two frames on each Timer4 tick by flipping recordicon.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not (recordicon)
    End Sub

    ''' <summary>
    ''' Scan hover swaps the image directly, without a timer.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub


    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub


    ''' <summary>
    ''' The working-save button uses a text colour change instead of an image swap.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub


    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

#End Region

    ''' <summary>
    ''' Input codes of the self-cal setups: config_input_byte(0) 0 is process (not temperature)
    ''' mode; config_input_byte(3) 0 is the 10 to 10000 ohm range and 3 the 200 mV range.
    ''' </summary>
    Private Enum Ranges As Byte
        RTD_10 = 0
        RES_10000 = 0
        MV_200 = 3
    End Enum
End Class
