' Manages a form that configures and monitors a USB device over an FTDI port. It loads defaults
' into the editor, polls for the device, reads and writes the device configuration, and reads live
' process values. Timer1 drives a poll that enables the read, write and process buttons only while
' the device named DIN_BRG answers. Each device action turns Timer1 off first and then turns it
' back on. Configuration passes through the shared TX_CONFIG structure: before a write the editor
' is copied into it, and a device read fills it before it is copied into the editor. A close by
' the user hides the form and shows its caller instead of disposing it.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Public Class VALNOTRA1600B
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs only when a close is not cancelled, which means any close reason other than a user
    ''' close. Both timers stop before the port is closed.
    ''' </summary>
    Private Sub VALNOTRA1600B_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Call USB_FTDI.Close_Port()
    End Sub
    Private Sub VALNOTRA1600B_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Only a user close is turned into a hide. Closes for other reasons, such as application
        ' exit or system shutdown, go ahead and reach FormClosed.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling the close keeps the form object and its controls alive, so the form can be
        ' shown again later.
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Call USB_FTDI.Close_Port()
        Me.Hide()

        'enables calling program to be shown 
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' The caller is cleared after it is shown, so a later close shows nothing unless
        ' CallingForm is set again.
        CallingForm = Nothing
    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order: title and tooltips, hidden device-only controls, the
    ''' blank update state, then the default configuration and the grid.
    ''' </summary>
    Private Sub VALNOTRA1600B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = VALNOTRA1600B_MODEL & " " & VALNOTRA1600B_TITLE

        Dim UnitToolTip As ToolTip = New ToolTip
        UnitToolTip.ShowAlways = True
        UnitToolTip.SetToolTip(Me.SensorModel, "Enter sensor model number- up to 8 characters")
        UnitToolTip.SetToolTip(Me.CalibationFactor, "Enter sensor sensitivity in mV/V")
        UnitToolTip.SetToolTip(Me.Filter, "Set Filter rate in seconds ")
        UnitToolTip.SetToolTip(Me.CalSample, "Click to sample input signal - option to enter this signal as selected calibration input point ")
        UnitToolTip.SetToolTip(Me.SensorBalance, "Enter sensor mV output at balance (offset) ")
        UnitToolTip.SetToolTip(Me.txtTagNumber1, "Enter tag Number (up to 12 characters)")
        UnitToolTip.SetToolTip(Me.cboRate, "Select the input sampling rate slow 10 readings per second, fast 80 readings per second ")
        UnitToolTip.SetToolTip(Me.Tare, "Select the tare process setpoint ")
        UnitToolTip.SetToolTip(Me.TareOffset, "Indicates the present tare offset")
        UnitToolTip.SetToolTip(Me.CmdCLRTare, "Click to reset on screen Tare values to zero, note write to device to rest device tare ")
        UnitToolTip.SetToolTip(Me.ButtonLock, "Select on to lock front panel config buttons")
        UnitToolTip.SetToolTip(Me.TareLock, "Select on to lock remote Tare function")
        UnitToolTip.SetToolTip(Me.ProcessUnits, "Enter process units - up to 4 characters")
        UnitToolTip.SetToolTip(Me.NumberCalPoint, "Select the required number of calibration points - note all calibration points will be set to 0.0")
        UnitToolTip.SetToolTip(Me.ProcessOutLow, "Select or enter the low scale process output value")
        UnitToolTip.SetToolTip(Me.ProcessOutHigh, "Select or enter the high scale process output value")
        UnitToolTip.SetToolTip(Me.cmdCal4mA, "Configure Low scale process output against live input signal")
        UnitToolTip.SetToolTip(Me.cmdCal20mA, "Configure high scale process output against live input signal")
        UnitToolTip.SetToolTip(Me.RadButtOut1mA, "Select mA output signal- full range (0 to 20) mA")
        UnitToolTip.SetToolTip(Me.RadButtOut1Volts, "Select V output signal- full range (0 to 10) V")
        UnitToolTip.SetToolTip(Me.RadButtOut1BipolarVolts, "Select ±V output signal- full range (-10 to 10) V")
        UnitToolTip.SetToolTip(Me.SignalOutLow, "Select or enter low scale output signal")
        UnitToolTip.SetToolTip(Me.SignalOutHigh, "Select or enter high scale output signal")
        UnitToolTip.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        UnitToolTip.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        UnitToolTip.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        ScanRate.Value = 1


        If HELP_ON Then
            Help.Visible = True

        Else
            Help.Visible = False

        End If

        ' loading is held True only across clr_update and Set_Update. It is cleared before
        ' DefaultToEditor fills the editor.
        loading = True
        Cursor = Cursors.Default

        data.Visible = False
        ToolStripWarning.Visible = False
        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False

        ButtonScreen.BackColor = Color.LightGray


        ScanRate.Value = 1.0
        ToolStripButtonScan.Visible = False

        ' Timer1 is enabled here, but its first tick can only be handled after Load returns,
        ' because ticks are handled on the same UI thread.
        Timer1.Enabled = True

        ' Read and write stay disabled until a tick finds the device. They stay visible, so the
        ' toolbar shows them greyed out.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True


        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        ToolStripWarning.Visible = False

        lblSamplemV.Visible = False
        PanelCalInput.Visible = False
        PanelCalOutput.Visible = False
        cmdReadCal.Visible = False
        ButtonFactoryReset.Visible = False

        ExitCal.Visible = False
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        clr_update()

        input_units = "mV"
        TX_CONFIG.title = "Model ?"


        Set_Update()

        loading = False

        DefaultToEditor()
        Draw_X_Y_Grid1()
    End Sub
    ''' <summary>
    ''' Loads a fixed default configuration into TX_CONFIG and then copies it to the editor
    ''' controls. Any values previously read from a device are overwritten.
    ''' </summary>
    Public Sub DefaultToEditor()
        TX_CONFIG.fp(0) = -38.5
        TX_CONFIG.fp(1) = -385
        TX_CONFIG.fp(2) = 0

        TX_CONFIG.fp(3) = 0
        TX_CONFIG.fp(4) = 10
        TX_CONFIG.fp(5) = 100
        TX_CONFIG.fp(6) = 38.5
        TX_CONFIG.fp(7) = 385
        ' fp holds at least 44 entries. Indices 8 to 43 are zeroed, so only the first eight carry
        ' non-zero defaults.
        For i As Byte = 8 To 43
            TX_CONFIG.fp(i) = 0
        Next

        TX_CONFIG.title = "Model ?"
        TX_CONFIG.tag_number = ""
        TX_CONFIG.units = "PV"
        TX_CONFIG.config_input_float(0) = 0
        TX_CONFIG.config_input_float(1) = 2
        TX_CONFIG.config_input_float(2) = 0
        TX_CONFIG.config_input_float(3) = 0
        TX_CONFIG.config_input_byte(0) = 0
        TX_CONFIG.config_input_byte(1) = 0
        TX_CONFIG.config_input_byte(2) = 2
        TX_CONFIG.config_input_byte(3) = 6
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 0
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0
        TX_CONFIG.config_output_int(1) = 1
        TX_CONFIG.config_output_int(2) = 0
        TX_CONFIG.config_output_int(3) = 0
        write_TX_config_to_editor()
    End Sub

    ''' <summary>
    ''' Shows four of the PROCESS_1.processValue entries with three decimals, so 1.23456 becomes
    ''' 1.235. Index 2 is not shown here.
    ''' </summary>
    Private Sub ProcessToEditor()
        lblInSignal.Text = Format(PROCESS_1.processValue(1), "0.000")
        lbFilteredSignal.Text = Format(PROCESS_1.processValue(5), "0.000")
        lblPerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        lblOutSignal.Text = Format(PROCESS_1.processValue(4), "0.000")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim deviceStatus As Byte

        ' The timer is stopped while polling, so the next tick cannot overlap this one. It is
        ' restarted after both branches.
        Timer1.Enabled = False

        ' The status is compared against FT_OK. Any other status is treated as no device.
        deviceStatus = USB_FTDI.IsDeviceConnected("DIN_BRG")

        If deviceStatus = FT_ERRORS.FT_OK Then

            dserial = ("DIN_BRG")
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True


            ' connection moves from 0 to 1 on the first tick that finds the device, so the SYNC
            ' DEVICE prompt is set once per connection. It resets to 0 only when a tick loses the
            ' device.
            If connection = 0 Then
                ToolStripWarning.Text = "SYNC DEVICE"
                connection = 1
                ToolStripWarning.Visible = True

            End If

            data.Visible = True
            ' This sleep blocks the UI thread for 200 ms on every tick while a device is present.
            Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            CalSample.Visible = True


        Else

            ' Each tick that finds no device clears the display, hides the process and scan
            ' actions, and closes the port.
            dserial = "NO_DEVICE"
            clr_update()
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False

            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            connection = 0
            ToolStripWarning.Visible = True
            data.Visible = False
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False

            CalSample.Visible = False
            USB_FTDI.Close_Port()
        End If

        Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG and then into the editor. The process read
    ''' button also calls this handler before it reads live values.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ' Moving focus to the tag box takes focus off whichever control was being edited, which
        ' raises that control's leave and validation events before the read.
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        ' Timer1 is already off, so no poll tick can run during this DoEvents, which lets the form
        ' repaint before the blocking read.
        Windows.Forms.Application.DoEvents()
        Cursor = Cursors.WaitCursor

        On Error GoTo errorhandler
        clear_process_data()
        ' A runtime error or a non-OK status in the read returns True, and the editor is not loaded.
        If read_device_into_TX_CONFIG() = True Then

        Else
            ' A True result from write_TX_config_to_editor is treated as a failure and goes to the
            ' same handler as a failed read.
            If write_TX_config_to_editor() Then
                GoTo errorhandler
            End If
            Cursor = Cursors.Default
            Timer1.Enabled = True
            clr_update()


            Exit Sub
        End If
' Reached by a runtime error, a failed read or a failed editor load. Each path restores the timer
' and cursor and clears the update state.
errorhandler:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        clr_update()
    End Sub

    ''' <summary>
    ''' Copies the editor into TX_CONFIG, checks that the mV data ascend, then copies the editor
    ''' again and sends TX_CONFIG to the device.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Windows.Forms.Application.DoEvents()
        Cursor = Cursors.WaitCursor


        ' A True result here is taken as a failure: the timer is restarted, nothing is sent, and
        ' the cursor is reset after the End If.
        If write_editor_into_TX_config() Then
            Timer1.Enabled = True


        Else

            ' A result of 0 rejects the write before anything is sent, and the user is asked for
            ' ascending mV values.
            If Check_data_acsends() = 0 Then
                Cursor = Cursors.Default
                Timer1.Enabled = True
                MessageBox.Show("Enter mV data in acsending order")
                Exit Sub
            End If

            Timer1.Enabled = False
            Cursor = Cursors.WaitCursor


            On Error GoTo errorhandler
            clear_process_data()
            ' After clear_process_data, the editor is copied into TX_CONFIG a second time. A True
            ' result here falls through to the error handler.
            If write_editor_into_TX_config() = True Then

            Else
                If write_TX_config_to_device() = True Then
                    GoTo errorhandler
                Else
                    Timer1.Enabled = True
                    Cursor = Cursors.Default
                    clr_update()
                    MessageBox.Show("Configuration Successfully Sent To Device")
                    Exit Sub
                End If

            End If
' This label sits inside the Else block. It is reached by a runtime error raised after the On
' Error statement, a failed second copy or a failed device write. It calls Set_Update rather than
' clr_update.
errorhandler:
            MsgBox("error loading data")
            Cursor = Cursors.Default
            Timer1.Enabled = True
            Set_Update()

        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the configuration through the read button handler, then reads channel 1 process
    ''' values into MY_PROCESS_DATA. The values are shown in the labels, and the same text is copied
    ''' into Data_1 to Data_5.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click


        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor
        On Error GoTo L0

        ToolStripButtonRead_Click(1, Nothing)

        Select Case Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
            Case FT_ERRORS.FT_OK


                ' An input value above 38 or below -38 replaces every shown and stored value with
                ' Error. Exactly 38 still shows as a number, 38.000.
                If (MY_PROCESS_DATA.PROCESS_DATA(1) > 38) Or (MY_PROCESS_DATA.PROCESS_DATA(1) < -38) Then
                    lblInSignal.Text = "Error"
                    Data_1 = "Error"
                    lblProcess.Text = "Error"
                    Data_3 = "Error"
                    lbFilteredSignal.Text = "Error"
                    Data_2 = "Error"
                    lblOutSignal.Text = "Error"
                    Data_4 = "Error"

                    lblPerOut.Text = "Error"
                    Data_5 = "Error"
                Else
                    ' Index 1 feeds the input label and Data_1, index 5 the filtered label and
                    ' Data_2, index 2 the process label and Data_3, and index 4 the output label
                    ' and Data_4. The format ####0.000 shows 12.34567 as 12.346 and 0.5 as 0.500.
                    lblInSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblProcess.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                    Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
                    lbFilteredSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    lblOutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                    ' Percent output keeps two decimals, so 45.678 becomes 45.68.
                    lblPerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                End If

                ' Data_6 to Data_8 are emptied on every FT_OK read, whether the values are numbers
                ' or Error.
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                Timer1.Enabled = True
                Cursor = Cursors.Default
                Exit Sub

            ' Any status other than FT_OK leaves the labels unchanged and falls through to L0,
            ' which restores the timer and cursor.
            Case Else
        End Select

L0:     Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills TX_CONFIG from the device with Command_READ_CONFIG. It returns False on success and
    ''' True after a non-OK status or a runtime error. Each failure shows a message and closes the
    ''' port.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean


        On Error GoTo L0
        Select Case Command_READ_CONFIG(dserial, TX_CONFIG, 1)


            Case FT_ERRORS.FT_OK

            Case Else
                On Error GoTo L0
                MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
                read_device_into_TX_CONFIG = True
                ' The port is closed on a failed read.
                Call USB_FTDI.Close_Port()
                Exit Function

        End Select



        ' Exit Function keeps the success path from running into L0, so the result stays at the
        ' Boolean default, False.
        Exit Function
L0:     MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()

        read_device_into_TX_CONFIG = True

    End Function



End Class
