' Runs a factory calibration screen for a USB-connected transmitter. Timer1 polls repeatedly for a
' device named "USBCON" or "USBCON_KOS", stores the name found in the shared dserial, and shows
' the process-read controls only while one is present. Each button handler follows one pattern:
' stop Timer1, show the wait cursor, send one command through dserial, show the result or an error
' box, then restore the timer and cursor. Current-output calibration needs two steps in order: a
' preset button sends its preset command and reveals the matching cal button, and that cal button
' writes the value typed in txtCalSample into the device's calibration record. When the user
' closes the form it is hidden rather than disposed, and the calling form is shown again.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.Ports
Imports System.IO
Imports System.Xml.XPath

Public Class VALNOTRA203W

    ''' <summary>
    ''' Set True when a tick finds either device and False when none is found.
    ''' </summary>
    Private connection As Boolean
    Private preview As Boolean            ' flag to indicate file preview
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    Private my_units As String
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' Configuration record that DefaultToEditor fills with defaults and config_to_device sends to
    ''' the device.
    ''' </summary>
    Private CON As CONFIG_DATA

    ''' <summary>
    ''' Form shown again when this form is hidden by a user close; it is cleared afterwards.
    ''' </summary>
    Dim CallingForm As Object

    Private mlabel() As Windows.Forms.Label
    Private ConnectedTodevice As Boolean
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim max_process As Decimal
    Dim min_process As Decimal

    'v3.0.0.2
    Private readicon As Boolean


    ''' <summary>
    ''' Runs only for closes that FormClosing does not cancel. It stops polling and releases the
    ''' port.
    ''' </summary>
    Private Sub VALNOTRA206W_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Close_Port()
    End Sub

    Private Sub VALNOTRA206W_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling a user close keeps this instance alive so it can be shown again; other close
        ' reasons go ahead and reach FormClosed.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        ' Polling stops before the port closes, so a hidden form does not keep probing for the
        ' device.
        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        If IsNothing(CallingForm) = False Then
            CallingForm.Show()
        End If
        ' Clearing the reference means a later close will not show the caller a second time.
        CallingForm = Nothing
    End Sub


    ''' <summary>
    ''' Hides the read controls until the first Timer1 tick finds a device, starts polling, and
    ''' loads the default configuration.
    ''' </summary>
    Private Sub VALNOTRA206W_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Loading form

        Panelcal.Visible = True 'v3.0.0.0

        Me.Text = "VALNOTRA203W factory calibration Form"

        'v3.0.1.1
        Dim tip As New ToolTip

        loading = True
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True   'v3.0.1.0

        READPROCESS.Enabled = False
        READPROCESS.Visible = False 'v3.0.1.0
        Panel3.Visible = False      'v3.0.1.0
        loading = False

        'v3.0.4.0
        Call DefaultToEditor()
    End Sub

    ''' <summary>
    ''' Loads CON with defaults before anything is read from a device: a 0 to 100 range with zero
    ''' trims, setpoints and hysteresis, both actions set to 1, and up_scale set to 1.
    ''' </summary>
    Public Sub DefaultToEditor()

        ' set default values to be displayed 

        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 0
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1
        CON.spare = 0
        CON.low_range = 0
        CON.high_range = 100
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 0
        CON.hyst_A = 0
        CON.setpoint_B = 0
        CON.hyst_B = 0

        config_to_editor()

    End Sub

    ''' <summary>
    ''' Uses the same formats as the READPROCESS handler. For example, 1234.6 counts shows as
    ''' "1235", 12.34 as "12.3", and 4 mA as "4.000".
    ''' </summary>
    Private Sub ProcessToEditor()

        'formats and writes process values to screen
        adc_count.Text = Format(VALNOTRA1700_PROCESS.adc_value, "###0")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
        mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")


    End Sub
    ' TICK

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The timer stops while probing and restarts at the end, so the next tick is timed from
        ' the end of this tick's work rather than its start.
        Timer1.Enabled = False

        ' "USBCON" is checked first, so if both devices are attached, that one is used.
        If IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK Then
            dserial = "USBCON"
            READPROCESS.Enabled = True 'v3.0.1.0
            READPROCESS.Visible = True 'v3.0.1.0
            Panel3.Visible = True      'v3.0.1.0

            ' This blocks the UI thread for 200 ms on every tick that finds a device.
            Threading.Thread.Sleep(200)
            If Not connection Then
                connection = True
            End If

        ElseIf IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK Then

            'v3.0.0.3
            dserial = "USBCON_KOS"
            READPROCESS.Enabled = True 'v3.0.1.0
            READPROCESS.Visible = True 'v3.0.1.0
            Panel3.Visible = True      'v3.0.1.0
            Threading.Thread.Sleep(200)
            If Not connection Then
                connection = True
            End If


        Else
            ' Later commands receive this name in dserial while no device is attached.
            dserial = "NO_DEVICE"
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            Panel3.Visible = False
            connection = False
            Close_Port()
        End If


        Timer1.Enabled = True

    End Sub

    'READPROCESS

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        ' Polling stops during the read so a tick cannot change dserial partway through. The
        ' calibration buttons also call this handler directly to refresh the display.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Any error jumps to timer_restart, which restarts polling and resets the cursor without a
        ' message.
        On Error GoTo timer_restart
        Me.Cursor = Cursors.WaitCursor
        ' The display changes only on FT_OK. Otherwise the fields keep their previous values.
        If Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS) = FT_ERRORS.FT_OK Then
            adc_count.Text = Format(VALNOTRA1700_PROCESS.adc_value, "###0")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
        End If
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
timer_restart:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True on failure and False on success. Both failure paths show a message and close
    ''' the port.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean

        On Error GoTo read_error

        If Command_READ_CONFIG(dserial, TX_CONFIG, 1) <> FT_ERRORS.FT_OK Then
            On Error GoTo read_error
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
            read_device_into_TX_CONFIG = True
            Close_Port()
            Exit Function
        Else

            read_device_into_TX_CONFIG = False
        End If
        Exit Function
read_error:
        MessageBox.Show("Error  reading device")
        Close_Port()
        read_device_into_TX_CONFIG = True
    End Function

    ''' <summary>
    ''' Sends CON to the device. Like the read function, it returns True on failure and closes the
    ''' port.
    ''' </summary>
    Private Function config_to_device() As Boolean
        On Error GoTo write_error
        If Command_WRITE_VALNOTRA2XX_CONFIG(dserial, CON) <> FT_ERRORS.FT_OK Then
            On Error GoTo write_error
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        Else
            config_to_device = False
        End If
        Exit Function

write_error:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()
    End Function

    Private Function config_to_editor() As Boolean
        On Error GoTo read_error
        Exit Function
read_error:
        MessageBox.Show("Error  reading config")
        Close_Port()
        config_to_editor = True
    End Function

    Public Function editorToconfig() As Boolean

    End Function

    ''' <summary>
    ''' Converts the key to its character code as text before calling TrapKey. For example, "A"
    ''' becomes "65". When TrapKey returns True, the key is discarded.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub


    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub clear_process_data()
        adc_count.Text = ""
        ' The process field is set to two spaces, not an empty string.
        ProcessData.Text = "  "
        mAOUT.Text = ""
    End Sub


    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomePage.Click
        ' Closing goes through FormClosing, which hides this form and shows the caller.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the measured 4 mA reading as lo_ma. It is meant to be used after ButtonPreset4_5mA_1
    ''' has revealed this button.
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4mA_1.Click
        Dim CALDATA As UNIVERSAL_CALIBRATION

        ' On an error, such as non-numeric sample text, calibrate_error shows a message, restores
        ' the timer and cursor, and resumes at the statement after the one that failed.
        On Error GoTo calibrate_error

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Accepts 3.8 to 4.2 inclusive. For example, 4.05 passes and 4.3 is rejected before any
        ' command is sent.
        If (CType(txtCalSample.Text, Double) < 3.8 Or CType(txtCalSample.Text, Double) > 4.2) Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The current record is read first so that lo_rtd, hi_rtd and hi_mA are written back
        ' unchanged and only lo_ma is replaced.
        If (Command_READ_UNIVERSAL_CAL(dserial, CALDATA) <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        CALDATA.lo_ma = CDec(txtCalSample.Text)

        ' A failed write shows a message, but the handler still enables retransmission and hides
        ' the cal buttons.
        If (Command_SET_CAL(dserial, CALDATA) <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
        End If

        If (Command_ENABLE_RETRAN(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        ' Hiding both cal buttons means another preset is needed before the next calibration.
        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
calibrate_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Works the same way as the 4 mA calibration, but writes the measured value into hi_mA.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        Dim CALDATA As UNIVERSAL_CALIBRATION

        On Error GoTo calibrate_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Accepts 18.1 to 21.1 inclusive. For example, 20.02 passes and 17.9 is rejected.
        If (CType(txtCalSample.Text, Double) < 18.1 Or CType(txtCalSample.Text, Double) > 21.1) Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If (Command_READ_UNIVERSAL_CAL(dserial, CALDATA) <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        CALDATA.hi_mA = CDec(txtCalSample.Text)

        If (Command_SET_CAL(dserial, CALDATA) <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal did not work ")
        End If
        If (Command_ENABLE_RETRAN(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If
        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
calibrate_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Clears the sample, sends the 4 mA preset command, then reveals ButtonCal4mA_1 for the next
    ''' step.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click

        On Error GoTo calibrate_error
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If (Command_PRESET_4mA_COUNT(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal 4mA  did not work due to communication error")
        End If
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        ' The cal button is revealed even when the preset command returned an error.
        ButtonCal4mA_1.Visible = True
        Exit Sub
calibrate_error:
        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Works like the 4 mA preset, but sends the 20 mA preset command and reveals
    ''' ButtonCal19_5mA_1.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        On Error GoTo calibrate_error
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If (Command_PRESET_20mA_COUNT(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("Cal 20 mA  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal19_5mA_1.Visible = True
        Exit Sub
calibrate_error:
        MsgBox("Cal 20 mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Sends the 100R self-calibration command, waits, then refreshes the process values through
    ''' the READPROCESS handler.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_0_percent.Click
        On Error GoTo configure_error
        On Error GoTo configure_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If (Command_SELF_CAL_VALNOTRA2XX_100R(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("100R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' The pause gives the device time before the process values are read back.
        Sleep(2000)

        ' The called handler re-enables Timer1 itself. The lines after it set the same state
        ' again.
        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
configure_error:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Works the same way as the 100R handler, but sends the 300R self-calibration command.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_100_percent.Click
        On Error GoTo configure_error
        On Error GoTo configure_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If (Command_SELF_CAL_VALNOTRA2XX_300R(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("300 R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(2000)
        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
configure_error:
        MsgBox("300R   Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Shows the stored calibration record. The RTD values appear as whole numbers, so 1023.46
    ''' shows as "1023".
    ''' </summary>
    Private Sub READ_CAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READ_CAL.Click
        Dim CALDATA As UNIVERSAL_CALIBRATION
        On Error GoTo read_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If (Command_READ_UNIVERSAL_CAL(dserial, CALDATA) <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else
            txtCal0_0mV.Text = Format(CALDATA.lo_rtd, "###0")
            txtCal200_0mV.Text = Format(CALDATA.hi_rtd, "###0")
            TxtCalData_4_0mA_1.Text = Format(CALDATA.lo_ma, "###0.000")
            TxtCalData_19_5mA_1.Text = Format(CALDATA.hi_mA, "##0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
read_error:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Sends the 12 mA preset command only. It does not reveal either cal button.
    ''' </summary>
    Private Sub ButtonPreset_12mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_12mA.Click
        On Error GoTo calibrate_error
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If (Command_PRESET_12mA(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("Preset 12mA did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
calibrate_error:
        MsgBox("Preset 12mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Sends Command_ENABLE_RETRAN, the same command the calibration handlers send after writing
    ''' the record.
    ''' </summary>
    Private Sub ButtonFactoryDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryDefault.Click
        On Error GoTo calibrate_error
        txtCalSample.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If (Command_ENABLE_RETRAN(dserial) <> FT_ERRORS.FT_OK) Then
            MsgBox("Factory reset did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
calibrate_error:
        MsgBox("Factory reset  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Shows the same record as READ_CAL, but with one decimal place for the RTD values. For
    ''' example, 1023.46 shows as "1023.5".
    ''' </summary>
    Private Sub ButtonreadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonreadCal.Click
        Dim CALDATA As UNIVERSAL_CALIBRATION
        On Error GoTo read_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If (Command_READ_UNIVERSAL_CAL(dserial, CALDATA) <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else
            txtCal0_0mV.Text = Format(CALDATA.lo_rtd, "###0.0")
            txtCal200_0mV.Text = Format(CALDATA.hi_rtd, "###0.0")
            TxtCalData_4_0mA_1.Text = Format(CALDATA.lo_ma, "###0.000")
            TxtCalData_19_5mA_1.Text = Format(CALDATA.hi_mA, "##0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
read_error:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub txtCal0_0mV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCal0_0mV.TextChanged

    End Sub


    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub


    ''' <summary>
    ''' Alternates the READ_CAL icon on each tick while the pointer is over it.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If readicon Then
            READ_CAL.Image = My.Resources.upload36_blue_no_arrow
        Else
            READ_CAL.Image = My.Resources.download61_blue_no_arrow
        End If
        readicon = Not readicon
    End Sub

    Private Sub HomePage_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles HomePage.MouseEnter
        HomePage.Image = My.Resources.power26_red
    End Sub

    Private Sub HomePage_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles HomePage.MouseLeave
        HomePage.Image = My.Resources.power26
    End Sub


    Private Sub READ_CAL_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READ_CAL.MouseEnter
        ' The 200 ms interval means the icon swaps five times a second during hover.
        Timer2.Interval = 200
        Timer2.Enabled = True
    End Sub

    Private Sub READ_CAL_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READ_CAL.MouseLeave
        ' Stopping Timer2 and setting a fixed image ensures the icon does not stay on whichever
        ' frame was last shown.
        Timer2.Enabled = False
        READ_CAL.Image = My.Resources.upload36
    End Sub
End Class
