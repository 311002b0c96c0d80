' Sets up the VALNOTRA310 configuration form when it opens and puts the editor into a known
' default configuration. The Load handler can first show a modal ground-loop warning with Timer1
' paused. It then starts the timers, attaches tooltips, prepares the sensor-range list view, hides
' trim, calibration, live-read and logging controls, and fills the HART identity fields with
' defaults. DefaultToEditor resets the trim points and input ranges, loads the Type K and PT100
' master linearisation XML files into the shared Globals configs, builds a straight-line profile
' and the HART block defaults, and then recomputes the PV display and profile. The shared loading
' flag is set True before bulk control changes and back to False at the end, so any code that
' reads it can tell setup from user edits.
Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters here: strings load first, then the optional modal warning, then the
    ''' timers. DefaultToEditor runs twice, once before the control defaults are set and once after.
    ''' </summary>
    Private Sub VALNOTRA310_Load(sender As Object, e As EventArgs) Handles Me.Load

        LoadStrings()

        ' The ground-loop warning is shown only while the VALNOTRA310Alert setting is False. Timer1
        ' stays off while the dialog is open.
        If My.Settings.VALNOTRA310Alert = False Then
            Timer1.Enabled = False
            ' The product code is written to settings before the warning dialog is constructed, so
            ' anything the dialog reads from settings already holds this form's code.
            My.Settings.groundloopwarningproductcode = "VALNOTRA310"
            ' loading goes True before the dialog. It is reset several times during setup and only
            ' ends False at the last line of this handler.
            loading = True
            Dim ground_loop_warning As New VALNOTRA310GroundLoopWarning
            ' ShowDialog blocks until the user closes the warning, so nothing below runs while it
            ' is open.
            ground_loop_warning.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly.
            ground_loop_warning.Dispose()
        End If

        ' Timer1 is re-enabled in every case, whether or not the warning dialog was shown.
        Timer1.Enabled = True
        Timer5.Enabled = False

        If Warning.Visible = True Then
            Timer5.Interval = 200
            Timer5.Enabled = True
        ElseIf Warning.Visible = False Then
            Timer5.Enabled = False
        End If

        ' The window title is the model and the title from Customise, joined by one space.
        Me.Text = Customise.VALNOTRA310_MODEL + " " + Customise.VALNOTRA310_TITLE
        ' One ToolTip instance serves every control below. ShowAlways lets tips appear even when
        ' the form is not the active window. Each tip is a heading, a blank line, then a one-line
        ' description.
        Dim ToolTip1 As New ToolTip()
        ToolTip1.ShowAlways = True
        ToolTip1.SetToolTip(CboSelectSensor, "Select Sensor" & Environment.NewLine & Environment.NewLine & "Select desired sensor type from a list.")
        ToolTip1.SetToolTip(ConnectionDiagramButton, "Connection Diagram" & Environment.NewLine & Environment.NewLine & "View all wiring connections for device.")
        ToolTip1.SetToolTip(lblSensor_Range, "Sensor Range" & Environment.NewLine & Environment.NewLine & "Displays sensor range and other specific sensor options.")
        ToolTip1.SetToolTip(SensorOffset, "Sensor A Offset" & Environment.NewLine & Environment.NewLine & "Set sensor A offset value.")
        ToolTip1.SetToolTip(butSenABurnLow, "Sensor A Burnout Low" & Environment.NewLine & Environment.NewLine & "Set sensor A burnout to the lowest possible value.")
        ToolTip1.SetToolTip(butSenABurnHigh, "Sensor A Burnout High" & Environment.NewLine & Environment.NewLine & "Set sensor A burnout to the highest possible value.")
        ToolTip1.SetToolTip(SensorA_Fail, "Sensor A Burnout" & Environment.NewLine & Environment.NewLine & "Set a custom value for the sensor A burnout value.")
        ToolTip1.SetToolTip(Setpoint, "Setpoint Value" & Environment.NewLine & Environment.NewLine & "Single sensor = setpoint, Dual = combined result.")
        ToolTip1.SetToolTip(PresetInput, "Preset Sensor" & Environment.NewLine & Environment.NewLine & "Preset sensor signal to the assigned setpoint value.")
        ToolTip1.SetToolTip(Select_RTD_Type, "Resistance Options" & Environment.NewLine & Environment.NewLine & "Set RTD sensor options.")
        ToolTip1.SetToolTip(cboRTD, "RTD Sensor Selection" & Environment.NewLine & Environment.NewLine & "Set desired RTD sensor type from a list.")
        ToolTip1.SetToolTip(RadioButton2Wire, "RTD Sensor 2 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 2 wire RTD sensor.")
        ToolTip1.SetToolTip(RadioButton3Wire, "RTD Sensor 3 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 3 wire RTD sensor.")
        ToolTip1.SetToolTip(RadioButton4Wire, "RTD Sensor 4 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 4 wire RTD sensor.")
        ToolTip1.SetToolTip(SensorOffset_2, "Sensor B offset" & Environment.NewLine & Environment.NewLine & "Set sensor B offset value.")
        ToolTip1.SetToolTip(Select_TC_Type, "Thermocouple Options" & Environment.NewLine & Environment.NewLine & "Set thermocouple sensor options.")
        ToolTip1.SetToolTip(cboTC, "Thermocouple Sensor Selection" & Environment.NewLine & Environment.NewLine & "Set desired thermocouple sensor type from a list.")
        ToolTip1.SetToolTip(RadioButtonCJAuto, " Auto Cold Junction" & Environment.NewLine & Environment.NewLine & "Set cold junction to automatically track temperature.")
        ToolTip1.SetToolTip(RadioButtonCJFixed, "Fixed Cold Junction" & Environment.NewLine & Environment.NewLine & "Set cold junction to a fixed value.")
        ToolTip1.SetToolTip(FixedCJ_value, "Fixed Cold Junction Value" & Environment.NewLine & Environment.NewLine & "Set cold junction to a fixed value when selected.")
        ToolTip1.SetToolTip(butSenBBurnLow, "Sensor B Burnout Low" & Environment.NewLine & Environment.NewLine & "Set sensor B burnout to the lowest possible value.")
        ToolTip1.SetToolTip(butSenBBurnHigh, "Sensor B Burnout Highest" & Environment.NewLine & Environment.NewLine & "Set sensor B burnout to the highest possible value.")
        ToolTip1.SetToolTip(SensorB_fail, "Sensor B Burnout" & Environment.NewLine & Environment.NewLine & "Set a custom value from the sensor B burnout value.")
        ToolTip1.SetToolTip(ScaleOff, "Process Off" & Environment.NewLine & Environment.NewLine & "Set process mode as off.")
        ToolTip1.SetToolTip(ScaleOn, "Process Scale" & Environment.NewLine & Environment.NewLine & "Set process mode as scale.")
        ToolTip1.SetToolTip(ScalieProfileOn, "Process Profile" & Environment.NewLine & Environment.NewLine & "Set process mode as profile and open linearization table.")
        ToolTip1.SetToolTip(CboPVUnits, "Process Units" & Environment.NewLine & Environment.NewLine & "Set desired process units.")

        ToolTip1.SetToolTip(Lbl_Profile_in_Range, "Pre Process" & Environment.NewLine & Environment.NewLine & "Displays pre process range.")
        ToolTip1.SetToolTip(Lbl_Profile_out_Range, "Process" & Environment.NewLine & Environment.NewLine & "Displays process range.")
        ToolTip1.SetToolTip(ProfileInLo, "Low Scale" & Environment.NewLine & Environment.NewLine & "Set low scale pre process value.")
        ToolTip1.SetToolTip(ProfileInHi, "High Scale" & Environment.NewLine & Environment.NewLine & "Set high scale pre process value.")
        ToolTip1.SetToolTip(ProfileOutLo, "Low Scale" & Environment.NewLine & Environment.NewLine & "Set low scale post process value.")
        ToolTip1.SetToolTip(ProfileOutHi, "High Scale" & Environment.NewLine & Environment.NewLine & "Set high scale post process value.")
        ToolTip1.SetToolTip(segments, "Points" & Environment.NewLine & Environment.NewLine & "Set the amount of data points there are in the linearization table.")
        ToolTip1.SetToolTip(DegC2DegC, "°C" & Environment.NewLine & Environment.NewLine & "Convert process range to °C.")
        ToolTip1.SetToolTip(DegC2DegF, "°F" & Environment.NewLine & Environment.NewLine & "Convert process range to °F.")
        ToolTip1.SetToolTip(DegC2K, "K" & Environment.NewLine & Environment.NewLine & "Convert process range to K.")
        ToolTip1.SetToolTip(DegC2DegR, "°R" & Environment.NewLine & Environment.NewLine & "Convert process range to °R.")
        ToolTip1.SetToolTip(DegC2DegFunits, "°F" & Environment.NewLine & Environment.NewLine & "Convert to temperature difference.")
        ToolTip1.SetToolTip(DegC2DegRunit, "°R" & Environment.NewLine & Environment.NewLine & "Convert to temperature difference.")
        ToolTip1.SetToolTip(filter, "Damping" & Environment.NewLine & Environment.NewLine & "Set damping value in seconds (Time to reach 70% of output change).")

        ToolTip1.SetToolTip(lblPV_Out_Range_Units, "Output Value" & Environment.NewLine & Environment.NewLine & "Displays PV units.")
        ToolTip1.SetToolTip(PVLow, "Low ( 4 mA)" & Environment.NewLine & Environment.NewLine & "Sets low value for the (4 to 20) mA span.")
        ToolTip1.SetToolTip(PVHigh, "High (20 mA)" & Environment.NewLine & Environment.NewLine & "Sets high value for the (4 to 20) mA span.")
        ToolTip1.SetToolTip(PresetOutputcheckBox, "Fixed Loop" & Environment.NewLine & Environment.NewLine & "Sets loop to a fixed value.")
        ToolTip1.SetToolTip(PresetOutputValue, "Fixed Loop" & Environment.NewLine & Environment.NewLine & "Value at which loop is fixed at.")
        ToolTip1.SetToolTip(MinLoopCurrent, "Low Current Limit" & Environment.NewLine & Environment.NewLine & "Set minimum mA limit.")
        ToolTip1.SetToolTip(MaxLoopCurrent, "High Current Limit" & Environment.NewLine & Environment.NewLine & "Set maximum mA limit.")
        ToolTip1.SetToolTip(Start_4mA_Trim, "Trim 4 mA" & Environment.NewLine & Environment.NewLine & "Enable trim options for 4 mA.")
        ToolTip1.SetToolTip(Start_20mA_Trim, "Trim 20 mA" & Environment.NewLine & Environment.NewLine & "Enable trim options for 20 mA.")
        ToolTip1.SetToolTip(TrimOutLow, "4 mA Trim" & Environment.NewLine & Environment.NewLine & "Set 4 mA trim option.")
        ToolTip1.SetToolTip(TrimOutHigh, "20 mA Trim" & Environment.NewLine & Environment.NewLine & "Set 20 mA trim option.")
        ToolTip1.SetToolTip(Trim4mA, "Trim 4 mA" & Environment.NewLine & Environment.NewLine & "Write 4 mA trim value to device.")
        ToolTip1.SetToolTip(Trim20mA, "Trim 20 mA" & Environment.NewLine & Environment.NewLine & "Write 20 mA trim value to device.")
        ToolTip1.SetToolTip(ResetTrim, "Clear Trim" & Environment.NewLine & Environment.NewLine & "Clear trim values.")
        '-----------------
        ToolTip1.SetToolTip(TxtMinPV, " Min PV" & Environment.NewLine & Environment.NewLine & "Minimum PV value that the device can reach.")
        ToolTip1.SetToolTip(TxtMaxPV, "Max PV" & Environment.NewLine & Environment.NewLine & "Maximum PV value that the device can reach.")
        ToolTip1.SetToolTip(ButtonResetOperationData, "Reset" & Environment.NewLine & Environment.NewLine & "Resets number of minimum PV & maximum PV values.")
        ToolTip1.SetToolTip(TxtTotalOperationTime, "Operation Time" & Environment.NewLine & Environment.NewLine & "Displays operation time since the device was manufactured.")
        ToolTip1.SetToolTip(TxtOperationTime, "Calibration Time" & Environment.NewLine & Environment.NewLine & "Displays operation time since the device was calibrated.")
        ToolTip1.SetToolTip(LblCalDate, "Calibration Date" & Environment.NewLine & Environment.NewLine & "Displays date of calibration.")
        ToolTip1.SetToolTip(txtCalCertNumber, "Calibration Certificate Number" & Environment.NewLine & Environment.NewLine & "Displays or enter calibration certificate number.")
        ToolTip1.SetToolTip(txtCalBy, "Calibration By" & Environment.NewLine & Environment.NewLine & "Displays or enter who calibrated device.")
        ToolTip1.SetToolTip(ButtonResetCalDate, "Set Calibration Data" & Environment.NewLine & Environment.NewLine & "Write to device the entered calibration data.")
        ToolTip1.SetToolTip(ButtonReadHistory, "Refresh" & Environment.NewLine & Environment.NewLine & "Refresh operation and calibration data on the form.")
        ToolTip1.SetToolTip(SaveAllDataToPC, "Save Data" & Environment.NewLine & Environment.NewLine & "Save the transducer data to a text file.")
        '--------------------------------------------------------
        ToolTip1.SetToolTip(TextboxTag, "Log Rate" & Environment.NewLine & Environment.NewLine & "Set the rate in which the device logs data at.")
        ToolTip1.SetToolTip(TextboxTag, "Start Log" & Environment.NewLine & Environment.NewLine & "Clear old log and start recording a new one.")
        '-----------------------------------------------------------
        'HART Info
        ToolTip1.SetToolTip(TextboxTag, "Read Log" & Environment.NewLine & Environment.NewLine & "Read logged data back from device.")
        ' SetToolTip replaces any earlier text for the same control, so TextboxTag ends up showing
        ' only this Tag Number tip.
        ToolTip1.SetToolTip(TextboxTag, "Tag Number" & Environment.NewLine & Environment.NewLine & "Sets HART device tag number.")
        ToolTip1.SetToolTip(TagDateDay, "Day" & Environment.NewLine & Environment.NewLine & "Set day part of device date.")
        ToolTip1.SetToolTip(TagDatemonth, "Month" & Environment.NewLine & Environment.NewLine & "Set month part of device date.")
        ToolTip1.SetToolTip(TagDateyear, "Year" & Environment.NewLine & Environment.NewLine & "Set year part of device date.")
        ToolTip1.SetToolTip(TextboxDescription, "Description" & Environment.NewLine & Environment.NewLine & "Set HART device description.")
        ToolTip1.SetToolTip(cboPollingAddress, "Polling Address" & Environment.NewLine & Environment.NewLine & "Set HART device polling address.")
        ToolTip1.SetToolTip(TextBoxMessage, "Message" & Environment.NewLine & Environment.NewLine & "Set message.")
        ToolTip1.SetToolTip(FinalAssyNumber, "Final Assembly Number" & Environment.NewLine & Environment.NewLine & "Set HART device final assembly number.")
        ToolTip1.SetToolTip(TextBoxLongTag, "Long Tag" & Environment.NewLine & Environment.NewLine & "Set HART device long tag.")
        ToolTip1.SetToolTip(CfgChangeCount, "Config Counter" & Environment.NewLine & Environment.NewLine & "Number of time HART has re configured device.")
        ToolTip1.SetToolTip(lblUN_ID, "Transmitter ID" & Environment.NewLine & Environment.NewLine & "Unique transmitter identity.")
        ToolTip1.SetToolTip(lblSerialNumber_1, "Transducer" & Environment.NewLine & Environment.NewLine & "Enter transducer serial number.")

        ToolTip1.SetToolTip(SetSerialNumber, "Set" & Environment.NewLine & Environment.NewLine & "Set transducer serial number.")
        ToolTip1.SetToolTip(WriteProtect, "Write Protect" & Environment.NewLine & Environment.NewLine & "Enable HART write protect.")

        DataGrid.Visible = False

        DefaultToEditor()

        Dim c4 As ColumnHeader

        loading = True

        Dim c1 As New ColumnHeader()
        Dim c2 As New ColumnHeader()
        Dim c3 As New ColumnHeader()

        Dim cTC As New ColumnHeader()
        Dim cRTD As New ColumnHeader()

        c1.Text = "C1"
        c1.TextAlign = HorizontalAlignment.Center
        c1.Width = 200

        c2.Text = "c2"
        c2.TextAlign = HorizontalAlignment.Center
        c2.Width = 150

        c3.Text = "c3"
        c3.TextAlign = HorizontalAlignment.Left
        c3.Width = 150

        c4 = New ColumnHeader()
        c4.Text = "c4"
        c4.TextAlign = HorizontalAlignment.Left
        c4.Width = 150

        cTC.Text = "TC"
        cTC.TextAlign = HorizontalAlignment.Left
        cTC.Width = 275

        cRTD.Text = "RTD"
        cRTD.TextAlign = HorizontalAlignment.Left
        cRTD.Width = 275

        Dim AdvTCC1 As New ColumnHeader()
        Dim AdvTCC2 As New ColumnHeader()
        Dim AdvTCC3 As New ColumnHeader()
        Dim AdvTCC4 As New ColumnHeader()

        AdvTCC1.Text = "C5"
        AdvTCC1.TextAlign = HorizontalAlignment.Center
        AdvTCC1.Width = 100

        AdvTCC2.Text = "C6"
        AdvTCC2.TextAlign = HorizontalAlignment.Center
        AdvTCC2.Width = 100

        AdvTCC3.Text = "C7"
        AdvTCC3.TextAlign = HorizontalAlignment.Left
        AdvTCC3.Width = 150

        AdvTCC4.Text = "C8"
        AdvTCC4.TextAlign = HorizontalAlignment.Left
        AdvTCC4.Width = 150

        HighTrimApplied.Visible = False
        LowTrimApplied.Visible = False

        ' lblSensor_Range is a ListView. Details view is needed for the column headers to show,
        ' and only the cTC header is added to it here.
        lblSensor_Range.View = View.Details
        ' A new Font is built from the control's current font so only the style changes, to
        ' Regular.
        lblSensor_Range.Font = New Font(lblSensor_Range.Font, FontStyle.Regular)
        lblSensor_Range.Columns.Add(cTC)

        Me.Cursor = Cursors.Default

        ' The fourth entry becomes the default log rate. The combo must hold at least four items,
        ' or setting SelectedIndex throws.
        CboDataLogRate.SelectedIndex = 3
        Timer1.Enabled = True  'timer starts when load compleats

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        ' Read and Write stay visible but disabled. Live reading and its seconds controls are
        ' hidden entirely.
        ToolStripButtonWrite.Enabled = False 'show it in case people want to send after live code stop
        ToolStripButtonWrite.Visible = True  'show it in case people want to send after live code stop
        ToolStripButtonRead.Enabled = False  'show it in case people want to send after live code stop
        ToolStripButtonRead.Visible = True    'show it in case people want to send after live code stop
        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False
        ButtonMiniusSeconds.Visible = False
        ButtonPlusSeconds.Visible = False
        lblAutoReadSeconds.Visible = False

        ' Both sensor lists start on their first entry, and the RTD wiring defaults to 3-wire.
        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0
        RadioButton3Wire.Checked = True
        PanelCal.Visible = False
        ' The tag text box and message_data.tag both start as the model name. DefaultToEditor sets
        ' message_data.tag to the same value.
        TextboxTag.Text = Customise.VALNOTRA310_MODEL
        message_data.tag = Customise.VALNOTRA310_MODEL
        TextBoxMessage.Text = ""
        TextBoxLongTag.Text = ""
        TextboxDescription.Text = ""
        ' Device date defaults to day 1, month 1 and the lowest year the year control allows.
        TagDateDay.Value = 1
        TagDatemonth.Value = 1
        TagDateyear.Value = TagDateyear.Minimum
        lblManfID.Text = ""
        ' An integer is assigned to Text, so VB converts it to the string "5" for both preamble
        ' counts.
        NoPreAmblesRequest.Text = 5
        NoPreAmblesResponce.Text = 5
        ' Whether the Calibration control is shown follows Customise.CALIBRATION_ON directly.
        If Customise.CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        lblLoopEnabled.Text = "Poll address = 0, Loop Active"

        PresetOutputcheckBox.Checked = False
        PresetOutputValue.Visible = False
        DefaultToEditor()
        loading = True
        ' Mode 0 matches ScaleOff, which DefaultToEditor checks.
        process_mode = 0     '0 process off '1 process on '2 profile on
        Panel_USB_Connected_Data.Visible = False
        PanelHartInfo.Visible = False
        CboSelectSensor.SelectedIndex = 4
        RadioButtonCJAuto.Checked = True
        CboPVUnits.SelectedIndex = 32  'Deg C
        ' Both option check boxes start cleared and both sensor lists are hidden. The RTD ohms
        ' panel is shown instead of the thermocouple panel.
        Select_RTD_Type.Checked = False
        Select_TC_Type.Checked = False
        cboRTD.Visible = False
        cboTC.Visible = False
        Panel_RTD_Ohms_Select.Visible = True

        Panel_TC_Select.Visible = False

        ButtonCal50R.Visible = False                '* 50R
        ButtonCal500R.Visible = False               '* 500R
        ButtonCal2000R.Visible = False              '* 2000R
        ButtonCal10000R.Visible = False             '* 10000R

        ButtonCal200mV.Visible = False              '  -200 mV
        ButtonCal0mV.Visible = False                '  0 mV
        ButtonCal1000mV.Visible = False             '  1000 mV

        DataGrid.Visible = False  'log data

        Timer1.Enabled = True

        ' Only element 150 of each log array is zeroed. Each array must have an upper bound of at
        ' least 150, or this throws IndexOutOfRangeException.
        log_state(150) = 0

        log_PV(150) = 0
        log_mA(150) = 0
        log_PV(150) = 0
        log(150) = 0

        ' All mA trim controls start hidden.
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False

        ' The transmitter ID label starts as fixed text with asterisk fields, not a read identity.
        lblUN_ID.Text = "84 - EF - ** - ** - **"

        ' Clearing loading last means every control change above happens while the flag is still
        ' True.
        loading = False

    End Sub
    ''' <summary>
    ''' Resets the editor's configuration to defaults without touching the device. It fills module
    ''' arrays and the shared Globals configs, then recomputes the PV display and profile. It always
    ''' ends with loading False, whatever the caller had it set to.
    ''' </summary>
    Public Sub DefaultToEditor()  '22'

        Dim Folder As New specialfolder

        ' With Resume Next, any statement that raises an error is skipped and the next one runs. A
        ' failed file load or array write therefore does not stop the rest of the defaults from
        ' being applied.
        On Error Resume Next

        Dim sensor As String = Nothing

        ' Actual and trim values are equal at both 4 mA and 20 mA, so the trim points start with
        ' no correction.
        loopCurrentTrimPoint.lowerActual = 4
        loopCurrentTrimPoint.lowerTrim = 4

        loopCurrentTrimPoint.upperActual = 20
        loopCurrentTrimPoint.upperTrim = 20

        '************************************************8

        loopCurrentTrim.m = 1.0
        loopCurrentTrim.n = 0


        ' Input slots 0 to 4 hold units. Slots 3 and 4 are both Deg C, and they receive the
        ' thermocouple and RTD ranges below.
        input_units(0) = "ohms"       'res
        input_units(1) = "%"          '2
        input_units(2) = "mV"         ' volts
        input_units(3) = "Deg C"      '5
        input_units(4) = "Deg C"      '5


        in_min(0) = 10
        in_min(1) = -0.1
        in_min(2) = -100
        in_min(3) = -1020


        in_max(0) = 10050
        in_max(1) = 100.1
        in_max(2) = 150
        in_max(3) = 1020


        ' Process limits are set only for slots 0 to 2 here. Slots 3 and 4 come from the XML
        ' configs below.
        min_process(0) = 0
        min_process(1) = -0.1
        min_process(2) = -1005

        max_process(0) = 10500
        max_process(1) = 100.1
        max_process(2) = 1005

        '***Type K Dev 1*******************************
        Me.Cursor = Cursors.WaitCursor

        ' The path is the common application data folder, then the supplier name from Customise,
        ' then a fixed subpath to the Type K master file.
        sensor = Folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        get_hart_tc_xml(sensor)    'using  the   built in Globals.HART_TC_CONFIG

        ' Units and the active byte are forced after the file loads, so they hold these values
        ' whatever the file contained.
        Globals.HART_TC_CONFIG.units = "Deg C"
        Globals.HART_TC_CONFIG.config_input_byte(0) = 1               'active  type    0 = NONE  1 = active = 2 placive

        ' The first four config floats are copied in order: input min, input max, process min,
        ' process max. They go into slot 3.
        in_min(3) = (Globals.HART_TC_CONFIG.config_input_float(0))
        in_max(3) = (Globals.HART_TC_CONFIG.config_input_float(1))

        min_process(3) = (Globals.HART_TC_CONFIG.config_input_float(2))
        max_process(3) = (Globals.HART_TC_CONFIG.config_input_float(3))


        '********************RTD*******************************************************************************

        sensor = Folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        ' Same sequence as the thermocouple load, but from the PT100 master file into
        ' Globals.HART_RTD_CONFIG. The results land in slot 4.
        get_hart_rtd_xml(sensor)           'using  the   built in Globals.HART_RTD_CONFIG

        Globals.HART_RTD_CONFIG.units = "Deg C"
        Globals.HART_RTD_CONFIG.config_input_byte(0) = 1               'active  type    0 = NONE  1 = active = 2 placive

        in_min(4) = Globals.HART_RTD_CONFIG.config_input_float(0)
        in_max(4) = Globals.HART_RTD_CONFIG.config_input_float(1)

        min_process(4) = Globals.HART_RTD_CONFIG.config_input_float(2)
        max_process(4) = Globals.HART_RTD_CONFIG.config_input_float(3)


        '**** Profile data** ************************************************'

        Globals.HART_PROFILE_CONFIG.fp(0) = -210.0
        ' fp entries are set as equal adjacent pairs: (-210, -210), (0, 0), (100, 100) and (860,
        ' 860). Each point maps a value to itself.
        Globals.HART_PROFILE_CONFIG.fp(1) = -210.0


        Globals.HART_PROFILE_CONFIG.fp(2) = 0.0
        Globals.HART_PROFILE_CONFIG.fp(3) = 0.0

        Globals.HART_PROFILE_CONFIG.fp(4) = 100.0
        Globals.HART_PROFILE_CONFIG.fp(5) = 100.0
        Globals.HART_PROFILE_CONFIG.fp(6) = 860.0
        Globals.HART_PROFILE_CONFIG.fp(7) = 860.0

        ' Entries 8 to 43 are zeroed, so the fp array needs an upper bound of at least 43.
        For sens_count As Integer = 8 To 43
            Globals.HART_PROFILE_CONFIG.fp(sens_count) = 0
        Next

        Globals.HART_PROFILE_CONFIG.units = "Deg C"
        ' The profile range floats repeat the first and last fp values, -210 and 860, for both
        ' input and output.
        Globals.HART_PROFILE_CONFIG.config_input_float(0) = -210
        Globals.HART_PROFILE_CONFIG.config_input_float(1) = 860
        Globals.HART_PROFILE_CONFIG.config_input_float(2) = -210
        Globals.HART_PROFILE_CONFIG.config_input_float(3) = 860
        Globals.HART_PROFILE_CONFIG.config_input_byte(0) = 1 'enabled
        Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 0 'default
        Globals.HART_PROFILE_CONFIG.config_input_byte(2) = 4 '(+) 4 segments
        Globals.HART_PROFILE_CONFIG.config_input_byte(3) = 0 '()default
        '******************************************************************

        'bias
        Me.Cursor = Cursors.Default

        '*** Damp ************************************************************************************************
        hart_device_block_comms.hart_float(0) = 0.2             'adamp   (0.2 second)
        ' The PV trim value and the loop raw value both start at zero.
        hart_device_block_comms.hart_float(1) = 0.0             'pv trim value
        hart_device_block_comms.hart_float(2) = 0.0             'Loop raw value
        '**** Low cut off (Set when 'Preset Output' option is left checked.
        hart_device_block_comms.hart_float(3) = 12000           'Low current limit (mA)
        hart_device_block_comms.hart_float(4) = 12000           'High current limit(mA)

        '*** Output info*****************************************************************************
        hart_device_block_comms.hart_float(5) = 20.0            'loop current value.   mA         float4_read(5)      'Loop current value.   mA

        ' Floats 6 to 12 are fixed defaults. Their meanings are given in the side notes on each
        ' line.
        hart_device_block_comms.hart_float(6) = 3.5             'Loop current range (mA)          float4_read(6)     'Loop raw value
        hart_device_block_comms.hart_float(7) = 23.0            'Min current limit action.         float4_read(7)    'bias
        hart_device_block_comms.hart_float(8) = 12.0            'Max current limit action.         float4_read(8)    'damp
        hart_device_block_comms.hart_float(9) = 23.0            'Preset output loop action         float4_read(9)
        hart_device_block_comms.hart_float(10) = 0.0            'Preset output loop value          float4_read(9)
        hart_device_block_comms.hart_float(11) = 100            'Frequency %(0 - 100)Used for multi-dropout only   '  0  1  0
        hart_device_block_comms.hart_float(12) = 0.0


        ' hart_int slots 0 to 2, 4, 5, 9 and 10 are set here. Slots 3 and 6 to 8 keep whatever
        ' they already held.
        hart_device_block_comms.hart_int(0) = 0
        hart_device_block_comms.hart_int(1) = 0
        hart_device_block_comms.hart_int(2) = 0
        hart_device_block_comms.hart_int(5) = 4             '20   'units code  default = mA
        hart_device_block_comms.hart_int(4) = 0
        hart_device_block_comms.hart_int(9) = 1
        hart_device_block_comms.hart_int(10) = 1

        ' The scaling and segment panels are hidden to match process mode off.
        PanelScaling.Visible = False
        PanelSegments.Visible = False
        DataGridChannel.Visible = False

        ' Checking ScaleOff is wrapped in loading True and False. Setting loading False here is
        ' why the Load handler has to raise it again after each call.
        loading = True

        ScaleOff.Checked = True

        loading = False

        ' The message record is reset to the model tag with an empty message, long tag and
        ' description.
        message_data.tag = Customise.VALNOTRA310_MODEL
        message_data.message = ""
        message_data.long_tag = ""
        message_data.description = ""


        ' The PV signal data is updated first, then the profile is calculated. The output units
        ' label and the grid are drawn after that.
        update_for_PV_signal_change()
        calculate_lin_profile()
        lblPV_Out_Range_Units.Text = "Deg C"
        Draw_X_Y_Grid_1()

        If loading = False Then
            calculate_lin_profile()
            config_to_editor()
        End If

    End Sub
End Class
