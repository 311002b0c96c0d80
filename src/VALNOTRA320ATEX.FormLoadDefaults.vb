' Sets up the VALNOTRA320ATEX configuration form when it opens and then watches for the
' configuration lead. The Load handler may first show a ground-loop warning dialog. It then sets
' tooltips, list columns and default control states, and calls DefaultToEditor. DefaultToEditor
' fills the shared range arrays, the TC, RTD and profile configs, the HART block values and the
' display model with defaults, partly from two XML linearisation files. The shared loading flag is
' raised while defaults are written to controls, and dropped once, at the end of Load. Timer1_Tick
' then polls the lead on every tick, with the timer stopped while each check runs.
Imports System.IO
Imports System.IO.Ports
Imports SysaRex.Advanced
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports SysaRex.Customise
Imports SysaRex.ExtensionMethods

Partial Public Class VALNOTRA320ATEX
    Inherits Form

    ''' <summary>
    ''' Builds the form's starting state in a fixed order: the optional warning dialog, timers,
    ''' tooltips, a first DefaultToEditor pass, control defaults, a second DefaultToEditor pass, and
    ''' more control defaults. loading is left False only by the last line.
    ''' </summary>
    Private Sub VALNOTRA320_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        LoadStrings()

        ' The ground-loop warning is shown only while VALNOTRA320Alert reads False. Timer1 is stopped
        ' first so no connection check runs behind the modal dialog.
        If Not CBool(My.Settings.VALNOTRA320Alert) Then
            Timer1.Enabled = False
            My.Settings.groundloopwarningproductcode = "VALNOTRA320(X)"
            loading = True
            Dim MyForm As New VALNOTRA320GroundWarning
            MyForm.ShowDialog()
            MyForm.Dispose()

        End If

        ' Timer1 is turned back on whether or not the dialog ran. Its ticks are handled on the UI
        ' thread, so none can run before Load returns.
        Timer1.Enabled = True

        ' Clearing title and units on all three configs means each one carries only what
        ' DefaultToEditor or a device read writes to it next.
        HART_RTD_CONFIG.title = Nothing
        HART_TC_CONFIG.title = Nothing
        HART_PROFILE_CONFIG.title = Nothing

        HART_RTD_CONFIG.units = Nothing
        HART_TC_CONFIG.units = Nothing
        HART_PROFILE_CONFIG.units = Nothing

        ' Timer5 is stopped first, then started at a 200 ms interval only when the Warning control
        ' is visible.
        Timer5.Enabled = False
        If Warning.Visible = True Then
            Timer5.Interval = 200
            Timer5.Enabled = True
        ElseIf Warning.Visible = False Then
            Timer5.Enabled = False
        End If

        ' The caption joins the model and title strings with a space, e.g. "<model> <title>".
        Text = VALNOTRA320_MODEL + " " + VALNOTRA320_TITLE

        ' A single ToolTip instance serves every control below. Each tip is a heading, a blank
        ' line and then a description. ShowAlways lets tips appear even when the form is not the
        ' active window.
        Dim toolTip1 As New ToolTip()
        toolTip1.ShowAlways = True

        'SENSOR A TOOL TIPS
        toolTip1.SetToolTip(CboSelectSensor, "Select Sensor" & Environment.NewLine & Environment.NewLine &
                "Select desired sensor type from a list.")

        toolTip1.SetToolTip(ConnectionDiagramButton, "Connection Diagram" & Environment.NewLine & Environment.NewLine &
                "View all wiring connections for device.")

        toolTip1.SetToolTip(lblSensor_Range, "Sensor Range" & Environment.NewLine & Environment.NewLine &
                "Displays sensor range and other specific sensor options.")

        toolTip1.SetToolTip(SensorOffset, "Sensor A Offset" & Environment.NewLine & Environment.NewLine & "Set sensor A offset value.")


        toolTip1.SetToolTip(butSenBBurnLow, "Sensor A Burnout Low" & Environment.NewLine & Environment.NewLine & "Set sensor A burnout to the lowest possible value.")
        toolTip1.SetToolTip(ButtonSensorAHigh, "Sensor A Burnout High" & Environment.NewLine & Environment.NewLine & "Set sensor A burnout to the highest possible value.")

        toolTip1.SetToolTip(SensorA_Fail, "Sensor A Burnout" & Environment.NewLine & Environment.NewLine & "Set a custom value for the sensor A burnout value.")


        toolTip1.SetToolTip(Setpoint, "Setpoint Value" & Environment.NewLine & Environment.NewLine &
                "Single sensor = setpoint, Dual = combined result.")

        toolTip1.SetToolTip(PresetInput, "Preset Sensor" & Environment.NewLine & Environment.NewLine &
                "Preset sensor signal to the assigned setpoint value.")

        toolTip1.SetToolTip(Select_RTD_Type, "Resistance Options" & Environment.NewLine & Environment.NewLine & "Set RTD sensor options.")


        toolTip1.SetToolTip(cboRTD, "RTD Sensor Selection" & Environment.NewLine & Environment.NewLine & "Set desired RTD sensor type from a list.")

        toolTip1.SetToolTip(RadioButton2Wire, "RTD Sensor 2 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 2 wire RTD sensor.")
        toolTip1.SetToolTip(RadioButton3Wire, "RTD Sensor 3 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 3 wire RTD sensor.")
        toolTip1.SetToolTip(RadioButton4Wire, "RTD Sensor 4 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 4 wire RTD sensor.")

        toolTip1.SetToolTip(SensorOffset_2, "Sensor B offset" & Environment.NewLine & Environment.NewLine & "Set sensor B offset value.")

        toolTip1.SetToolTip(Select_TC_Type, "Thermocouple Options" & Environment.NewLine & Environment.NewLine &
                "Set thermocouple sensor options.")

        toolTip1.SetToolTip(cboTC, "Thermocouple Sensor Selection" & Environment.NewLine & Environment.NewLine & "Set desired thermocouple sensor type from a list.")

        toolTip1.SetToolTip(RadioButtonCJAuto, " Auto Cold Junction" & Environment.NewLine & Environment.NewLine & "Set cold junction to automatically track temperature.")
        toolTip1.SetToolTip(RadioButtonCJFixed, "Fixed Cold Junction" & Environment.NewLine & Environment.NewLine & "Set cold junction to a fixed value.")

        toolTip1.SetToolTip(FixedCJ_value, "Fixed Cold Junction Value" & Environment.NewLine & Environment.NewLine & "Set cold junction to a fixed value when selected.")


        toolTip1.SetToolTip(butSenBBurnLow, "Sensor B Burnout Low" & Environment.NewLine & Environment.NewLine & "Set sensor B burnout to the lowest possible value.")
        toolTip1.SetToolTip(butSenBBurnHigh, "Sensor B Burnout Highest" & Environment.NewLine & Environment.NewLine & "Set sensor B burnout to the highest possible value.")


        toolTip1.SetToolTip(SensorB_fail, "Sensor B Burnout" & Environment.NewLine & Environment.NewLine & "Set a custom value from the sensor B burnout value.")

        toolTip1.SetToolTip(ScaleOff, "Process Off" & Environment.NewLine & Environment.NewLine & "Set process mode as off.")
        toolTip1.SetToolTip(ScaleOn, "Process Scale" & Environment.NewLine & Environment.NewLine & "Set process mode as scale.")
        toolTip1.SetToolTip(ScalieProfileOn, "Process Profile" & Environment.NewLine & Environment.NewLine & "Set process mode as profile and open linearization table.")


        toolTip1.SetToolTip(CboPVUnits, "Process Units" & Environment.NewLine & Environment.NewLine & "Set desired process units.")

        toolTip1.SetToolTip(Lbl_Profile_in_Range, "Pre Process" & Environment.NewLine & Environment.NewLine & "Displays pre process range.")
        toolTip1.SetToolTip(Lbl_Profile_out_Range, "Process" & Environment.NewLine & Environment.NewLine & "Displays process range.")

        toolTip1.SetToolTip(ProfileInLo, "Low Scale" & Environment.NewLine & Environment.NewLine & "Set low scale pre process value.")
        toolTip1.SetToolTip(ProfileInHi, "High Scale" & Environment.NewLine & Environment.NewLine & "Set high scale pre process value.")

        toolTip1.SetToolTip(ProfileOutLo, "Low Scale" & Environment.NewLine & Environment.NewLine & "Set low scale post process value.")
        toolTip1.SetToolTip(ProfileOutHi, "High Scale" & Environment.NewLine & Environment.NewLine & "Set high scale post process value.")

        toolTip1.SetToolTip(segments, "Points" & Environment.NewLine & Environment.NewLine & "Set the amount of data points there are in the linearization table.")

        toolTip1.SetToolTip(DegC2DegC, "°C" & Environment.NewLine & Environment.NewLine & "Convert process range to °C.")
        toolTip1.SetToolTip(DegC2DegF, "°F" & Environment.NewLine & Environment.NewLine & "Convert process range to °F.")
        toolTip1.SetToolTip(DegC2K, "K" & Environment.NewLine & Environment.NewLine & "Convert process range to K.")
        toolTip1.SetToolTip(DegC2DegR, "°R" & Environment.NewLine & Environment.NewLine & "Convert process range to °R.")

        toolTip1.SetToolTip(DegC2DegFunits, "°F" & Environment.NewLine & Environment.NewLine & "Convert to temperature difference.")
        toolTip1.SetToolTip(DegC2DegRunit, "°R" & Environment.NewLine & Environment.NewLine & "Convert to temperature difference.")

        toolTip1.SetToolTip(filter, "Damping" & Environment.NewLine & Environment.NewLine & "Set damping value in seconds (Time to reach 60% of output change).")


        toolTip1.SetToolTip(lblPV_Out_Range_Units, "Output Value" & Environment.NewLine & Environment.NewLine & "Displays PV units.")

        toolTip1.SetToolTip(PVLow, "Low ( 4 mA)" & Environment.NewLine & Environment.NewLine & "Sets low value for the (4 to 20) mA span.")
        toolTip1.SetToolTip(PVHigh, "High (20 mA)" & Environment.NewLine & Environment.NewLine & "Sets high value for the (4 to 20) mA span.")


        toolTip1.SetToolTip(PresetOutputcheckBox, "Fixed Loop" & Environment.NewLine & Environment.NewLine & "Sets loop to a fixed value.")

        toolTip1.SetToolTip(PresetOutputValue, "Fixed Loop" & Environment.NewLine & Environment.NewLine & "Value at which loop is fixed at.")


        toolTip1.SetToolTip(MinLoopCurrent, "Low Current Limit" & Environment.NewLine & Environment.NewLine & "Set minimum mA limit.")
        toolTip1.SetToolTip(MaxLoopCurrent, "High Current Limit" & Environment.NewLine & Environment.NewLine & "Set maximum mA limit.")

        toolTip1.SetToolTip(TxtMinPV, " Min PV" & Environment.NewLine & Environment.NewLine & "Minimum PV value that the device can reach.")
        toolTip1.SetToolTip(TxtMaxPV, "Max PV" & Environment.NewLine & Environment.NewLine & "Maximum PV value that the device can reach.")

        toolTip1.SetToolTip(ButtonResetOperationData, "Reset" & Environment.NewLine & Environment.NewLine & "Resets number of power ups, minimum PV & maximum PV values.")

        toolTip1.SetToolTip(TxtTotalOperationTime, "Operation Time" & Environment.NewLine & Environment.NewLine & "Displays operation time since the device was manufactured.")
        toolTip1.SetToolTip(TxtOperationTime, "Calibration Time" & Environment.NewLine & Environment.NewLine & "Displays operation time since the device was calibrated.")

        toolTip1.SetToolTip(LblCalDate, "Calibration Date" & Environment.NewLine & Environment.NewLine & "Displays date of calibration.")
        toolTip1.SetToolTip(txtCalCertNumber, "Calibration Certificate Number" & Environment.NewLine & Environment.NewLine & "Displays or enter calibration certificate number.")
        toolTip1.SetToolTip(txtCalBy, "Calibration By" & Environment.NewLine & Environment.NewLine & "Displays or enter who calibrated device.")

        toolTip1.SetToolTip(ButtonResetCalDate, "Set Calibration Data" & Environment.NewLine & Environment.NewLine & "Write to device the entered calibration data.")

        toolTip1.SetToolTip(ButtonReadHistory, "Refresh" & Environment.NewLine & Environment.NewLine & "Refresh operation and calibration data on the form.")

        toolTip1.SetToolTip(SaveAllDataToPC, "Save Data" & Environment.NewLine & Environment.NewLine & "Save the transducer data to a text file.")


        toolTip1.SetToolTip(TextboxTag, "Log Rate" & Environment.NewLine & Environment.NewLine & "Set the rate in which the device logs data at.")
        toolTip1.SetToolTip(TextboxTag, "Start Log" & Environment.NewLine & Environment.NewLine & "Clear old log and start recording a new one.")
        toolTip1.SetToolTip(TextboxTag, "Read Log" & Environment.NewLine & Environment.NewLine & "Read logged data back from device.")

        toolTip1.SetToolTip(TextboxTag, "Tag Number" & Environment.NewLine & Environment.NewLine & "Sets HART device tag number.")
        ' First default pass. DefaultToEditor clears loading itself, so its final set_lin_profile
        ' and config_to_editor calls run here.
        DefaultToEditor()
        loading = True

        ' Ten column headers are created with fixed text, alignment and width.
        Dim columnHeader2 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader4 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader5 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader6 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader1 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader3 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        columnHeader2.Text = "C1"
        columnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        columnHeader2.Width = 200
        columnHeader4.Text = "c2"
        columnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        columnHeader4.Width = 150
        columnHeader5.Text = "c3"
        columnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        columnHeader5.Width = 150
        columnHeader6.Text = "c4"
        columnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        columnHeader6.Width = 150
        columnHeader1.Text = "TC"
        columnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        columnHeader1.Width = 275
        columnHeader3.Text = "RTD"
        columnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        columnHeader3.Width = 275
        Dim columnHeader7 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader8 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader9 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        Dim columnHeader10 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader
        columnHeader7.Text = "C5"
        columnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        columnHeader7.Width = 100
        columnHeader8.Text = "C6"
        columnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        columnHeader8.Width = 100
        columnHeader9.Text = "C7"
        columnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        columnHeader9.Width = 150
        columnHeader10.Text = "C8"
        columnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        columnHeader10.Width = 150

        HighTrimApplied.Visible = False
        LowTrimApplied.Visible = False

        ' lblSensor_Range is a list view. Details view with a single "TC" column, 275 pixels wide,
        ' makes it show the sensor range as rows of text.
        lblSensor_Range.View = View.Details
        lblSensor_Range.Font = New Font(lblSensor_Range.Font, FontStyle.Regular)
        lblSensor_Range.Columns.Add(columnHeader1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Timer1.Enabled = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        ' Read and Write start disabled while staying visible. The live-read controls start both
        ' disabled and hidden.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False
        ButtonMiniusSeconds.Visible = False
        ButtonPlusSeconds.Visible = False
        lblAutoReadSeconds.Visible = False
        ' Both sensor lists start at their first entry, and 3-wire is the default RTD connection.
        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0
        RadioButton3Wire.Checked = True
        PanelCal.Visible = False

        ' The HART tag and the message_data record both default to the model string. The message,
        ' long tag and description start empty.
        TextboxTag.Text = VALNOTRA320_MODEL
        message_data.tag = VALNOTRA320_MODEL

        TextBoxMessage.Text = ""
        TextBoxLongTag.Text = ""
        TextboxDescription.Text = ""

        ' The tag date starts at day 1, month 1 and the earliest year the year control allows.
        TagDateDay.Value = 1
        TagDatemonth.Value = 1
        TagDateyear.Value = TagDateyear.Minimum

        lblManfID.Text = ""

        ' HART request and response preamble counts both default to 5.
        NoPreAmblesRequest.Text = 5
        NoPreAmblesResponce.Text = 5

        ' The calibration area is visible only while CALIBRATION_ON is True.
        If Not CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        ' Poll address 0 is the HART address at which the loop current stays active, so the label
        ' and the unchecked fixed-output box agree.
        lblLoopEnabled.Text = "Poll address = 0, Loop Active"
        PresetOutputcheckBox.Checked = False
        PresetOutputValue.Visible = False

        ' DefaultToEditor ends with loading False; it is set again so the control defaults below do not
        ' run their change handlers (config_to_editor would show a device not yet read).
        DefaultToEditor()
        loading = True
        ' process_mode 0 goes with the ScaleOff state that DefaultToEditor checked.
        process_mode = 0
        PanelHartInfo.Visible = False
        ' These list indices are set while loading is True, so any handler that tests loading
        ' treats them as defaults.
        CboSelectSensor.SelectedIndex = 4
        RadioButtonCJAuto.Checked = True
        CboPVUnits.SelectedIndex = 32
        Select_RTD_Type.Checked = False
        Select_TC_Type.Checked = False
        cboRTD.Visible = False
        cboTC.Visible = False

        ' The RTD/ohms selection panel is shown and the thermocouple panel hidden.
        Panel_RTD_Ohms_Select.Visible = True
        Panel_TC_Select.Visible = False
        mADisplay.SelectedIndex = 3
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False
        Timer1.Enabled = True

        ' Only element 150 of each log array is written here.
        log_state(150) = 0
        log_PV(150) = 0.0
        log_mA(150) = 0.0
        log_PV(150) = 0.0
        log(150) = 0.0
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
        ' The asterisk groups in the unique-ID label stay until a device's ID is shown.
        lblUN_ID.Text = "84 - EF - ** - ** - **"
        mADisplay.SelectedIndex = 3
        ' loading goes False only here, after every default has been written. Control events
        ' raised after this point act as user edits.
        loading = False

    End Sub
    ''' <summary>
    ''' Resets the editor's data model to defaults. It seeds range arrays indexed 0 to 4, where
    ''' index 3 is thermocouple and index 4 is RTD, loads the TC and RTD defaults from XML, builds a
    ''' 4-point profile and sets HART and display values. It then refreshes the editor when loading
    ''' is False at the end.
    ''' </summary>
    Sub DefaultToEditor()
        Dim default_path_and_file As String
        Dim folderHelper As New specialfolder
        ' With On Error Resume Next, any failing statement, such as an XML load, is skipped and
        ' the method carries on. Values it would have set keep whatever they held before.
        On Error Resume Next

        default_path_and_file = Nothing

        'default lin for process variable block
        hart_device_block_comms.loopCurrentTrimPoint.lowerActual = 4
        hart_device_block_comms.loopCurrentTrimPoint.lowerTrim = 4

        hart_device_block_comms.loopCurrentTrimPoint.upperActual = 20
        hart_device_block_comms.loopCurrentTrimPoint.upperTrim = 20

        hart_device_block_comms.loopCurrentTrim.m = 1
        hart_device_block_comms.loopCurrentTrim.n = 0

        ' input_units is indexed like in_min, in_max, min_process and max_process: 0 ohms, 1 %, 2
        ' mV, 3 thermocouple, 4 RTD.
        input_units(0) = "ohms"
        input_units(1) = "%"
        input_units(2) = "mV"
        input_units(3) = "Deg C"
        input_units(4) = "Deg C"



        ' in_min(3) and in_max(3) get literal values here, but the thermocouple XML values
        ' overwrite them below.
        in_min(0) = 10            '10 ohms
        in_min(1) = -0.1
        in_min(2) = -100
        in_min(3) = -1020         '-1020 degs C

        in_max(0) = 10500          '10500 ohms
        in_max(1) = 100.1
        in_max(2) = 150          '150 Degs C
        in_max(3) = 1020            '1020 Degs C

        ' Process limits are written here only for indices 0 to 2. Indices 3 and 4 come from the
        ' XML configs.
        min_process(0) = 0           '0
        min_process(1) = -0.1
        min_process(2) = -1005
        max_process(0) = 10500     '10500 ohms
        max_process(1) = 100.1
        max_process(2) = 1005

        ' The wait cursor covers the two XML loads and is reset to the default once the profile is
        ' built.
        Me.Cursor = Cursors.WaitCursor

        ' The path is the machine-wide common application-data folder, then Supplier_Name, then a
        ' fixed subfolder chain ending in the thermocouple master file.
        default_path_and_file = folderHelper.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        'Call HARD CODED file
        get_hart_tc_xml(default_path_and_file)

        'COPY DATA XML VAR TO CONFIG VAR
        HART_TC_CONFIG.units = "Deg C"
        ' Units are set after get_hart_tc_xml returns, so whatever the file supplied for units and
        ' the first input byte is replaced with "Deg C" and 1.
        HART_TC_CONFIG.config_input_byte(0) = 1 '1 for Deg C, 2 for F

        ' The first four XML floats fill one slot of each range array: input min, input max,
        ' process min, process max. For example, config_input_float(2) becomes min_process(3).
        in_min(3) = HART_TC_CONFIG.config_input_float(0)
        in_max(3) = HART_TC_CONFIG.config_input_float(1)
        min_process(3) = HART_TC_CONFIG.config_input_float(2)
        max_process(3) = HART_TC_CONFIG.config_input_float(3)

        ' The RTD defaults are loaded from the same folder and copied the same way, but into index
        ' 4.
        default_path_and_file = folderHelper.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        'Call HARD CODED file
        get_hart_rtd_xml(default_path_and_file)
        'COPY DATA XML VAR TO CONFIG VAR
        HART_RTD_CONFIG.units = "Deg C"
        HART_RTD_CONFIG.config_input_byte(0) = 1

        ' config_input_float(0) to (3) go to in_min, in_max, min_process and max_process at index
        ' 4, in that order.
        in_min(4) = HART_RTD_CONFIG.config_input_float(0)
        in_max(4) = HART_RTD_CONFIG.config_input_float(1)
        min_process(4) = HART_RTD_CONFIG.config_input_float(2)
        max_process(4) = HART_RTD_CONFIG.config_input_float(3)

        '------------------------------------------------------
        'fp() is the linearisation table/ lin tab
        'Create default profile setup 
        HART_PROFILE_CONFIG.fp(0) = -210 'Pre process low
        HART_PROFILE_CONFIG.fp(1) = -210  'pre process hi
        HART_PROFILE_CONFIG.fp(2) = 0  'Process low
        HART_PROFILE_CONFIG.fp(3) = 0     ' Process high
        HART_PROFILE_CONFIG.fp(4) = 100   'scale low
        HART_PROFILE_CONFIG.fp(5) = 100  'scale high (0.1 means multiply by 0.1)
        HART_PROFILE_CONFIG.fp(6) = 860   'scale low
        HART_PROFILE_CONFIG.fp(7) = 860   'scale high (0.1 means multiply by 0.1)
        ' Entries 8 to 43 are zeroed, so fp must hold at least 44 elements. No values from an
        ' earlier profile survive past the four default points.
        For i As Integer = 8 To 43
            HART_PROFILE_CONFIG.fp(i) = 0
        Next

        ' Input and output ranges are both -210 to 860 in Deg C.
        HART_PROFILE_CONFIG.units = "Deg C"
        HART_PROFILE_CONFIG.config_input_float(0) = -210
        HART_PROFILE_CONFIG.config_input_float(1) = 860
        HART_PROFILE_CONFIG.config_input_float(2) = -210
        HART_PROFILE_CONFIG.config_input_float(3) = 860
        HART_PROFILE_CONFIG.config_input_byte(0) = 1
        HART_PROFILE_CONFIG.config_input_byte(1) = 0
        HART_PROFILE_CONFIG.config_input_byte(2) = 4 'seg_number
        HART_PROFILE_CONFIG.config_input_byte(3) = 0

        ' The cursor is back to normal before the plain value writes that follow.
        Me.Cursor = Cursors.Default
        ' Thirteen HART float defaults, indices 0 to 12, are written in order.
        hart_device_block_comms.hart_float(0) = 0.2
        hart_device_block_comms.hart_float(1) = 0
        hart_device_block_comms.hart_float(2) = 0
        hart_device_block_comms.hart_float(3) = 12000.0
        hart_device_block_comms.hart_float(4) = 12000.0
        hart_device_block_comms.hart_float(5) = 20
        hart_device_block_comms.hart_float(6) = 3.5
        hart_device_block_comms.hart_float(7) = 23.0
        hart_device_block_comms.hart_float(8) = 12.0
        hart_device_block_comms.hart_float(9) = 23.0
        hart_device_block_comms.hart_float(10) = 0
        hart_device_block_comms.hart_float(11) = 100
        hart_device_block_comms.hart_float(12) = 0


        ' Note display bits are numbered from left to right MSB first.
        hart_device_block_comms.hart_int(0) = 0 '   //(0)     Follow Tx requests of display bits height  
        hart_device_block_comms.hart_int(1) = 0 ' (1)     Update display high speed bit default
        hart_device_block_comms.hart_int(2) = 0 '   //(2)     Display refresh rate bit
        hart_device_block_comms.hart_int(5) = 4  ' //(3)
        hart_device_block_comms.hart_int(4) = 0 ' //(4)     Point position bit
        hart_device_block_comms.hart_int(7) = 0 '  //(5)     Process variable bit
        hart_device_block_comms.hart_int(9) = 1 '  //(6)     Sensor A
        hart_device_block_comms.hart_int(10) = 0 ' Sensor B  //(7)
        hart_device_block_comms.hart_int(13) = 3 '  //(8)
        hart_device_block_comms.hart_int(14) = 1 '  //(9)     Display units scaling
        'Update the model
        VALNOTRA320_display.display_message_float(0) = 0.0
        VALNOTRA320_display.display_message_float(1) = 10.0
        VALNOTRA320_display.display_message_float(2) = 20.0
        VALNOTRA320_display.display_message_float(3) = 40.0
        VALNOTRA320_display.display_message_float(4) = 60.0
        VALNOTRA320_display.display_message_float(5) = 80.0
        VALNOTRA320_display.display_message_float(6) = 90.0
        VALNOTRA320_display.display_message_float(7) = 100.0
        ' Seven default message texts are set for indices 0 to 6.
        VALNOTRA320_display.display_message(0) = "MSG 1 ENTER YOUR TEXT HERE     "
        VALNOTRA320_display.display_message(1) = "MSG 2 UPTO 32 CHARACTERS       "
        VALNOTRA320_display.display_message(2) = "MSG 3 EXAMPLE CALL SERVICE DEPT"
        VALNOTRA320_display.display_message(3) = "MSG 4                          "
        VALNOTRA320_display.display_message(4) = "MSG 5                          "
        VALNOTRA320_display.display_message(5) = "MSG 6                        "
        VALNOTRA320_display.display_message(6) = "MSG 7                        "
        ' Every A and B message flag starts at 0.
        VALNOTRA320_display.display_messageA_on(0) = 0
        VALNOTRA320_display.display_messageA_on(1) = 0
        VALNOTRA320_display.display_messageA_on(2) = 0
        VALNOTRA320_display.display_messageA_on(3) = 0
        VALNOTRA320_display.display_messageA_on(4) = 0
        VALNOTRA320_display.display_messageA_on(5) = 0
        VALNOTRA320_display.display_messageA_on(6) = 0
        VALNOTRA320_display.display_messageA_on(7) = 0

        VALNOTRA320_display.display_messageB_on(0) = 0
        VALNOTRA320_display.display_messageB_on(1) = 0
        VALNOTRA320_display.display_messageB_on(2) = 0
        VALNOTRA320_display.display_messageB_on(3) = 0
        VALNOTRA320_display.display_messageB_on(4) = 0
        VALNOTRA320_display.display_messageB_on(5) = 0
        VALNOTRA320_display.display_messageB_on(6) = 0
        VALNOTRA320_display.display_messageB_on(7) = 0

        ' The scaling, segment and channel-grid views start hidden, which fits the process-off
        ' state checked next.
        PanelScaling.Visible = False
        PanelSegments.Visible = False

        DataGridChannel.Visible = False

        ' loading is raised around the check, so code keyed on loading treats the change as a
        ' default. It is dropped straight afterwards, which is why the caller sets loading again
        ' after each call.
        loading = True
        ScaleOff.Checked = 1
        loading = False

        ' The message_data record is reset together with the form defaults, so the tag again
        ' equals the model string.
        message_data.tag = VALNOTRA320_MODEL
        message_data.message = ""
        message_data.long_tag = ""
        message_data.description = ""

        ' update_for_PV_signal_change runs after the process mode and message defaults are in
        ' place.
        update_for_PV_signal_change()

        ' The profile's second input byte is written back to 0 after update_for_PV_signal_change.
        HART_PROFILE_CONFIG.config_input_byte(1) = 0 'default off

        lblPV_Out_Range_Units.Text = "Deg C"
        Draw_X_Y_Grid_1()

        ' loading was set False above, so the profile and editor refresh run unless a call after
        ' that set it again. When loading is True here, both are skipped.
        If Not loading Then
            set_lin_profile()
            config_to_editor()
        End If

        Exit Sub

    End Sub
    ''' <summary>
    ''' Polls for the configuration lead on each Timer1 tick. It updates the wire-count buttons and
    ''' switches between the connected and disconnected states.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' The timer is stopped during the check, so a slow check cannot overlap the next tick. The
        ' next interval counts from the end of this one.
        Timer1.Enabled = False
        ' A result of 0 is the only case handled as a lead being present. Any other value leads
        ' straight to ConfigLeadDisconnected.
        ret = IsDeviceConnected("ATEX_CONFIG")

        If ret = 0 Then
            dserial = "ATEX_CONFIG"
            ' While the calibration panel is visible only the 3-wire button can be used. Otherwise
            ' all three wire counts are allowed.
            If PanelCal.Visible = True Then
                RadioButton2Wire.Enabled = False
                RadioButton3Wire.Enabled = True
                RadioButton4Wire.Enabled = False
            Else
                RadioButton2Wire.Enabled = True
                RadioButton3Wire.Enabled = True
                RadioButton4Wire.Enabled = True
            End If
            CheckProductType()  'added 19/04/2012
            ' ConfigLeadConnected runs when trueProduct is set, and ConfigLeadDisconnected only
            ' when possibleDisconnect is set. If neither flag is set, the connection state is left
            ' as it was.
            If trueProduct Then
                ConfigLeadConnected()
            ElseIf possibleDisconnect Then
                ConfigLeadDisconnected()
            End If
        Else
            ConfigLeadDisconnected()
        End If
        ' Both timers are re-enabled after every check. Timer5 starts at its current interval even
        ' when Load left it off because Warning was hidden.
        Timer1.Enabled = True
        Timer5.Enabled = True
    End Sub
End Class
