' Sets up and tears down the DM670TM form. Load sets control visibility from HELP_ON and
' CALIBRATION_ON, and may show a modal ground-loop warning first. It then sends the preset-input
' choice to the device and resets editor controls, the end entries of the log arrays and the tag
' manifest before starting Timer1. An open connection wizard blocks closing. A user close stops
' Timer1, calls Close_Port, hides the form and reshows CallingForm. FormClosed does the Timer1 and
' Close_Port cleanup for closes that go through.
Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

#Region "DM670TM called"
    ''' <summary>
    ''' Reached only for closes that FormClosing lets through, which are those with a reason other
    ''' than UserClosing while no DM670ConnectionWizard is open.
    ''' </summary>
    Private Sub DM670TM_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False

        Close_Port()

    End Sub
    ''' <summary>
    ''' A user close is always cancelled and the window is only hidden, so the same instance is reused
    ''' and Load does not run again when it is shown later.
    ''' </summary>
    Private Sub DM670TM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This check runs before the close reason is examined, so any open DM670ConnectionWizard
        ' blocks every close, not just a user close.
        Dim myOpenForms() As DM670ConnectionWizard = System.Windows.Forms.Application.OpenForms.OfType(Of DM670ConnectionWizard)().ToArray
        If myOpenForms.Any Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
            Exit Sub
        End If
        ' Other reasons, such as application exit or Windows shutdown, are not cancelled, and
        ' FormClosed then stops Timer1 and calls Close_Port.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Timer1.Enabled = False

        Close_Port()

        Me.Hide()

        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' CallingForm is cleared after being reshown, so a later hide with no new caller set
        ' reshows nothing.
        CallingForm = Nothing

    End Sub
   
    Private Sub DM670TM_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        ' ShowDialog is modal, so Load waits here until the warning closes; Timer1 is held off
        ' meanwhile and enabled again further down.
        If My.Settings.DM670TMAlert = False Then
            Timer1.Enabled = False
            My.Settings.groundloopwarningproductcode = "DM670TM"
            loading = True
            Dim alertForm As New DM670TMGroundLoopWarning
            alertForm.ShowDialog()
        End If

        PanelCal.Visible = False

        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        Me.Text = ""
        Me.Text = DM670TM_MODEL & " " & DM670TM_TITLE

        Dim t1 As New ToolTip
        t1.SetToolTip(txtSignalRangeLow, " Low scale temperature/signal ")
        t1.SetToolTip(txtSignalRangeHigh, " High scale temperature/signal ")
        t1.SetToolTip(cmdRTD, " select RTD sensor input  ")
        t1.SetToolTip(cmdTC, " select thermocouple sensor input  ")
        t1.SetToolTip(cboRTD, " Select RTD sensor type  ")
        t1.SetToolTip(cboTC, " Select thermocouple sensor type  ")


        ' DM600_config.int(1) is 1 when PresetInput is checked and 0 otherwise, and is passed with
        ' 53550 to Command_WRITE_DM6x0PM_INT below, so the panel shown matches the value sent.
        If (PresetInput.Checked = True) Then
            DM600_config.int(1) = 1
            PanelSensorConfig.Visible = False
            PanelPreset.Visible = True
        Else
            DM600_config.int(1) = 0
            PanelSensorConfig.Visible = True
            PanelPreset.Visible = False
        End If

        ToolStripWarning.Visible = True

        Command_WRITE_DM6x0PM_INT(dserial, 0, 53550, DM600_config.int(1))
        loading = True

        TextBoxLatitude.Text = "0.0"
        TextBoxLongitude.Text = "0.0"


        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        Panel3.Visible = False
        AdvancedModeCheckBox.Checked = False
        MaxMinAvgDate.Checked = True

        RadioButton_degC.Checked = True

        DisplayDiffrentSetpoints()


        cboRTD.Visible = False
        cboTC.Visible = False

        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0

        ToolStripWarning.Visible = False
        ToolStripWarning.Visible = False

        ' The relay message and average log rate selections below are set after loading is
        ' cleared, while the RTD and thermocouple selections above are set with loading still
        ' True.
        loading = False

        ' Only index 5100 of each log array is zeroed here; all other elements keep whatever they
        ' held.
        log_year(5100) = 0
        log_PV(5100) = 0
        log_Seconds(5100) = 0
        log_day(5100) = 0
        log_month(5100) = 0
        log_minutes(5100) = 0
        log_hours(5100) = 0
        log_alarm_flag(5100) = 0

        ' The manifest is reset field by field: numeric fields to 0, and the tag number, web
        ' address and time fields to Nothing.
        smart_display_tag_manifest.ID = 0
        smart_display_tag_manifest.Tag_No = Nothing
        smart_display_tag_manifest.web_address = Nothing
        smart_display_tag_manifest.log_pointer = 0
        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_Type = 0
        smart_display_tag_manifest.model = 0
        smart_display_tag_manifest.sensor = 0
        smart_display_tag_manifest.battery = 0
        smart_display_tag_manifest.delayed_start = 0
        smart_display_tag_manifest.delayed_start_state = 0
        smart_display_tag_manifest.log_full = 0
        smart_display_tag_manifest.Log_rollover = 0
        smart_display_tag_manifest.file_No_Logs = 0
        smart_display_tag_manifest.Max_Logs = 0
        smart_display_tag_manifest.latitude = 0
        smart_display_tag_manifest.longitude = 0
        smart_display_tag_manifest.low_PV_range = 0
        smart_display_tag_manifest.high_PV_range = 0
        smart_display_tag_manifest.min_PV_range = 0
        smart_display_tag_manifest.max_PV_range = 0
        smart_display_tag_manifest.float_1 = 0
        smart_display_tag_manifest.PV = 0
        smart_display_tag_manifest.no_logs = 0
        smart_display_tag_manifest.spare_int = 0
        smart_display_tag_manifest.password_byte_0 = 0
        smart_display_tag_manifest.password_byte_2 = 0
        smart_display_tag_manifest.password_byte_3 = 0
        smart_display_tag_manifest.password_byte_1 = 0
        smart_display_tag_manifest.start_time = Nothing
        smart_display_tag_manifest.log_time_now = Nothing
        smart_display_tag_manifest.stop_time = Nothing
        smart_display_tag_manifest.min_log_time = Nothing
        smart_display_tag_manifest.max_log_time = Nothing


        ' Relay A starts in single set-point mode: the set point boxes are shown, the high and low
        ' band boxes are hidden and DM600_config.int(7) is 0. Relay B is set up the same way
        ' below, using DM600_config.int(9).
        SetPoint_A.Visible = True
        SetPoint_A_F.Visible = True
        HighBand_A.Visible = False
        HighBand_A_F.Visible = False
        LowBand_A.Visible = False
        LowBand_A_F.Visible = False
        lblHighBandA.Text = ""
        lblSetpointA.Text = "Set Point :"

        PanelrelayA.Visible = False
        DM600_config.int(7) = 0
        ComboBoxrelaymessage_off_A.SelectedIndex = 1
        ComboBoxrelaymessage_on_A.SelectedIndex = 0
        ComboBoxrelaymessage_off_B.SelectedIndex = 1
        ComboBoxrelaymessage_on_B.SelectedIndex = 0

        SetPoint_b.Visible = True
        SetPoint_B_F.Visible = True
        HighBand_B.Visible = False
        HighBand_B_F.Visible = False
        LowBand_B.Visible = False
        LowBand_B_F.Visible = False
        lblHighBandb.Text = ""
        lblSetpointb.Text = "Set Point :"

        Panelrelayb.Visible = False
        DM600_config.int(9) = 0
        cboAvgLogUpdateRate.SelectedIndex = 3
        DefaultToEditor()
        ' Draw the grid.
        Draw_X_Y_Grid1()
        ChangeAdMessageRangeUnit()

    End Sub
#End Region

    ''' <summary>
    ''' Copies elec_value and process_variable into the two text boxes with three decimals. The
    ''' "###0" part always keeps one integer digit, so 0.5 shows as "0.500" and 12.3456 as "12.346".
    ''' </summary>
    Private Sub ProcessToEditor()

        OhmsSignal.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Temperature.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")

    End Sub
End Class
