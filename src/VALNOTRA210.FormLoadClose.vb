' Runs the VALNOTRA210 window from first load to shutdown: it sets up defaults, tooltips and the
' sensor-range list on load, and it stops the two timers and the port when the window goes away. A
' user close becomes a hide that brings CallingForm back into view. Any other close reason lets
' the form really close, and FormClosed then does the same timer and port teardown. Load sets the
' shared loading flag to True before it assigns any list index and clears it only at its last
' line, so the defaults it picks count as setup rather than user edits. Timer1 is off while the
' optional ground-loop warning dialog is open and on once Load continues.
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Threading

Partial Public Class VALNOTRA210
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs only when a close is not cancelled, so it covers the close reasons that
    ''' FormClosing lets through. Both timers stop before Close_Port, so no tick is raised after the
    ''' port is shut.
    ''' </summary>
    Private Sub VALNOTRA210_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False


        Close_Port()
    End Sub

    ''' <summary>
    ''' A user close is cancelled and the window is only hidden, so this instance and its field
    ''' values are kept. Load runs only before the first show, so the warning and the defaults below
    ''' are not applied again when the form is shown later.
    ''' </summary>
    Private Sub VALNOTRA210_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' UserClosing covers the title-bar button, Alt+F4 and a Close call made from code.
        ' Application exit, Windows shutdown and an owner form closing skip this block, and the
        ' form is then really closed.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling the close keeps the form and its handle alive, which is what lets Hide and a
        ' later Show reuse the same instance.
        e.Cancel = True
        ' The timers are stopped before the port is closed, for the same reason as in FormClosed:
        ' no tick fires between Close_Port and the hide.
        Timerscan.Enabled = False
        Timer1.Enabled = False

        Close_Port()

        Me.Hide()

        ' The calling form is shown before the reference is dropped.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' Clearing the reference means a later close, with no new CallingForm assigned, shows no
        ' form at all rather than the old caller again.
        CallingForm = Nothing
    End Sub

    Private Sub VALNOTRA210_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ground-loop warning appears only while the VALNOTRA210Alert setting is False.
        If Not My.Settings.VALNOTRA210Alert Then
            ' ShowDialog runs its own message loop, so an enabled timer would keep ticking behind
            ' the warning. Timer1 is therefore held off until the dialog is gone.
            Timer1.Enabled = False
            ' The product code is written to settings before the dialog opens, so it is already
            ' set for the whole time the warning is on screen.
            My.Settings.groundloopwarningproductcode = "VALNOTRA210"
            loading = True 'just used to prevent combo events on load
            Dim GL As New VALNOTRA310GroundLoopWarning
            GL.ShowDialog()
            ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it has
            ' to be released here.
            GL.Dispose()
        End If
        ' Timer1 is switched on whether or not the warning was shown.
        Timer1.Enabled = True
        ' The window title is the model constant and the title constant joined by a single space.
        Me.Text = VALNOTRA210_MODEL + " " + VALNOTRA210_TITLE

        '** Create the ToolTip and associate with the Form container.
        Dim toolTip1 As New ToolTip()

        ' With ShowAlways set, the tips appear even while this form is not the active window.
        toolTip1.ShowAlways = True

        'Set up the ToolTip text for the Object.
        'Similar for all the rest of controls
        '***** A2 *****
        toolTip1.SetToolTip(CboSelectSensor, "Select Sensor" + Environment.NewLine + Environment.NewLine + "Select desired sensor type from a list.")
        ' Each tip text is built the same way: a heading, a blank line made from two newlines,
        ' then a one-line description.
        toolTip1.SetToolTip(ConnectionDiagramButton, "Connection Diagram" + Environment.NewLine + Environment.NewLine + "View all wiring connections for device.")

        'A3 3
        toolTip1.SetToolTip(lblSensor_Range, "Sensor Range" + Environment.NewLine + Environment.NewLine + "Displays sensor range and other specific sensor options.")
        'A4 4A
        toolTip1.SetToolTip(SensorOffset, "Sensor A Offset" + Environment.NewLine + Environment.NewLine + "Set sensor A offset value.")
        toolTip1.SetToolTip(buttonSensorALow, "Sensor A Burnout Low" + Environment.NewLine + Environment.NewLine + "Set sensor A burnout to the lowest possible value.")
        toolTip1.SetToolTip(ButtonSensorAHigh, "Sensor A Burnout High" + Environment.NewLine + Environment.NewLine + "Set sensor A burnout to the highest possible value.")
        toolTip1.SetToolTip(SensorA_Fail, "Sensor A Burnout" + Environment.NewLine + Environment.NewLine + "Set a custom value for the sensor A burnout value.")
        'A4 4B_0
        toolTip1.SetToolTip(Setpoint, "Setpoint Value" + Environment.NewLine + Environment.NewLine + "Single sensor = setpoint, Dual = combined result.")
        'A4 4B_1
        toolTip1.SetToolTip(PresetInput, "Preset Sensor" + Environment.NewLine + Environment.NewLine + "Preset sensor signal to the assigned setpoint value.")
        'A5 5
        toolTip1.SetToolTip(Select_RTD_Type, "Resistance Options" + Environment.NewLine + Environment.NewLine + "Set RTD sensor options.")
        toolTip1.SetToolTip(cboRTD, "RTD Sensor Selection" + Environment.NewLine + Environment.NewLine + "Set desired RTD sensor type from a list.")
        toolTip1.SetToolTip(RadioButton2Wire, "RTD Sensor 2 Wire" + Environment.NewLine + Environment.NewLine + "Set the RTD sensor as a 2 wire RTD sensor.")
        toolTip1.SetToolTip(RadioButton3Wire, "RTD Sensor 3 Wire" + Environment.NewLine + Environment.NewLine + "Set the RTD sensor as a 3 wire RTD sensor.")
        toolTip1.SetToolTip(RadioButton4Wire, "RTD Sensor 4 Wire" + Environment.NewLine + Environment.NewLine + "Set the RTD sensor as a 4 wire RTD sensor.")

        'A6 6A
        toolTip1.SetToolTip(SensorOffset_2, "Sensor B offset" + Environment.NewLine + Environment.NewLine + "Set sensor B offset value.")
        toolTip1.SetToolTip(Select_TC_Type, "Thermocouple Options" + Environment.NewLine + Environment.NewLine + "Set thermocouple sensor options.")
        toolTip1.SetToolTip(cboTC, "Thermocouple Sensor Selection" + Environment.NewLine + Environment.NewLine + "Set desired thermocouple sensor type from a list.")
        toolTip1.SetToolTip(RadioButtonCJAuto, " Auto Cold Junction" + Environment.NewLine + Environment.NewLine + "Set cold junction to automatically track temperature.")
        toolTip1.SetToolTip(RadioButtonCJFixed, "Fixed Cold Junction" + Environment.NewLine + Environment.NewLine + "Set cold junction to a fixed value.")
        toolTip1.SetToolTip(FixedCJ_value, "Fixed Cold Junction Value" + Environment.NewLine + Environment.NewLine + "Set cold junction to a fixed value when selected.")

        'A6 6B
        toolTip1.SetToolTip(butSenBBurnLow, "Sensor B Burnout Low" + Environment.NewLine + Environment.NewLine + "Set sensor B burnout to the lowest possible value.")
        toolTip1.SetToolTip(butSenBBurnHigh, "Sensor B Burnout Highest" + Environment.NewLine + Environment.NewLine + "Set sensor B burnout to the highest possible value.")
        toolTip1.SetToolTip(SensorB_fail, "Sensor B Burnout" + Environment.NewLine + Environment.NewLine + "Set a custom value from the sensor B burnout value.")
        'A7 7A
        toolTip1.SetToolTip(ScaleOff, "Process Off" + Environment.NewLine + Environment.NewLine + "Set process mode as off.")
        toolTip1.SetToolTip(ScaleOn, "Process Scale" + Environment.NewLine + Environment.NewLine + "Set process mode as scale.")
        toolTip1.SetToolTip(ScalieProfileOn, "Process Profile" + Environment.NewLine + Environment.NewLine + "Set process mode as profile and open linearization table.")
        toolTip1.SetToolTip(CboPVUnits, "Process Units" + Environment.NewLine + Environment.NewLine + "Set desired process units.")

        'A7 7B
        toolTip1.SetToolTip(Lbl_Profile_in_Range, "Pre Process" + Environment.NewLine + Environment.NewLine + "Displays pre process range.")
        toolTip1.SetToolTip(Lbl_Profile_out_Range, "Process" + Environment.NewLine + Environment.NewLine + "Displays process range.")
        toolTip1.SetToolTip(ProfileInLo, "Low Scale" + Environment.NewLine + Environment.NewLine + "Set low scale pre process value.")
        toolTip1.SetToolTip(ProfileInHi, "High Scale" + Environment.NewLine + Environment.NewLine + "Set high scale pre process value.")
        toolTip1.SetToolTip(ProfileOutLo, "Low Scale" + Environment.NewLine + Environment.NewLine + "Set low scale post process value.")
        toolTip1.SetToolTip(ProfileOutHi, "High Scale" + Environment.NewLine + Environment.NewLine + "Set high scale post process value.")
        toolTip1.SetToolTip(segments, "Points" + Environment.NewLine + Environment.NewLine + "Set the amount of data points there are in the linearization table.")
        'A7 7C
        toolTip1.SetToolTip(DegC2DegC, "°C" + Environment.NewLine + Environment.NewLine + "Convert process range to °C.")
        toolTip1.SetToolTip(DegC2DegF, "°F" + Environment.NewLine + Environment.NewLine + "Convert process range to °F.")
        toolTip1.SetToolTip(DegC2K, "K" + Environment.NewLine + Environment.NewLine + "Convert process range to K.")
        toolTip1.SetToolTip(DegC2DegR, "°R" + Environment.NewLine + Environment.NewLine + "Convert process range to °R.")
        toolTip1.SetToolTip(DegC2DegFunits, "°F" + Environment.NewLine + Environment.NewLine + "Convert to temperature difference.")
        toolTip1.SetToolTip(DegC2DegRunit, "°R" + Environment.NewLine + Environment.NewLine + "Convert to temperature difference.")
        toolTip1.SetToolTip(filter, "Damping" + Environment.NewLine + Environment.NewLine + "Set damping value in seconds (Time to reach 70% of output change).")
        'A8 8A
        toolTip1.SetToolTip(lblPV_Out_Range_Units, "Output Value" + Environment.NewLine + Environment.NewLine + "Displays PV units.")
        'A8 8B
        toolTip1.SetToolTip(PVLow, "Low ( 4 mA)" + Environment.NewLine + Environment.NewLine + "Sets low value for the (4 to 20) mA span.")
        toolTip1.SetToolTip(PVHigh, "High (20 mA)" + Environment.NewLine + Environment.NewLine + "Sets high value for the (4 to 20) mA span.")
        'A7 7C
        toolTip1.SetToolTip(PresetOutputcheckBox, "Fixed Loop" + Environment.NewLine + Environment.NewLine + "Sets loop to a fixed value.")
        'A8 8C
        toolTip1.SetToolTip(PresetOutputValue, "Fixed Loop" + Environment.NewLine + Environment.NewLine + "Value at which loop is fixed at.")
        toolTip1.SetToolTip(MinLoopCurrent, "Low Current Limit" + Environment.NewLine + Environment.NewLine + "Set minimum mA limit.")
        toolTip1.SetToolTip(MaxLoopCurrent, "High Current Limit" + Environment.NewLine + Environment.NewLine + "Set maximum mA limit.")

        'A6 operation
        toolTip1.SetToolTip(TxtMinPV, " Min PV" + Environment.NewLine + Environment.NewLine + "Minimum PV value that the device can reach.")
        toolTip1.SetToolTip(TxtMaxPV, "Max PV" + Environment.NewLine + Environment.NewLine + "Maximum PV value that the device can reach.")
        toolTip1.SetToolTip(ButtonResetOperationData, "Reset" + Environment.NewLine + Environment.NewLine + "Resets number of minimum PV & maximum PV values.")
        toolTip1.SetToolTip(TxtTotalOperationTime, "Operation Time" + Environment.NewLine + Environment.NewLine + "Displays operation time since the device was manufactured.")
        toolTip1.SetToolTip(TxtOperationTime, "Calibration Time" + Environment.NewLine + Environment.NewLine + "Displays operation time since the device was calibrated.")
        'A7 Calibration
        toolTip1.SetToolTip(LblCalDate, "Calibration Date" + Environment.NewLine + Environment.NewLine + "Displays date of calibration.")
        toolTip1.SetToolTip(txtCalCertNumber, "Calibration Certificate Number" + Environment.NewLine + Environment.NewLine + "Displays or enter calibration certificate number.")
        toolTip1.SetToolTip(txtCalBy, "Calibration By" + Environment.NewLine + Environment.NewLine + "Displays or enter who calibrated device.")
        toolTip1.SetToolTip(ButtonResetCalDate, "Set Calibration Data" + Environment.NewLine + Environment.NewLine + "Write to device the entered calibration data.")
        'A5 History
        toolTip1.SetToolTip(ButtonReadHistory, "Refresh" + Environment.NewLine + Environment.NewLine + "Refresh operation and calibration data on the form.")
        'A3 df data
        toolTip1.SetToolTip(SaveAllDataToPC, "Save Data" + Environment.NewLine + Environment.NewLine + "Save the transducer data to a text file.")
        toolTip1.SetToolTip(TextboxTag, "Log Rate" + Environment.NewLine + Environment.NewLine + "Set the rate in which the device logs data at.")
        toolTip1.SetToolTip(TextboxTag, "Start Log" + Environment.NewLine + Environment.NewLine + "Clear old log and start recording a new one.")
        toolTip1.SetToolTip(TextboxTag, "Read Log" + Environment.NewLine + Environment.NewLine + "Read logged data back from device.")
        toolTip1.SetToolTip(TextboxTag, "Tag Number" + Environment.NewLine + Environment.NewLine + "Sets HART device tag number.")
        ' The grid starts hidden and is hidden again further down, after the second
        ' DefaultToEditor call.
        DataGrid.Visible = False
        DefaultToEditor()


        ' The flag is set again after DefaultToEditor, so it is True for the index assignments
        ' below whatever state that call leaves it in.
        loading = True 'just used to prevent combo events on load


        Dim dataColumn As ColumnHeader = New ColumnHeader()
        Dim dataColumnTemperature As ColumnHeader = New ColumnHeader()
        Dim dataColumnTolerance As ColumnHeader = New ColumnHeader()
        Dim dataColumnDeviation As ColumnHeader = New ColumnHeader()
        Dim TCColumn As ColumnHeader = New ColumnHeader()
        Dim RTDColumn As ColumnHeader = New ColumnHeader()
        'Add column one
        dataColumn.Text = "C1"
        dataColumn.TextAlign = HorizontalAlignment.Center
        dataColumn.Width = 200

        dataColumnTemperature.Text = "c2"
        dataColumnTemperature.TextAlign = HorizontalAlignment.Center
        dataColumnTemperature.Width = 150

        dataColumnTolerance.Text = "c3"
        dataColumnTolerance.TextAlign = HorizontalAlignment.Left
        dataColumnTolerance.Width = 150

        dataColumnDeviation.Text = "c4"
        dataColumnDeviation.TextAlign = HorizontalAlignment.Left
        dataColumnDeviation.Width = 150

        TCColumn.Text = "TC"
        TCColumn.TextAlign = HorizontalAlignment.Left
        TCColumn.Width = 275

        RTDColumn.Text = "RTD"
        RTDColumn.TextAlign = HorizontalAlignment.Left
        RTDColumn.Width = 275

        'Create Extra columns for output
        Dim dataColumn5 As ColumnHeader = New ColumnHeader()
        Dim dataColumn6 As ColumnHeader = New ColumnHeader()
        Dim dataColumn7 As ColumnHeader = New ColumnHeader()
        Dim dataColumn8 As ColumnHeader = New ColumnHeader()


        dataColumn5.Text = "C5"
        dataColumn5.TextAlign = HorizontalAlignment.Center
        dataColumn5.Width = 100

        dataColumn6.Text = "C6"
        dataColumn6.TextAlign = HorizontalAlignment.Center
        dataColumn6.Width = 100

        dataColumn7.Text = "C7"
        dataColumn7.TextAlign = HorizontalAlignment.Left
        dataColumn7.Width = 150

        dataColumn8.Text = "C8"
        dataColumn8.TextAlign = HorizontalAlignment.Left
        dataColumn8.Width = 150

        'Once Columns are created add the column to the listview
        lblSensor_Range.View = View.Details
        ' Passing the existing font with FontStyle.Regular gives a copy of the same family and
        ' size with no bold or italic.
        lblSensor_Range.Font = New Font(lblSensor_Range.Font, FontStyle.Regular)
        ' lblSensor_Range is used as a ListView here. In Details view it gets one header, the TC
        ' column, 275 pixels wide.
        lblSensor_Range.Columns.Add(TCColumn)
        Cursor = Cursors.Default

        ' Index 3 selects the fourth log-rate entry, so the list must hold at least four items or
        ' the assignment throws. Because loading is still True, the selection change is not
        ' treated as a user edit.
        CboDataLogRate.SelectedIndex = 3
        Timer1.Enabled = True

        'toolbar
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        ' Read and Write stay visible but disabled, and the live-data button starts hidden, so
        ' none of these device actions can be started from the toolbar straight after load.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True

        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False

        ' Both type lists get their first entry now, even though they are hidden a few lines
        ' below. This way a valid selection already exists when they are shown.
        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0
        ' Checking one radio button clears the others in the same container, so 3-wire becomes the
        ' only wiring choice selected.
        RadioButton3Wire.Checked = True
        PanelCal.Visible = False

        TextboxTag.Text = VALNOTRA210_MODEL

        'see if want to show cal menu
        If Not CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If


        ' Loop fixing starts off, and its value box is hidden to match the unchecked box.
        PresetOutputcheckBox.Checked = False
        PresetOutputValue.Visible = False

        DefaultToEditor()
        loading = True
        ' process_mode is reset directly here, next to the Off default it stands for.
        process_mode = 0 '0 = off mode
        '1 = scale mode 2= Profile mode
        Panel_USB_Connected_Data.Visible = False

        ' Index 4 and index 32 need at least five sensor entries and 33 unit entries, or setting
        ' SelectedIndex throws ArgumentOutOfRangeException.
        CboSelectSensor.SelectedIndex = 4
        RadioButtonCJAuto.Checked = True
        CboPVUnits.SelectedIndex = 32
        ' Both sensor-type toggles start unchecked and their lists hidden, while the RTD ohms
        ' panel is shown and the thermocouple panel is not. That is the starting layout for the
        ' sensor section.
        Select_RTD_Type.Checked = False
        Select_TC_Type.Checked = False
        cboRTD.Visible = False
        cboTC.Visible = False

        Panel_RTD_Ohms_Select.Visible = True
        Panel_TC_Select.Visible = False

        ' Every calibration point button starts hidden, matching the hidden PanelCal.
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False
        DataGrid.Visible = False

        ' This is the third time Timer1 is enabled in Load. Its final state when Load ends is on.
        Timer1.Enabled = True
        ' Writing index 150 needs each of these arrays to have an upper bound of at least 150, or
        ' an IndexOutOfRangeException stops Load before loading is cleared.
        log_state(150) = 0
        log_PV(150) = 0
        log_mA(150) = 0
        log_PV(150) = 0
        log(150) = 0
        ' The tag box and message_data.tag both take the model string, so the two start out equal.
        TextboxTag.Text = VALNOTRA210_MODEL
        message_data.tag = VALNOTRA210_MODEL 'Text
        ' Only at this point are the selection changes from user input no longer treated as part
        ' of setup.
        loading = False
    End Sub

End Class
