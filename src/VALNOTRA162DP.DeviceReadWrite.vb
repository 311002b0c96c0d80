' The form configures and monitors a USB-attached instrument. Timer1 polls for the configurator
' and turns the read, write and process controls on or off to match. DefaultToEditor and
' config_to_editor load default settings into the editor. Read pulls the configuration, device and
' alignment records in turn, and Write converts the editor and sends it back. The process read
' shows live readings and logs them. Each device handler stops Timer1 before it talks to the
' device and turns it back on at every exit, so polling never runs during a transfer. The handlers
' share dserial, loading, connection and the VALNOTRA160 records.
Partial Public Class VALNOTRA162DP
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal100R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This handler runs only when FormClosing did not cancel the close, which is any close reason
    ''' other than UserClosing. It repeats the timer and port shutdown so the close is complete
    ''' however FormClosing exited.
    ''' </summary>
    Private Sub VALNOTRA162DP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()

    End Sub

    Private Sub VALNOTRA162DP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled, so the form is hidden and kept for reuse. Every other close
        ' reason still runs the shutdown below and then goes on to FormClosed.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' Clearing CallingForm means a later hide does not show the old caller again unless it is
        ' set anew.
        CallingForm = Nothing
    End Sub

    ''' <summary>
    ''' The controls get their starting values while loading is True. loading goes back to False
    ''' before DefaultToEditor runs, so config_to_editor is called here without the flag.
    ''' </summary>
    Private Sub VALNOTRA162DP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        PanelCal.Visible = False

        Me.Text = VALNOTRA162DP_MODEL & " " & VALNOTRA162DP_TITLE

        Dim t1 As New ToolTip()
        t1.SetToolTip(Ch1Select, " Select units ")
        t1.SetToolTip(Ch1FullLow, " Low scale temperature/signal ")
        t1.SetToolTip(Ch1FullHigh, " High scale temperature/signal ")
        t1.SetToolTip(Ch1Low, "Select or enter low range temperature/process value for 4mA output")
        t1.SetToolTip(Ch1High, "Select or enter high range temperature/process value for 20mA output")
        t1.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        t1.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        t1.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        PanelTemperatureAlignment.Visible = False
        PanelRHAlignment.Visible = False
        PanelProcessData.Visible = False

        loading = True
        Timerscan.Enabled = False
        Cursor = Cursors.Default
        ' Timer1 starts here. Read and Write stay disabled until the first tick finds the
        ' configurator.
        Timer1.Enabled = True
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
        PanelProcessData.Visible = False
        VALNOTRA162DP_Tag.Text = ""
        lblDate.Text = Today.ToShortDateString()
        ' Index 1 and index 2 are the same numbers DefaultToEditor stores in ch1_output_range and
        ' ch2_output_range.
        Ch1Select.SelectedIndex = 1
        Ch2Select.SelectedIndex = 2

        RHAlignmentSelect.SelectedIndex = 0
        TEMPAlignmentselect.SelectedIndex = 0
        DisplaySelect.SelectedIndex = 0
        ' These RH points (10/90) and temperature points (0/50) equal the alignment points
        ' DefaultToEditor puts into VALNOTRA160_ALIGNMENT.
        RHLowPoint.Value = 10
        RHHighPoint.Value = 90
        TempLowPoint.Value = 0
        TempHighpoint.Value = 50
        loading = False
        DefaultToEditor()

    End Sub

    ''' <summary>
    ''' This method fills all three shared records with defaults and then calls config_to_editor to
    ''' show them. model_type 164 is the only value the Read handler accepts.
    ''' </summary>
    Public Sub DefaultToEditor()

        VALNOTRA160_CONFIG.ch1_output_range = 1
        VALNOTRA160_CONFIG.ch2_output_range = 2
        VALNOTRA160_CONFIG.board_ID = CStr(0)
        VALNOTRA160_CONFIG.display_units = 0
        VALNOTRA160_CONFIG.high_ch1_range = 100
        VALNOTRA160_CONFIG.low_ch1_range = 0
        ' The configuration record gets a single space as its install date, while the device
        ' record gets today's short date.
        VALNOTRA160_CONFIG.install_date = " "
        VALNOTRA160_CONFIG.low_ch2_range = -30
        VALNOTRA160_CONFIG.high_ch2_range = 70
        VALNOTRA160_CONFIG.model_type = 164
        VALNOTRA160_CONFIG.not_used2 = 0
        VALNOTRA160_CONFIG.up_scale = 1
        VALNOTRA160_CONFIG.user_alignment_rh = 0
        VALNOTRA160_CONFIG.user_alignment_t = 0

        VALNOTRA160_DEVICE.board_ID = " "
        VALNOTRA160_DEVICE.install_date = Today.ToShortDateString

        VALNOTRA160_ALIGNMENT.rh_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_1_point = 10
        VALNOTRA160_ALIGNMENT.rh_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.rh_alignment_2_point = 90

        VALNOTRA160_ALIGNMENT.temperature_alignment_1_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_1_point = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_correction = 0
        VALNOTRA160_ALIGNMENT.temperature_alignment_2_point = 50

        config_to_editor()

    End Sub

    ''' <summary>
    ''' This method shows VALNOTRA1700_PROCESS, not VALNOTRA160_DATA, with three decimals.
    ''' </summary>
    Private Sub ProcessToEditor()
        RH_data.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Tamb_DataC.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Turning the timer off on entry and on again at the end restarts the interval. The next
        ' poll therefore comes a full interval after this tick's work, including the 200 ms sleep.
        Timer1.Enabled = False
        Dim ftStatus As Byte
        ' CByte raises an overflow error if the returned status is outside 0 to 255.
        ftStatus = CByte(IsDeviceConnected("USBCON"))


        If (ftStatus = 0) Then 'device found
            ' dserial is the identifier every Command_READ call in this form receives. "NO_DEVICE"
            ' is stored when the poll fails.
            dserial = "USBCON"

            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            PanelProcessData.Visible = True

            System.Threading.Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

            ' An alignment panel appears only while the device is present and its selector is at
            ' index 1.
            If RHAlignmentSelect.SelectedIndex = 1 Then
                PanelRHAlignment.Visible = True
            Else
                PanelRHAlignment.Visible = False
            End If
            If TEMPAlignmentselect.SelectedIndex = 1 Then
                PanelTemperatureAlignment.Visible = True
            Else
                PanelTemperatureAlignment.Visible = False
            End If

            ' connection makes "SYNC DEVICE" appear once per attachment. The absent branch resets
            ' it, so a reattach shows the warning again. A successful Read or Write hides it.
            If Not connection Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If

        Else
            dserial = "NO_DEVICE"

            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"

            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            PanelProcessData.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False

            PanelRHAlignment.Visible = False
            PanelTemperatureAlignment.Visible = False
            ' The port is closed on every tick while no configurator is found.
            Close_Port()

        End If

        Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' The three records are read in a fixed order: configuration, device, alignment. The first
    ''' status other than FT_OK shows a message, skips the remaining reads and leaves the editor as
    ''' it was.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Cursor = Cursors.WaitCursor
        Timer1.Enabled = False


        Dim ftStatus As FT_ERRORS

        ftStatus = Command_READ_VALNOTRA160_CONFIG(dserial, VALNOTRA160_CONFIG)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = Command_READ_VALNOTRA160_DEVICE(dserial, VALNOTRA160_DEVICE)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ftStatus = Command_READ_VALNOTRA160_ALIGNMENT(dserial, VALNOTRA160_ALIGNMENT)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' The model check happens only after all three reads succeed. A wrong model shows a
        ' message and does not touch the editor.
        If VALNOTRA160_CONFIG.model_type = 164 Then
            ' loading is True only for the duration of config_to_editor.
            loading = True
            config_to_editor()
            loading = False
        Else
            MsgBox("Wrong device connected")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub

        End If
        Timer1.Enabled = True

        Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub

    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Runtime errors, and any of the three steps below returning True, go to the same err1
        ' handler. The steps run in order, and the first failure skips the rest.
        On Error GoTo err1

        clear_process_data()

        If editorToconfig() = True Then GoTo err1
        If config_to_device() = True Then GoTo err1
        If alignment_to_device() = True Then GoTo err1

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub

 err1:
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True
        ' On failure the warning is shown with whatever text the last timer tick gave it.
        Warning.Visible = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A successful read formats each reading with one decimal. The milliamp labels use three
    ''' decimals, but their logged copies use one. For example, ch1_mA_out 12.3456 shows "12.346"
    ''' and is logged as "12.3".
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Any runtime error jumps to L1, which restores the timer and cursor and shows a
        ' message.
        On Error GoTo L1

        Cursor = Cursors.WaitCursor

        Dim ftStatus As FT_ERRORS = Command_READ_VALNOTRA160_PROCESS(dserial, VALNOTRA160_DATA)
        If ftStatus = FT_ERRORS.FT_OK Then
            RH_data.Text = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            ' Data_1 to Data_6 hold the six logged values: RH, temperature C, delta T C, dew point
            ' C, ch1 mA and ch2 mA. The Fahrenheit readings are displayed only.
            Data_1 = Format(VALNOTRA160_DATA.relative_humidity, "###0.0")
            Tamb_DataC.Text = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Data_2 = Format(VALNOTRA160_DATA.PT100_temperature_C, "###0.0")
            Tamb_DataF.Text = Format(VALNOTRA160_DATA.PT100_temperature_F, "###0.0")
            Tdiff_data_c.Text = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Data_3 = Format(VALNOTRA160_DATA.deltaT_C, "###0.0")
            Tdiff_data_F.Text = Format(VALNOTRA160_DATA.deltaT_F, "###0.0")
            DewPointC.Text = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            Data_4 = Format(VALNOTRA160_DATA.dew_point_C, "###0.0")
            DewPointF.Text = Format(VALNOTRA160_DATA.dew_point_F, "###0.0")
            CH1_data.Text = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.000")
            Data_5 = Format(VALNOTRA160_DATA.ch1_mA_out, "###0.0")
            CH2_Data.Text = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.000")
            Data_6 = Format(VALNOTRA160_DATA.ch2_mA_out, "###0.0")
            ' Data_7 and Data_8 are blanked on each read. Data_9 and Data_10 are passed to the
            ' logger unchanged.
            Data_7 = ""
            Data_8 = ""
            Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA162DP_MODEL, Supplier_Name)
            ' EventCount goes up only after Logger.log returns. If the log call raises an error,
            ' L1 handles it and the count stays the same.
            EventCount += 1
        Else
            MsgBox("Process data read did not work, check device is connected")
        End If
        Cursor = Cursors.Default
        Timer1.Enabled = True

        Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Process data read did not work, check device is connected")
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub
End Class
