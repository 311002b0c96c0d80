' A device settings form for the VALNOTRA1615 model, built on a Windows Forms form with toolstrip
' controls, datasets and several timers. On load it may first show a modal ground loop warning. It
' then attaches tooltips and builds the single column of the sensor range list. It also selects
' default items in the combo boxes, hides the calibration and connection panels, and zeroes one
' entry of each log array. The shared loading flag is raised while these defaults are applied and
' cleared only after the last one. A user close is cancelled and the form is hidden: its timers
' stop, USB_FTDI.Close_Port is called and CallingForm is shown again. Any other kind of close goes
' through FormClosed, which stops the same two timers and calls Close_Port as well.
Imports System.IO
Imports System.Threading
Imports System.ComponentModel
Imports System.IO.Compression
Imports System.Management
Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so that procedures in the class can attach to their
    ''' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' Only Timer1 and Timerscan are switched off by the close handlers. ReadRefreshTimer and
    ''' Timer2 to Timer5 are left in whatever state they had.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ReadRefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents lblSlidewireWarning As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNamur43 As System.Windows.Forms.CheckBox

    'On form closing clean up connections and timers
    Private Sub VALNOTRA1615_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This handler runs only for closes whose reason is not UserClosing, such as application
        ' exit or a Windows shutdown. Both timers are disabled before the port call, so no further
        ' Tick events are raised on the UI thread once the port is closed.
        Timer1.Enabled = False
        Timerscan.Enabled = False

        ' Both close paths end with this same Close_Port call on USB_FTDI.
        USB_FTDI.Close_Port()
    End Sub

    'On form closing clean up connections and timers
    Private Sub VALNOTRA1615_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Cancelling the close keeps this form instance alive so it can be shown again; the user's
        ' close only hides it. Because a user close is cancelled, the FormClosed handler does
        ' not run from this path.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        ' The timers are stopped before the port is closed, in the same order as in FormClosed, so
        ' that no tick can be raised while the form is hidden.
        Timerscan.Enabled = False
        Timer1.Enabled = False


        USB_FTDI.Close_Port()
        ' The form is hidden, not disposed, so its controls keep their values until it is shown
        ' again.
        Me.Hide()
        ' When no caller was recorded, the IsNothing check skips the Show call, and hiding this
        ' form is the only visible effect.
        If IsNothing(CallingForm) = False Then
            CallingForm.Show()
        End If
        ' Clearing CallingForm means a later close cannot bring back a form that did not open this
        ' one. Whoever shows this form again has to set CallingForm again.
        CallingForm = Nothing
    End Sub

    'Actions to take when form loads
    Private Sub VALNOTRA1615_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ground loop warning opens as a modal dialog before the form finishes loading, unless
        ' the VALNOTRA1615Alert setting is True.
        If My.Settings.VALNOTRA1615Alert = False Then
            Timer1.Enabled = False
            ' The product code is written to the settings before the dialog opens, so anything
            ' that reads groundloopwarningproductcode while the dialog is up sees this model.
            My.Settings.groundloopwarningproductcode = "VALNOTRA1615"
            ' loading is raised before the dialog, so it stays True from this point until the end
            ' of Load.
            loading = True
            Dim NewForm = New VALNOTRA1605GroundLoopWarning
            ' ShowDialog blocks until the warning is closed. A form shown modally is not disposed
            ' when it closes, which is why Dispose is called explicitly on the next line.
            NewForm.ShowDialog()
            NewForm.Dispose()
        End If
        Timer1.Enabled = True
        ' The caption joins the model and title constants with a single space between them.
        Me.Text = VALNOTRA1615_MODEL & " " & VALNOTRA1615_TITLE


        'Set the tooltip texts
        Dim SpeedlinkToolTip As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip
        SpeedlinkToolTip.ShowAlways = True
        SpeedlinkToolTip.SetToolTip(Me.CboSelectSensor, "Select Sensor" & Environment.NewLine & Environment.NewLine & "Select desired sensor type from a list.")
        SpeedlinkToolTip.SetToolTip(Me.ConnectionDiagramButton, "Connection Diagram" & Environment.NewLine & Environment.NewLine & "View all wiring connections for device.")
        SpeedlinkToolTip.SetToolTip(Me.lblSensor_Range, "Sensor Range" & Environment.NewLine & Environment.NewLine & "Displays sensor range and other specific sensor options.")
        SpeedlinkToolTip.SetToolTip(Me.SensorOffset, "Sensor A Offset" & Environment.NewLine & Environment.NewLine & "Set sensor A offset value.")
        SpeedlinkToolTip.SetToolTip(Me.buttonSensorALow, "Sensor A Burnout Low" & Environment.NewLine & Environment.NewLine & "Set sensor A burnout to the lowest possible value.")
        SpeedlinkToolTip.SetToolTip(Me.ButtonSensorAHigh, "Sensor A Burnout High" & Environment.NewLine & Environment.NewLine & "Set sensor A burnout to the highest possible value.")
        SpeedlinkToolTip.SetToolTip(Me.SensorA_Fail, "Sensor A Burnout" & Environment.NewLine & Environment.NewLine & "Set a custom value for the sensor A burnout value.")
        SpeedlinkToolTip.SetToolTip(Me.Setpoint, "Setpoint Value" & Environment.NewLine & Environment.NewLine & "Single sensor = setpoint, Dual = combined result.")
        SpeedlinkToolTip.SetToolTip(Me.PresetInput, "Preset Sensor" & Environment.NewLine & Environment.NewLine & "Preset sensor signal to the assigned setpoint value.")

        SpeedlinkToolTip.SetToolTip(Me.Select_RTD_Type, "Resistance Options" & Environment.NewLine & Environment.NewLine & "Set RTD sensor options.")
        SpeedlinkToolTip.SetToolTip(Me.cboRTD, "RTD Sensor Selection" & Environment.NewLine & Environment.NewLine & "Set desired RTD sensor type from a list.")
        SpeedlinkToolTip.SetToolTip(Me.RadioButton2Wire, "RTD Sensor 2 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 2 wire RTD sensor.")
        SpeedlinkToolTip.SetToolTip(Me.RadioButton3Wire, "RTD Sensor 3 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 3 wire RTD sensor.")
        SpeedlinkToolTip.SetToolTip(Me.RadioButton4Wire, "RTD Sensor 4 Wire" & Environment.NewLine & Environment.NewLine & "Set the RTD sensor as a 4 wire RTD sensor.")
        SpeedlinkToolTip.SetToolTip(Me.SensorOffset_2, "Sensor B offset" & Environment.NewLine & Environment.NewLine & "Set sensor B offset value.")


        SpeedlinkToolTip.SetToolTip(Me.Select_TC_Type, "Thermocouple Options" & Environment.NewLine & Environment.NewLine & "Set thermocouple sensor options.")
        SpeedlinkToolTip.SetToolTip(Me.cboTC, "Thermocouple Sensor Selection" & Environment.NewLine & Environment.NewLine & "Set desired thermocouple sensor type from a list.")
        SpeedlinkToolTip.SetToolTip(Me.RadioButtonCJAuto, " Auto Cold Junction" & Environment.NewLine & Environment.NewLine & "Set cold junction to automatically track temperature.")
        SpeedlinkToolTip.SetToolTip(Me.RadioButtonCJFixed, "Fixed Cold Junction" & Environment.NewLine & Environment.NewLine & "Set cold junction to a fixed value.")
        SpeedlinkToolTip.SetToolTip(Me.FixedCJ_value, "Fixed Cold Junction Value" & Environment.NewLine & Environment.NewLine & "Set cold junction to a fixed value when selected.")

        SpeedlinkToolTip.SetToolTip(Me.butSenBBurnLow, "Sensor B Burnout Low" & Environment.NewLine & Environment.NewLine & "Set sensor B burnout to the lowest possible value.")
        SpeedlinkToolTip.SetToolTip(Me.butSenBBurnHigh, "Sensor B Burnout Highest" & Environment.NewLine & Environment.NewLine & "Set sensor B burnout to the highest possible value.")
        SpeedlinkToolTip.SetToolTip(Me.SensorB_fail, "Sensor B Burnout" & Environment.NewLine & Environment.NewLine & "Set a custom value from the sensor B burnout value.")

        SpeedlinkToolTip.SetToolTip(Me.ScaleOff, "Process Off" & Environment.NewLine & Environment.NewLine & "Set process mode as off.")
        SpeedlinkToolTip.SetToolTip(Me.ScaleOn, "Process Scale" & Environment.NewLine & Environment.NewLine & "Set process mode as scale.")
        SpeedlinkToolTip.SetToolTip(Me.ScalieProfileOn, "Process Profile" & Environment.NewLine & Environment.NewLine & "Set process mode as profile and open linearization table.")
        SpeedlinkToolTip.SetToolTip(Me.CboPVUnits, "Process Units" & Environment.NewLine & Environment.NewLine & "Set desired process units.")
        SpeedlinkToolTip.SetToolTip(Me.Lbl_Profile_in_Range, "Pre Process" & Environment.NewLine & Environment.NewLine & "Displays pre process range.")
        SpeedlinkToolTip.SetToolTip(Me.Lbl_Profile_out_Range, "Process" & Environment.NewLine & Environment.NewLine & "Displays process range.")
        SpeedlinkToolTip.SetToolTip(Me.ProfileInLo, "Low Scale" & Environment.NewLine & Environment.NewLine & "Set low scale pre process value.")
        SpeedlinkToolTip.SetToolTip(Me.ProfileInHi, "High Scale" & Environment.NewLine & Environment.NewLine & "Set high scale pre process value.")
        SpeedlinkToolTip.SetToolTip(Me.ProfileOutLo, "Low Scale" & Environment.NewLine & Environment.NewLine & "Set low scale post process value.")
        SpeedlinkToolTip.SetToolTip(Me.ProfileOutHi, "High Scale" & Environment.NewLine & Environment.NewLine & "Set high scale post process value.")
        SpeedlinkToolTip.SetToolTip(Me.segments, "Points" & Environment.NewLine & Environment.NewLine & "Set the amount of data points there are in the linearization table.")


        SpeedlinkToolTip.SetToolTip(Me.DegC2DegC, "°C" & Environment.NewLine & Environment.NewLine & "Convert process range to °C.")
        SpeedlinkToolTip.SetToolTip(Me.DegC2DegF, "°F" & Environment.NewLine & Environment.NewLine & "Convert process range to °F.")
        SpeedlinkToolTip.SetToolTip(Me.DegC2K, "K" & Environment.NewLine & Environment.NewLine & "Convert process range to K.")
        SpeedlinkToolTip.SetToolTip(Me.DegC2DegR, "°R" & Environment.NewLine & Environment.NewLine & "Convert process range to °R.")
        SpeedlinkToolTip.SetToolTip(Me.DegC2DegFunits, "°F" & Environment.NewLine & Environment.NewLine & "Convert to temperature difference.")
        SpeedlinkToolTip.SetToolTip(Me.DegC2DegRunit, "°R" & Environment.NewLine & Environment.NewLine & "Convert to temperature difference.")
        SpeedlinkToolTip.SetToolTip(Me.filter, "Damping" & Environment.NewLine & Environment.NewLine & "Set damping value in seconds (Time to reach 70% of output change).")
        SpeedlinkToolTip.SetToolTip(Me.lblPV_Out_Range_Units, "Output Value" & Environment.NewLine & Environment.NewLine & "Displays PV units.")
        SpeedlinkToolTip.SetToolTip(Me.PVLow, "Low ( 4 mA)" & Environment.NewLine & Environment.NewLine & "Sets low value for the (4 to 20) mA span.")
        SpeedlinkToolTip.SetToolTip(Me.PVHigh, "High (20 mA)" & Environment.NewLine & Environment.NewLine & "Sets high value for the (4 to 20) mA span.")
        SpeedlinkToolTip.SetToolTip(Me.PresetOutputcheckBox, "Fixed Loop" & Environment.NewLine & Environment.NewLine & "Sets loop to a fixed value.")
        SpeedlinkToolTip.SetToolTip(Me.PresetOutputValue, "Fixed Loop" & Environment.NewLine & Environment.NewLine & "Value at which loop is fixed at.")

        SpeedlinkToolTip.SetToolTip(Me.MinLoopCurrent, "Low Current Limit" & Environment.NewLine & Environment.NewLine & "Set minimum mA limit.")
        SpeedlinkToolTip.SetToolTip(Me.MaxLoopCurrent, "High Current Limit" & Environment.NewLine & Environment.NewLine & "Set maximum mA limit.")


        SpeedlinkToolTip.SetToolTip(Me.TxtMinPV, " Min PV" & Environment.NewLine & Environment.NewLine & "Minimum PV value that the device can reach.")
        SpeedlinkToolTip.SetToolTip(Me.TxtMaxPV, "Max PV" & Environment.NewLine & Environment.NewLine & "Maximum PV value that the device can reach.")

        SpeedlinkToolTip.SetToolTip(Me.ButtonResetOperationData, "Reset" & Environment.NewLine & Environment.NewLine & "Resets number of minimum PV & maximum PV values.")
        SpeedlinkToolTip.SetToolTip(Me.TxtTotalOperationTime, "Operation Time" & Environment.NewLine & Environment.NewLine & "Displays operation time since the device was manufactured.")
        SpeedlinkToolTip.SetToolTip(Me.TxtOperationTime, "Calibration Time" & Environment.NewLine & Environment.NewLine & "Displays operation time since the device was calibrated.")
        SpeedlinkToolTip.SetToolTip(Me.LblCalDate, "Calibration Date" & Environment.NewLine & Environment.NewLine & "Displays date of calibration.")
        SpeedlinkToolTip.SetToolTip(Me.txtCalCertNumber, "Calibration Certificate Number" & Environment.NewLine & Environment.NewLine & "Displays or enter calibration certificate number.")
        SpeedlinkToolTip.SetToolTip(Me.txtCalBy, "Calibration By" & Environment.NewLine & Environment.NewLine & "Displays or enter who calibrated device.")
        SpeedlinkToolTip.SetToolTip(Me.ButtonResetCalDate, "Set Calibration Data" & Environment.NewLine & Environment.NewLine & "Write to device the entered calibration data.")
        SpeedlinkToolTip.SetToolTip(Me.ButtonReadHistory, "Refresh" & Environment.NewLine & Environment.NewLine & "Refresh operation and calibration data on the form.")

        SpeedlinkToolTip.SetToolTip(Me.SaveAllDataToPC, "Save Data" & Environment.NewLine & Environment.NewLine & "Save the transducer data to a text file.")

        SpeedlinkToolTip.SetToolTip(Me.TextboxTag, "Log Rate" & Environment.NewLine & Environment.NewLine & "Set the rate in which the device logs data at.")
        SpeedlinkToolTip.SetToolTip(Me.TextboxTag, "Start Log" & Environment.NewLine & Environment.NewLine & "Clear old log and start recording a new one.")
        SpeedlinkToolTip.SetToolTip(Me.TextboxTag, "Read Log" & Environment.NewLine & Environment.NewLine & "Read logged data back from device.")
        SpeedlinkToolTip.SetToolTip(Me.TextboxTag, "Tag Number" & Environment.NewLine & Environment.NewLine & "Sets HART device tag number.")

        DataGrid.Visible = False 'Default to editor

        DefaultToEditor()

        loading = True
        '01 set the column headers
        Dim C1 As New ColumnHeader
        Dim C2 As New ColumnHeader
        Dim C3 As New ColumnHeader
        Dim C4 As New ColumnHeader
        Dim C9 As New ColumnHeader
        Dim C10 As New ColumnHeader

        C1.Text = "C1"
        C1.TextAlign = HorizontalAlignment.Center
        C1.Width = 200

        C2.Text = "c2"
        C2.TextAlign = HorizontalAlignment.Center
        C2.Width = 150

        C3.Text = "c3"
        C3.TextAlign = HorizontalAlignment.Left
        C3.Width = 150

        C4.Text = "c4"
        C4.TextAlign = HorizontalAlignment.Left
        C4.Width = 150

        ' C9, titled "TC" and 275 pixels wide, is the only header passed to
        ' lblSensor_Range.Columns.Add. It becomes that list's single column in Details view.
        C9.Text = "TC"
        C9.TextAlign = HorizontalAlignment.Left
        C9.Width = 275

        C10.Text = "RTD"
        C10.TextAlign = HorizontalAlignment.Left
        C10.Width = 275

        Dim C5 As New ColumnHeader
        Dim C6 As New ColumnHeader
        Dim C7 As New ColumnHeader
        Dim C8 As New ColumnHeader

        C5.Text = "C5"
        C5.TextAlign = HorizontalAlignment.Center
        C5.Width = 100

        C6.Text = "C6"
        C6.TextAlign = HorizontalAlignment.Center
        C6.Width = 100

        C7.Text = "C7"
        C7.TextAlign = HorizontalAlignment.Left
        C7.Width = 150

        C8.Text = "C8"
        C8.TextAlign = HorizontalAlignment.Left
        C8.Width = 150


        '02 data view
        lblSensor_Range.View = View.Details

        '04 data font
        lblSensor_Range.Font = New Drawing.Font(lblSensor_Range.Font, FontStyle.Regular)


        '08 create the column header
        lblSensor_Range.Columns.Add(C9)


        Me.Cursor = Cursors.Default
        ' Setting SelectedIndex raises the combo's SelectedIndexChanged event. An index that is
        ' not in the item list throws ArgumentOutOfRangeException, so index 3 needs at least four
        ' items in CboDataLogRate.
        CboDataLogRate.SelectedIndex = 3
        'start timer1
        Timer1.Enabled = True


        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        ' The Read and Write toolstrip buttons stay visible but disabled, and ReadLiveData is both
        ' disabled and hidden. Nothing in Load enables any of them.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True

        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False
        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0
        RadioButton3Wire.Checked = True

        '16 Hide the calibration panel
        PanelCal.Visible = False
        '17 get the model details from the constants file
        TextboxTag.Text = VALNOTRA1615_MODEL
        ' message_data.tag receives the same model string as the tag text box, so both start from
        ' VALNOTRA1615_MODEL.
        message_data.tag = VALNOTRA1615_MODEL

        ' The CALIBRATION_ON constant alone decides whether the Calibration toolstrip button can
        ' be seen.
        If Not CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If


        PresetOutputcheckBox.Checked = False
        ' The fixed loop value box is hidden to match its unchecked checkbox.
        PresetOutputValue.Visible = False

        'Always start in editor
        DefaultToEditor()

        ' process_mode starts at 0 on every load, whatever the device may later report.
        process_mode = 0

        Panel_USB_Connected_Data.Visible = False
        ' Index 4 of CboSelectSensor and index 32 of CboPVUnits must exist in those lists, or the
        ' assignments throw. Each assignment also raises the list's SelectedIndexChanged event
        ' while loading is still True.
        CboSelectSensor.SelectedIndex = 4

        RadioButtonCJAuto.Checked = True
        CboPVUnits.SelectedIndex = 32

        ' With both option checkboxes cleared, the RTD and TC lists are hidden. Of the two
        ' selection panels, only the RTD ohms panel stays visible.
        Select_RTD_Type.Checked = False
        Select_TC_Type.Checked = False
        cboRTD.Visible = False
        cboTC.Visible = False

        Panel_RTD_Ohms_Select.Visible = True
        Panel_TC_Select.Visible = False

        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False

        DataGrid.Visible = False 'Default to editor

        Timer1.Enabled = True

        ' Each of these arrays must have an upper bound of at least 150, or this line throws
        ' IndexOutOfRangeException. Only element 150 is zeroed here.
        log_state(150) = 0
        log_PV(150) = 0
        log_mA(150) = 0
        log_PV(150) = 0
        log(150) = 0


        ' loading is cleared only after every default above has been set, so it covers the whole
        ' sequence of control changes made during Load.
        loading = False
    End Sub

End Class
