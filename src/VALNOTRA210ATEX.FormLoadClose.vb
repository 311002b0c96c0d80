' Runs the open and close cycle of a device form and checks which model is attached over the USB
' link. On load, it may first show a ground-loop warning dialog, then sets tooltips and the
' sensor-range list view, and puts controls into their starting state while the shared loading
' flag is True. A user close is turned into a hide: both timers stop, the port closes and the
' calling form is shown again. Any other close goes through, and FormClosed does the same timer
' and port shutdown. CheckProductType pauses Timer1, reads a calibration record, and sets the
' shared trueProduct and possibleDisconnect flags from the result before restarting Timer1.
Option Explicit On
Option Infer On
Imports System.Threading.Thread
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports SysaRex.Globals
Imports SysaRex.Globals.Functions
Imports System.Reflection
Imports System.IO
Imports DotNetUpdater
Imports SysaRex.Customise


Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only for closes that FormClosing lets through, such as application exit, because a user
    ''' close is cancelled there. The timers are stopped before the port is closed so no further
    ''' tick is raised against a closed port.
    ''' </summary>
    Private Sub VALNOTRA210_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub

    Private Sub VALNOTRA210_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Closing is refused while a VALNOTRA310ConnectionWizard is still open; the form stays on
        ' screen and the port stays open.
        Dim another_connection_open = (From openform In Application.OpenForms.OfType(Of VALNOTRA310ConnectionWizard)() Select openform).Any()
        ' Comparing the Boolean to True gives the same result as testing Any() directly.
        If another_connection_open = True Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
            Exit Sub
        End If
        ' A user close is cancelled, so the form is only hidden and can be shown again without
        ' being recreated.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True

        ' The close was cancelled, so FormClosed will not run for it. The timers and port
        ' therefore have to be shut down here as well.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Hide()



        ' CallingForm is cleared after it is shown, so a later hide of this form does nothing with
        ' the old caller.
        If Not IsNothing(CallingForm) Then CallingForm.Show()   ' Show the previous main form.
        CallingForm = Nothing
    End Sub


    ''' <summary>
    ''' Reads the calibration block and uses value out_cal(4) to decide whether the attached device
    ''' is this form's model, another model, or not answering. Other code reads the resulting flags.
    ''' </summary>
    Private Sub CheckProductType()


        ' Any runtime error below jumps to Chk. That handler restores the timer and cursor, and
        ' Resume Next then carries on with the statement after the one that failed.
        On Error GoTo Chk


        ' The read and the message boxes below pump messages, so Timer1 is stopped to keep its
        ' ticks from running in the middle of this check.
        Timer1.Enabled = False

        Dim ret As FT_ERRORS

        ret = Command_READ_HART_CAL(dserial, CALIB, 1)

        ' A failed read is treated as a possible disconnect, not as a wrong model.
        ' AlertAboutWrongDeviceShown is cleared along with the other two flags.
        If ret <> FT_ERRORS.FT_OK Then
            possibleDisconnect = True
            trueProduct = False
            AlertAboutWrongDeviceShown = False
        Else


            ' Format returns a string such as "3.000", and comparing it with an integer converts
            ' it back to a number, so the value is rounded to three decimals first. For example,
            ' 2.9996 formats as "3.000" and matches 3, while 2.9994 formats as "2.999" and matches
            ' none of the branches.
            If Format(HART_CAL.out_cal(4), "##0.000") = 3 Then ' valnotra320
                MessageBox.Show(VALNOTRA320_MODEL & "Connected please close form and open" & VALNOTRA320_MODEL & " form")
                ' The device answered, so possibleDisconnect is False even though this form is the
                ' wrong one for it.
                trueProduct = False
                possibleDisconnect = False

            ElseIf (Format(HART_CAL.out_cal(4), "##0.000") = 2) Then ' valnotra310
                MessageBox.Show(VALNOTRA310_MODEL & "Connected please close form and open" & VALNOTRA310_MODEL & " form")
                trueProduct = False
                possibleDisconnect = False
            ElseIf (Format(HART_CAL.out_cal(4), "##0.000") = 1) Then 'valnotra210x
                ' wrong device disconnected and correct one connected
                possibleDisconnect = False
                ' Value 1 is the only case that sets trueProduct to True.
                trueProduct = True

            Else

            End If

        End If

        ' Reached on both the success and failure paths of the read.
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default        ' by default active the normal mouse pointer


        Exit Sub
' Resume Next returns control into the body, so after an error the remaining statements still run,
' including the normal exit steps.
Chk:

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default        ' by default active the normal mouse pointer
        Resume Next

    End Sub

    Private Sub VALNOTRA210_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The wiring warning opens only while the VALNOTRA210XAlert setting is False.
        If My.Settings.VALNOTRA210XAlert = False Then

            ' Timer1 is stopped while the modal warning is open, and it is enabled again after the
            ' If block whether or not the dialog was shown.
            Timer1.Enabled = False

            My.Settings.groundloopwarningproductcode = "VALNOTRA210X"
            ' loading is set here as well as at the later points, so it is already True while the
            ' warning dialog runs.
            loading = True

            Dim frm As New VALNOTRA310GroundLoopWarning
            ' ShowDialog blocks until the warning is closed. A form shown modally is not disposed
            ' when it closes, which is why Dispose follows.
            frm.ShowDialog()
            frm.Dispose()
        End If

        Timer1.Enabled = True

        Me.Text = VALNOTRA210X_MODEL & " " & VALNOTRA210X_TITLE




        ' One ToolTip instance serves every control below.
        Dim tt = New System.Windows.Forms.ToolTip
        tt.SetToolTip(CboSelectSensor, "Select Sensor" + Environment.NewLine + Environment.NewLine + "Select desired sensor type from a list.")
        tt.SetToolTip(ConnectionDiagramButton, "Connection Diagram" + Environment.NewLine + Environment.NewLine + "View all wiring connections for device.")
        tt.SetToolTip(lblSensor_Range, "Sensor Range" + Environment.NewLine + Environment.NewLine + "Displays sensor range and other specific sensor options.")
        tt.SetToolTip(SensorOffset, "Sensor A Offset" + Environment.NewLine + Environment.NewLine + "Set sensor A offset value.")
        tt.SetToolTip(buttonSensorALow, "Sensor A Burnout Low" + Environment.NewLine + Environment.NewLine + "Set sensor A burnout to the lowest possible value.")
        tt.SetToolTip(ButtonSensorAHigh, "Sensor A Burnout High" + Environment.NewLine + Environment.NewLine + "Set sensor A burnout to the highest possible value.")
        tt.SetToolTip(SensorA_Fail, "Sensor A Burnout" + Environment.NewLine + Environment.NewLine + "Set a custom value for the sensor A burnout value.")
        tt.SetToolTip(Setpoint, "Setpoint Value" + Environment.NewLine + Environment.NewLine + "Single sensor = setpoint, Dual = combined result.")
        tt.SetToolTip(PresetInput, "Preset Sensor" + Environment.NewLine + Environment.NewLine + "Preset sensor signal to the assigned setpoint value.")
        tt.SetToolTip(Select_RTD_Type, "Resistance Options" + Environment.NewLine + Environment.NewLine + "Set RTD sensor options.")
        tt.SetToolTip(cboRTD, "RTD Sensor Selection" + Environment.NewLine + Environment.NewLine + "Set desired RTD sensor type from a list.")
        tt.SetToolTip(RadioButton2Wire, "RTD Sensor 2 Wire" + Environment.NewLine + Environment.NewLine + "Set the RTD sensor as a 2 wire RTD sensor.")
        tt.SetToolTip(RadioButton3Wire, "RTD Sensor 3 Wire" + Environment.NewLine + Environment.NewLine + "Set the RTD sensor as a 3 wire RTD sensor.")
        tt.SetToolTip(RadioButton4Wire, "RTD Sensor 4 Wire" + Environment.NewLine + Environment.NewLine + "Set the RTD sensor as a 4 wire RTD sensor.")
        tt.SetToolTip(SensorOffset_2, "Sensor B offset" + Environment.NewLine + Environment.NewLine + "Set sensor B offset value.")
        tt.SetToolTip(Select_TC_Type, "Thermocouple Options" + Environment.NewLine + Environment.NewLine + "Set thermocouple sensor options.")
        tt.SetToolTip(cboTC, "Thermocouple Sensor Selection" + Environment.NewLine + Environment.NewLine + "Set desired thermocouple sensor type from a list.")
        tt.SetToolTip(RadioButtonCJAuto, " Auto Cold Junction" + Environment.NewLine + Environment.NewLine + "Set cold junction to automatically track temperature.")
        tt.SetToolTip(RadioButtonCJFixed, "Fixed Cold Junction" + Environment.NewLine + Environment.NewLine + "Set cold junction to a fixed value.")
        tt.SetToolTip(FixedCJ_value, "Fixed Cold Junction Value" + Environment.NewLine + Environment.NewLine + "Set cold junction to a fixed value when selected.")
        tt.SetToolTip(butSenBBurnLow, "Sensor B Burnout Low" + Environment.NewLine + Environment.NewLine + "Set sensor B burnout to the lowest possible value.")
        tt.SetToolTip(butSenBBurnHigh, "Sensor B Burnout Highest" + Environment.NewLine + Environment.NewLine + "Set sensor B burnout to the highest possible value.")
        tt.SetToolTip(SensorB_fail, "Sensor B Burnout" + Environment.NewLine + Environment.NewLine + "Set a custom value from the sensor B burnout value.")

        tt.SetToolTip(ScaleOff, "Process Off" + Environment.NewLine + Environment.NewLine + "Set process mode as off.")
        tt.SetToolTip(ScaleOn, "Process Scale" + Environment.NewLine + Environment.NewLine + "Set process mode as scale.")
        tt.SetToolTip(ScalieProfileOn, "Process Profile" + Environment.NewLine + Environment.NewLine + "Set process mode as profile and open linearization table.")
        tt.SetToolTip(CboPVUnits, "Process Units" + Environment.NewLine + Environment.NewLine + "Set desired process units.")
        tt.SetToolTip(Lbl_Profile_in_Range, "Pre Process" + Environment.NewLine + Environment.NewLine + "Displays pre process range.")
        tt.SetToolTip(Lbl_Profile_out_Range, "Process" + Environment.NewLine + Environment.NewLine + "Displays process range.")
        tt.SetToolTip(ProfileInLo, "Low Scale" + Environment.NewLine + Environment.NewLine + "Set low scale pre process value.")
        tt.SetToolTip(ProfileInHi, "High Scale" + Environment.NewLine + Environment.NewLine + "Set high scale pre process value.")
        tt.SetToolTip(ProfileOutLo, "Low Scale" + Environment.NewLine + Environment.NewLine + "Set low scale post process value.")
        tt.SetToolTip(ProfileOutHi, "High Scale" + Environment.NewLine + Environment.NewLine + "Set high scale post process value.")
        tt.SetToolTip(segments, "Points" + Environment.NewLine + Environment.NewLine + "Set the amount of data points there are in the linearization table.")
        tt.SetToolTip(DegC2DegC, "°C" + Environment.NewLine + Environment.NewLine + "Convert process range to °C.")
        tt.SetToolTip(DegC2DegF, "°F" + Environment.NewLine + Environment.NewLine + "Convert process range to °F.")
        tt.SetToolTip(DegC2K, "K" + Environment.NewLine + Environment.NewLine + "Convert process range to K.")
        tt.SetToolTip(DegC2DegR, "°R" + Environment.NewLine + Environment.NewLine + "Convert process range to °R.")
        tt.SetToolTip(DegC2DegFunits, "°F" + Environment.NewLine + Environment.NewLine + "Convert to temperature difference.")
        tt.SetToolTip(DegC2DegRunit, "°R" + Environment.NewLine + Environment.NewLine + "Convert to temperature difference.")
        tt.SetToolTip(filter, "Damping" + Environment.NewLine + Environment.NewLine + "Set damping value in seconds (Time to reach 70% of output change).")

        tt.SetToolTip(lblPV_Out_Range_Units, "Output Value" + Environment.NewLine + Environment.NewLine + "Displays PV units.")
        tt.SetToolTip(PVLow, "Low ( 4 mA)" + Environment.NewLine + Environment.NewLine + "Sets low value for the (4 to 20) mA span.")
        tt.SetToolTip(PVHigh, "High (20 mA)" + Environment.NewLine + Environment.NewLine + "Sets high value for the (4 to 20) mA span.")

        tt.SetToolTip(PresetOutputcheckBox, "Fixed Loop" + Environment.NewLine + Environment.NewLine + "Sets loop to a fixed value.")
        tt.SetToolTip(PresetOutputValue, "Fixed Loop" + Environment.NewLine + Environment.NewLine + "Value at which loop is fixed at.")
        tt.SetToolTip(MinLoopCurrent, "Low Current Limit" + Environment.NewLine + Environment.NewLine + "Set minimum mA limit.")
        tt.SetToolTip(MaxLoopCurrent, "High Current Limit" + Environment.NewLine + Environment.NewLine + "Set maximum mA limit.")

        tt.SetToolTip(TxtMinPV, " Min PV" + Environment.NewLine + Environment.NewLine + "Minimum PV value that the device can reach.")
        tt.SetToolTip(TxtMaxPV, "Max PV" + Environment.NewLine + Environment.NewLine + "Maximum PV value that the device can reach.")
        tt.SetToolTip(ButtonResetOperationData, "Reset" + Environment.NewLine + Environment.NewLine + "Resets number of minimum PV & maximum PV values.")
        tt.SetToolTip(TxtTotalOperationTime, "Operation Time" + Environment.NewLine + Environment.NewLine + "Displays operation time since the device was manufactured.")
        tt.SetToolTip(TxtOperationTime, "Calibration Time" + Environment.NewLine + Environment.NewLine + "Displays operation time since the device was calibrated.")
        tt.SetToolTip(LblCalDate, "Calibration Date" + Environment.NewLine + Environment.NewLine + "Displays date of calibration.")
        tt.SetToolTip(txtCalCertNumber, "Calibration Certificate Number" + Environment.NewLine + Environment.NewLine + "Displays or enter calibration certificate number.")
        tt.SetToolTip(txtCalBy, "Calibration By" + Environment.NewLine + Environment.NewLine + "Displays or enter who calibrated device.")
        tt.SetToolTip(ButtonResetCalDate, "Set Calibration Data" + Environment.NewLine + Environment.NewLine + "Write to device the entered calibration data.")
        tt.SetToolTip(ButtonReadHistory, "Refresh" + Environment.NewLine + Environment.NewLine + "Refresh operation and calibration data on the form.")
        tt.SetToolTip(SaveAllDataToPC, "Save Data" + Environment.NewLine + Environment.NewLine + "Save the transducer data to a text file.")

        ' SetToolTip replaces any earlier text for the same control. Of these four calls on
        ' TextboxTag, the last one decides what is shown.
        tt.SetToolTip(TextboxTag, "Log Rate" + Environment.NewLine + Environment.NewLine + "Set the rate in which the device logs data at.")
        tt.SetToolTip(TextboxTag, "Start Log" + Environment.NewLine + Environment.NewLine + "Clear old log and start recording a new one.")
        tt.SetToolTip(TextboxTag, "Read Log" + Environment.NewLine + Environment.NewLine + "Read logged data back from device.")
        tt.SetToolTip(TextboxTag, "Tag Number" + Environment.NewLine + Environment.NewLine + "Sets HART device tag number.")

        DataGrid.Visible = False

        ' DefaultToEditor runs before loading is set True again. It is called a second time
        ' further down, after more controls have been set.
        DefaultToEditor()

        loading = True


        ' Nine headers are built here, but only COLUMN_4 is attached to a list view further down.
        Dim header As New ColumnHeader()

        Dim COLUMN_4 As New ColumnHeader()
        Dim COLUMN_3 As New ColumnHeader()
        Dim COLUMN_2 As New ColumnHeader()
        Dim COLUMN_1 As New ColumnHeader()
        Dim COLUMN_5 As New ColumnHeader()




        header.Text = "C1"
        header.TextAlign = HorizontalAlignment.Center
        header.Width = 200

        COLUMN_1.Text = "c2"
        COLUMN_1.TextAlign = HorizontalAlignment.Center
        COLUMN_1.Width = 150


        COLUMN_2.Text = "c3"
        COLUMN_2.TextAlign = HorizontalAlignment.Left
        COLUMN_2.Width = 150


        COLUMN_3.Text = "c4"
        COLUMN_3.TextAlign = HorizontalAlignment.Left
        COLUMN_3.Width = 150


        COLUMN_4.Text = "TC"
        COLUMN_4.TextAlign = HorizontalAlignment.Left
        COLUMN_4.Width = 275


        COLUMN_5.Text = "RTD"
        COLUMN_5.TextAlign = HorizontalAlignment.Left
        COLUMN_5.Width = 275

        Dim header5 As New ColumnHeader()
        Dim header6 As New ColumnHeader()
        Dim header7 As New ColumnHeader()
        Dim header8 As New ColumnHeader()

        header5.Text = "C5"
        header5.TextAlign = HorizontalAlignment.Center
        header5.Width = 100

        header6.Text = "C6"
        header6.TextAlign = HorizontalAlignment.Center
        header6.Width = 100

        header7.Text = "C7"
        header7.TextAlign = HorizontalAlignment.Left
        header7.Width = 150

        header8.Text = "C8"
        header8.TextAlign = HorizontalAlignment.Left
        header8.Width = 150


        ' Column headers appear in a ListView only in Details view, so the view is switched before
        ' the "TC" column, 275 pixels wide, is added.
        lblSensor_Range.View = View.Details
        ' Builds a new Font from the current one with only the style changed, keeping the family
        ' and size.
        lblSensor_Range.Font = New Font(lblSensor_Range.Font, FontStyle.Regular)
        lblSensor_Range.Columns.Add(COLUMN_4)


        Me.Cursor = Cursors.Default
        ' Selecting an index raises SelectedIndexChanged on the combo box while loading is still
        ' True.
        CboDataLogRate.SelectedIndex = 3
        Timer1.Enabled = True

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        ' The Read and Write toolbar buttons start visible but disabled.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False

        ' Index 0 selects the first entry of each sensor list.
        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0

        RadioButton3Wire.Checked = True
        PanelCal.Visible = False
        TextboxTag.Text = VALNOTRA210X_MODEL
        message_data.tag = VALNOTRA210X_MODEL


        ' The Calibration control is shown only when the CALIBRATION_ON flag is True.
        If CALIBRATION_ON = False Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If

        ' The fixed-loop value box stays hidden while its check box is unchecked.
        PresetOutputcheckBox.Checked = False
        PresetOutputValue.Visible = False

        DefaultToEditor()
        ' loading is set True again after the second DefaultToEditor call, so the control changes
        ' that follow still count as initialization.
        loading = True


        process_mode = 0

        Panel_USB_Connected_Data.Visible = False


        ' SelectedIndex is zero-based, so 4 picks the fifth sensor entry and 32 below picks the
        ' thirty-third unit entry.
        CboSelectSensor.SelectedIndex = 4
        RadioButtonCJAuto.Checked = True


        CboPVUnits.SelectedIndex = 32



        ' Both option boxes start unchecked, and the RTD and thermocouple lists start hidden. The
        ' resistance panel is shown and the thermocouple panel is hidden.
        Select_RTD_Type.Checked = False

        Select_TC_Type.Checked = False


        cboRTD.Visible = False
        cboTC.Visible = False

        Panel_RTD_Ohms_Select.Visible = True
        Panel_TC_Select.Visible = False

        ' Every calibration button starts hidden, along with the calibration panel set earlier.
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False

        DataGrid.Visible = False

        Timer1.Enabled = True

        ' Element 150 of each log array is zeroed. log_PV(150) is written twice, and the second
        ' write has the same effect as the first.
        log_state(150) = 0
        log_PV(150) = 0
        log_mA(150) = 0

        log_PV(150) = 0   ' set the last log value to be edited later.
        log(150) = 0      ' set the last log value to be edited later.

        ' loading goes back to False only here, after every control has been given its starting
        ' value.
        loading = False

    End Sub

End Class
