' Drives a WinForms screen that edits, stores and sends the configuration of one transmitter model
' over a USB configurator cable. Timer1 polls for the cable and sets the global dserial port name
' that every USB_LOOP command in this form uses; handlers that talk to the device switch Timer1
' off first and back on before returning. Configuration moves between the editor controls and the
' shared VALNOTRA16x0_CONFIG record through config_to_editor and editorToconfig. It moves between
' that record and the device, a chosen XML file or a fixed quick-memory file through the read,
' write, save and load handlers. The Warning label marks that the editor may differ from the
' device, and it is hidden only after a successful read or write. A calibration panel reads and
' adjusts the output current calibration and starts resistance self-calibrations.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports DotNetUpdater
Imports System.Management

''' <summary>
''' Configuration, live-reading and calibration screen for the PT100 transmitter. It works on the
''' shared VALNOTRA16x0_CONFIG and the port named by dserial.
''' </summary>
Public Class VALNOTRA1603P
    ''' <summary>
    ''' True once a poll has found a cable. Timer1_Tick uses it so that the "SYNC DEVICE" text is
    ''' set only on the change from no cable to cable, not again on every tick.
    ''' </summary>
    Dim connection As Boolean

    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String
    Dim my_units As String
    Public PresentTab As Byte
    Public setup As Boolean
    Dim CallingForm As Object
    Dim mlabel As Label()
    Dim ConnectedTodevice As Boolean
    Dim in_min As Decimal
    Dim in_max As Decimal

    ''' <summary>
    ''' Limits of the measuring span for the selected unit. InputSetup sets them and copies them
    ''' into the range controls' Minimum and Maximum and into the two span boxes.
    ''' </summary>
    Dim max_process As Decimal
    Dim min_process As Decimal
    ''' <summary>
    ''' Toggle states for the Timer2, Timer3 and Timer5 icon blinks; each tick flips its flag and
    ''' picks one of two images from it.
    ''' </summary>
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim sync As Boolean
    ''' <summary>
    ''' Runs only when a close goes through, which FormClosing allows for every close reason other
    ''' than a user close. It stops both timers and closes the port the same way the hide path does.
    ''' </summary>
    Private Sub VALNOTRA1603P_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub

    Private Sub VALNOTRA1603P_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled and the form is only hidden, so this instance and its field
        ' values survive for the next Show. Both timers stop and the port closes here, because a
        ' hidden form would otherwise keep polling the cable.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        ' CallingForm is shown again if set, then cleared. The instance is reused after the hide,
        ' so a later close will not bring back a form that is no longer the caller.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If

        CallingForm = Nothing

    End Sub

    ''' <summary>
    ''' Sets up the screen each time the form loads. Help and calibration buttons follow the global
    ''' HELP_ON and CALIBRATION_ON switches, and device-only buttons start disabled until Timer1
    ''' finds a cable. The editor ends on the fixed defaults from DefaultToEditor, not on what a
    ''' device or file last held.
    ''' </summary>
    Private Sub VALNOTRA1603P_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If HELP_ON = True Then
            help.Visible = True
        Else
            help.Visible = False
        End If

        If Not CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If
        Panelcal.Visible = False
        Me.Text = VALNOTRA1603P_MODEL + " " + VALNOTRA1603P_TITLE
        Dim toolTip1 As New System.Windows.Forms.ToolTip()

        Warning.Visible = True
        toolTip1.SetToolTip(Me.cboUnitsEdit, " Select units ")

        toolTip1.SetToolTip(Me.txtSignalRangeLow, " Low scale temperature/signal ")
        toolTip1.SetToolTip(Me.txtSignalRangeHigh, " High scale temperature/signal ")
        toolTip1.SetToolTip(Me.LowRange, "Select or enter low range temperature/process value for 4mA output")
        toolTip1.SetToolTip(Me.HighRange, "Select or enter high range temperature/process value for 20mA output")
        toolTip1.SetToolTip(Me.ErrorSignal, "Select either upscale or downscale error signal on sensor failure")
        ' loading is raised while controls are set by code and lowered afterward; the read handler
        ' puts the same bracket around config_to_editor.
        loading = True
        Timerscan.Enabled = False
        Me.Cursor = Cursors.Default
        ' Starts the cable poll. Its first tick enables the read, write and process buttons if a
        ' configurator is present.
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

        ' When this changes the index, SelectedIndexChanged runs InputSetup, which loads the
        ' Celsius limits before DefaultToEditor fills the range controls.
        cboUnitsEdit.SelectedIndex = 0
        loading = False

        DefaultToEditor()
    End Sub
    ''' <summary>
    ''' Overwrites the record's fields from tc_code through hyst_B with fixed values and then shows
    ''' them, so whatever an earlier read or file load left there is lost. With these values the
    ''' editor shows units index 0 (Celsius in InputSetup), a range of 0 to 100 and ErrorSignal
    ''' index 1.
    ''' </summary>
    Public Sub DefaultToEditor()
        VALNOTRA16x0_CONFIG.tc_code = 0
        VALNOTRA16x0_CONFIG.up_scale = 1
        VALNOTRA16x0_CONFIG.units = 0
        VALNOTRA16x0_CONFIG.model_type = 0
        VALNOTRA16x0_CONFIG.vout_range = 0
        VALNOTRA16x0_CONFIG.action_A = 1
        VALNOTRA16x0_CONFIG.action_B = 1
        VALNOTRA16x0_CONFIG.spare = 0
        VALNOTRA16x0_CONFIG.low_range = 0
        VALNOTRA16x0_CONFIG.high_range = 100
        VALNOTRA16x0_CONFIG.low_trim = 0
        VALNOTRA16x0_CONFIG.high_trim = 0
        VALNOTRA16x0_CONFIG.setpoint_A = 100
        VALNOTRA16x0_CONFIG.hyst_A = 0.1
        VALNOTRA16x0_CONFIG.setpoint_B = 100
        VALNOTRA16x0_CONFIG.hyst_B = 0.1
        config_to_editor()
    End Sub
    ''' <summary>
    ''' Shows the last live reading with three decimals; for example 12.3456 becomes "12.346" and
    ''' 0.5 becomes "0.500". It leaves mAOUT untouched, unlike the other process displays.
    ''' </summary>
    Private Sub ProcessToEditor()
        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim stat As Globals.FT_ERRORS
        ' Switched off for the tick and back on at its end, so the next interval is counted only
        ' after the connection checks and the 200 ms pause have finished.
        Timer1.Enabled = False

        ' USBCON is tried first, and USBCON_KOS only when USBCON is not found. The name found
        ' becomes dserial, the port name passed to every device command in this form.
        If USB_FTDI.IsDeviceConnected("USBCON") = Globals.FT_ERRORS.FT_OK Then
            dserial = "USBCON"

            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True

            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
           
            ' Without this flag the text would be reset on every tick. With it, a status text set
            ' by a later handler survives while the cable stays connected.
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If

        ElseIf USB_FTDI.IsDeviceConnected("USBCON_KOS") = Globals.FT_ERRORS.FT_OK Then
            dserial = "USBCON_KOS"

            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True

            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            Panel3.Visible = True
            System.Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If


        Else

            ' With no cable, dserial becomes "NO_DEVICE", the device buttons are disabled and the
            ' process button hidden. The port is closed on each such tick.
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            Panel3.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            connection = False
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"

            Call USB_FTDI.Close_Port()


        End If
        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' Uploads the device configuration into the shared record and shows it in the editor. A failed
    ''' read shows a message and leaves the editor as it was. A device of another model restores the
    ''' record from the copy taken first.
    ''' </summary>
    Public Sub ToolStripButtonRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim stat As Globals.FT_ERRORS

        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False

        ' Kept so that a read from a different model can be undone, because the read writes into
        ' VALNOTRA16x0_CONFIG before the model is known.
        Dim previous_config As USB_FTDI.CONFIG_DATA = VALNOTRA16x0_CONFIG
        stat = USB_LOOP.Command_READ_VALNOTRA2XX_CONFIG(dserial, VALNOTRA16x0_CONFIG)
        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If
        ' Only model_type 13 is loaded into the editor. The read has already filled VALNOTRA16x0_CONFIG
        ' before this check is made.
        If VALNOTRA16x0_CONFIG.model_type = Globals.VALNOTRA1603P Then
            ' Raised while config_to_editor sets the controls from the device values.
            loading = True
            config_to_editor()
            loading = False

        Else
            MsgBox("Wrong device connected")
            VALNOTRA16x0_CONFIG = previous_config
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Hidden only after a successful matching read. config_to_editor shows Warning itself, so
        ' hiding it must come last; the editor now equals the device.
        Warning.Visible = False

    End Sub

    ''' <summary>
    ''' Sends the editor to the device in three steps: clear the live displays, copy the four
    ''' editable values into the shared record, then write the whole record. A write failure shows
    ''' config_to_device's message and then this handler's "error loading data". In that case
    ''' Warning stays visible.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        Dim failed As Boolean
        Dim result As DialogResult
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER

        Call clear_process_data()
        failed = editorToconfig()
        If failed = True Then
            GoTo ERROR_HANDLER
        Else
            failed = config_to_device()
            If failed = True Then
                GoTo ERROR_HANDLER
            End If
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
ERROR_HANDLER:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Reads the configuration first through ToolStripButtonRead_Click, which shows its own
    ''' messages and re-enables Timer1, then reads the live values. The process read still runs if
    ''' the configuration read failed or found another model.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ERROR_HANDLER
        ToolStripButtonRead_Click(1, Nothing)


        ' Set again because the configuration read has already put the cursor back to the default.
        Me.Cursor = Cursors.WaitCursor

        Dim stat As Globals.FT_ERRORS


        stat = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        ' On a non-OK status the three displays keep their previous text.
        If stat = Globals.FT_ERRORS.FT_OK Then

            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")


        End If

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reads the device configuration into the global TX_CONFIG. A non-OK status shows a message
    ''' and closes the port. An exception shows a different message, closes the port and returns
    ''' True.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean

        Dim stat As Globals.FT_ERRORS
        On Error GoTo ERROR_HANDLER

        stat = USB_FTDI.Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If Not stat = Globals.FT_ERRORS.FT_OK Then
            On Error GoTo ERROR_HANDLER
            MsgBox("Error reading Config", MsgBoxStyle.Exclamation, Nothing)
            read_device_into_TX_CONFIG = False
            USB_FTDI.Close_Port()
            Exit Function
        Else

            Return False

        End If

        Exit Function
ERROR_HANDLER:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        Return True

    End Function
    ''' <summary>
    ''' Returns True on a non-OK status or an exception. The port is closed on either kind of
    ''' failure.
    ''' </summary>
    Private Function config_to_device() As Boolean
        Dim stat As Globals.FT_ERRORS
        On Error GoTo ERROR_HANDLER

        ' The whole shared record is written, including fields the editor does not show, so those
        ' go out as the last read, file load or default left them.
        stat = USB_LOOP.Command_WRITE_VALNOTRA2XX_CONFIG(dserial, VALNOTRA16x0_CONFIG)
        If Not stat = Globals.FT_ERRORS.FT_OK Then
            On Error GoTo ERROR_HANDLER
            MsgBox("Error writing config", MsgBoxStyle.Exclamation, Nothing)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        Else
            Return False
        End If

        Exit Function
ERROR_HANDLER:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation, Nothing)

        config_to_device = True
        USB_FTDI.Close_Port()

    End Function
    ''' <summary>
    ''' Fills the controls from the shared record, units first. InputSetup resets the range controls
    ''' to 0 and 100 within the unit's limits, so the stored range ends can only be set after it. A
    ''' stored end outside those limits makes the Value assignment throw; ERROR_HANDLER then closes
    ''' the port and returns True, and on success the result stays False.
    ''' </summary>
    Private Function config_to_editor() As Boolean
        On Error GoTo ERROR_HANDLER
        cboUnitsEdit.SelectedIndex = VALNOTRA16x0_CONFIG.units
        ' Setting SelectedIndex above may already have run InputSetup through
        ' SelectedIndexChanged. This second run sets the same limits again.
        Call InputSetup()

        LowRange.Value = Format(VALNOTRA16x0_CONFIG.low_range, "###0.00")
        ' Both ranges use two decimals, as the controls show.
        ' Format yields a string in the current culture, which is then converted back to Decimal.
        HighRange.Value = Format(VALNOTRA16x0_CONFIG.high_range, "###0.00")

        ' up_scale is used directly as the list index, so 1 selects the second ErrorSignal entry,
        ' which is the DefaultToEditor value.
        ErrorSignal.SelectedIndex = VALNOTRA16x0_CONFIG.up_scale
        ' Shown because the controls now show a record that may differ from the device. The read
        ' handler hides it again after a successful read.
        Warning.Visible = True
        Exit Function
ERROR_HANDLER:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        Return True


    End Function

    ''' <summary>
    ''' Only units, the two range ends and burnout direction come from the editor. Every other field
    ''' keeps whatever the last read, load or default left in VALNOTRA16x0_CONFIG. Always returns False.
    ''' </summary>
    Function editorToconfig() As Boolean
        Dim checkstring As String
        editorToconfig = False
        VALNOTRA16x0_CONFIG.units = cboUnitsEdit.SelectedIndex
        ' Both ends come from NumericUpDown controls that already hold them inside the unit's
        ' limits, so no range check is made here.
        VALNOTRA16x0_CONFIG.high_range = HighRange.Value
        VALNOTRA16x0_CONFIG.low_range = LowRange.Value
        VALNOTRA16x0_CONFIG.up_scale = ErrorSignal.SelectedIndex


    End Function

    ''' <summary>
    ''' Loads this model's quick-memory file into the shared record and shows it. When the file is
    ''' missing or holds another model, the editor is refreshed from the unchanged record.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1603PT_xml(True, VALNOTRA1603P_MODEL)

        config_to_editor()

        Me.Cursor = Cursors.Default
        Warning.Visible = True

        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' Each tick reads the live values once. A non-OK status leaves the displays as they were, and
    ''' an exception only restores Timer1 and the cursor. Timerscan itself is not switched off here,
    ''' so scanning continues on the next tick.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim stat As Globals.FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ERROR_HANDLER
        stat = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If Not stat = Globals.FT_ERRORS.FT_OK Then

        Else
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        start_scan()

    End Sub

    ''' <summary>
    ''' Refreshes the configuration and live values once, then turns on Timerscan so its ticks keep
    ''' the live displays updated. An error on the way turns Timerscan off instead.
    ''' </summary>
    Private Sub start_scan()

        Dim stat As Globals.FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER
        ToolStripButtonRead_Click(1, Nothing)
        stat = USB_LOOP.Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If Not stat = Globals.FT_ERRORS.FT_OK Then

        Else
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Timerscan.Enabled = True

        Exit Sub
ERROR_HANDLER:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Timerscan.Enabled = False
    End Sub

    
    ''' <summary>
    ''' Passes the typed character's code to TrapKey. A True result sets Handled, so the control
    ''' discards that key.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))

        
    End Sub

    ''' <summary>
    ''' Saves to a dialog-chosen file under this model's name. The record written holds the editor's
    ''' four values plus the other fields as last read, loaded or defaulted.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        Me.Cursor = Cursors.WaitCursor
        cboUnitsEdit.Focus()

        editorToconfig()
        Save_VALNOTRA1603PT_Xml(False, VALNOTRA1603P_MODEL)

        Me.Cursor = Cursors.Default

        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Loads a dialog-chosen file. A cancelled dialog or a file for another model leaves the record
    ''' as it was, and the editor is refreshed from the record either way.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1603PT_xml(False, VALNOTRA1603P_MODEL)
        config_to_editor()

        Me.Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        Dim s As String
        ' Red marks that a quick-memory save has been made. The load button's hover handlers only
        ' swap black and blue, so the red stays until the form is rebuilt.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red

        Me.Cursor = Cursors.WaitCursor

        editorToconfig()

        Save_VALNOTRA1603PT_Xml(True, VALNOTRA1603P_MODEL)

        Me.Cursor = Cursors.Default

        Warning.Visible = True


    End Sub

    ''' <summary>
    ''' Blanks the three live displays before a write, so readings taken under the old configuration
    ''' are not left on screen.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSiganl.Text = ""

        ProcessData.Text = ""
        mAOUT.Text = ""
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    Private Sub InputSetup()


        ' Index 0 is Celsius and any other index is Fahrenheit. The Fahrenheit limits are the
        ' Celsius ones converted: -200 °C is -328 °F and 850 °C is 1562 °F.
        If cboUnitsEdit.SelectedIndex() = 0 Then

            min_process = -200
            max_process = 850
            my_units = "°C"
        Else

            min_process = -328
            max_process = 1562
            my_units = "°F"
        End If
        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process
        lblUnits1.Text = my_units
        lblUnits2.Text = my_units


        ' Limits are set before Value because a NumericUpDown rejects a Value outside its current
        ' Minimum and Maximum. Setting a limit itself pulls an out-of-range Value inside it.
        LowRange.Minimum = min_process
        LowRange.Maximum = max_process
        HighRange.Minimum = min_process
        HighRange.Maximum = max_process
        ' Both branches give 0 and 100, so every unit change resets the range ends.
        ' config_to_editor sets the stored ends after calling this.
        If cboUnitsEdit.SelectedIndex() = 0 Then
            LowRange.Value = 0
            HighRange.Value = 100
        Else
            LowRange.Value = 0
            HighRange.Value = 100
        End If


        Warning.Visible = True

    End Sub

    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged


        Call InputSetup()

    End Sub

    ''' <summary>
    ''' Writes the shared record to XML under a root DataSet element, as DATE, FILE, MODEL and
    ''' CONFIG children in that order. quick selects the fixed memory path; otherwise a save dialog
    ''' picks the file. filename_quick is both the memory file name and the model name stored for
    ''' the load check.
    ''' </summary>
    Public Sub Save_VALNOTRA1603PT_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim f As New specialfolder

        Dim ddate As DateTime = Date.Now()
        Dim filename As String = Nothing
        ' Create the XML document.
        Dim doc As XmlDocument = New XmlDocument()

        If quick = True Then
            ' Same path as the quick load in get_VALNOTRA1603PT_xml. Both must change together.
            filename = f.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
        Else

            ' The dialog starts at the last file chosen by either save or load, and the chosen
            ' path is stored back in config_apppath.
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                ' A cancelled dialog writes nothing.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If

        End If

        ' Write the XML data file header.
        Dim writer As XmlTextWriter = _
            New XmlTextWriter(filename, _
                System.Text.Encoding.UTF8)

        ' Writes the XML declaration with standalone set to yes. The writer creates the file,
        ' replacing any existing file at that path.
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2


        ' Write the date and time

        writer.WriteStartElement("DataSet")
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' The date becomes text through an implicit Date-to-String conversion in the current
        ' culture. The loader does not read it back.
        writer.WriteString(ddate)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' Write the file name 
        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        ' The full path is stored for reference only; get_VALNOTRA1603PT_xml does not read it.
        writer.WriteString(filename)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")

        writer.WriteStartElement("TYPE")

        ' The model name written here is what get_VALNOTRA1603PT_xml compares against TYPE when
        ' loading.
        writer.WriteString(filename_quick)
        writer.WriteEndElement()


        writer.WriteEndElement()

        writer.WriteStartElement("CONFIG")

        writer.WriteStartElement("RANGE")
        ' WriteValue writes numbers in XML's culture-independent form, which is why the loader
        ' converts the decimals with InvariantCulture. For example, 12.5 is written as "12.5" even
        ' where the culture uses a decimal comma.
        writer.WriteValue(VALNOTRA16x0_CONFIG.tc_code)
        writer.WriteEndElement()
        writer.WriteStartElement("ERROR")
        writer.WriteValue(VALNOTRA16x0_CONFIG.up_scale)
        writer.WriteEndElement()
        writer.WriteStartElement("UNITS")

        ' units, action_A and action_B go through WriteString with an implicit conversion to text
        ' instead of WriteValue. For whole numbers both give the same digits.
        writer.WriteString(VALNOTRA16x0_CONFIG.units)
        writer.WriteEndElement()


        writer.WriteStartElement("MODEL")
        writer.WriteValue(VALNOTRA16x0_CONFIG.model_type)
        writer.WriteEndElement()

        writer.WriteStartElement("OUTPUT_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.vout_range)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_ACTION")
        writer.WriteString(VALNOTRA16x0_CONFIG.action_A)

        writer.WriteEndElement()
        writer.WriteStartElement("TRIP_B_ACTION")
        writer.WriteString(VALNOTRA16x0_CONFIG.action_B)

        writer.WriteEndElement()
        writer.WriteStartElement("SPARE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.spare)
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.low_range)
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_RANGE")
        writer.WriteValue(VALNOTRA16x0_CONFIG.high_range)
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_TRIM")
        writer.WriteValue(VALNOTRA16x0_CONFIG.low_trim)
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_TRIM")
        writer.WriteValue(VALNOTRA16x0_CONFIG.high_trim)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_SETPOINT")
        writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_A_DEADBAND")
        writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_A)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_SETPOINT")
        writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_B)
        writer.WriteEndElement()

        writer.WriteStartElement("TRIP_B_DEADBAND")
        writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_B)
        writer.WriteEndElement()

        ' These close CONFIG and then the DataSet root.
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()


    End Sub
    ''' <summary>
    ''' Reads a saved XML file through a DataSet and copies its CONFIG values into the shared
    ''' record, but only when the stored TYPE equals filename_quick. quick selects the fixed memory
    ''' path; otherwise a load dialog picks the file, and cancelling it returns with nothing
    ''' changed.
    ''' </summary>
    Public Sub get_VALNOTRA1603PT_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim f As New specialfolder
        Dim ds As New DataSet
        Dim i As Integer

        Dim filename As String = ""

        If quick = True Then

            filename = f.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
            ' An empty memory returns without touching VALNOTRA16x0_CONFIG. The caller still refreshes
            ' the editor from the unchanged config.
            If Not File.Exists(filename) Then
                MessageBox.Show("Memory is empty.")
                Exit Sub

            End If
        Else
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Exit Sub
            End If
        End If
        ' DTDs are refused and no external resources are resolved, so a file with a DOCTYPE makes
        ' the read throw rather than being processed. Read errors are not caught here and reach
        ' the caller.
        Dim settings As New XmlReaderSettings()
        settings.DtdProcessing = DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(filename, settings)
            ds.ReadXml(reader)
        End Using


        ' Table indices follow the element order Save_VALNOTRA1603PT_Xml writes under the root: 0 DATE,
        ' 1 FILE, 2 MODEL (holding TYPE) and 3 CONFIG. Reordering the writer breaks these indices.
        If ds.Tables.Count > 3 Then

            ' The root holds one DATE element, so table 0 normally has one row and the loop runs
            ' once. The same index i is used for tables 2 and 3.
            For i = 0 To ds.Tables(0).Rows.Count - 1

                ' The model name is stored as TYPE on save. A file for another model leaves
                ' VALNOTRA16x0_CONFIG unchanged and shows a message.
                If ds.Tables(2).Rows(i)("TYPE") = filename_quick Then

                    ' Whole-number fields use an implicit conversion from the table text. The
                    ' decimal fields below use InvariantCulture to match how WriteValue wrote
                    ' them.
                    VALNOTRA16x0_CONFIG.tc_code = ds.Tables(3).Rows(i)("RANGE")

                    VALNOTRA16x0_CONFIG.up_scale = ds.Tables(3).Rows(i)("ERROR")
                    VALNOTRA16x0_CONFIG.units = ds.Tables(3).Rows(i)("UNITS")
                    VALNOTRA16x0_CONFIG.model_type = ds.Tables(3).Rows(i)("MODEL")
                    VALNOTRA16x0_CONFIG.vout_range = ds.Tables(3).Rows(i)("OUTPUT_RANGE")

                    VALNOTRA16x0_CONFIG.action_A = ds.Tables(3).Rows(i)("TRIP_A_ACTION")
                    VALNOTRA16x0_CONFIG.action_B = ds.Tables(3).Rows(i)("TRIP_B_ACTION")
                    VALNOTRA16x0_CONFIG.spare = ds.Tables(3).Rows(i)("SPARE")
                    VALNOTRA16x0_CONFIG.low_range = Convert.ToDecimal(ds.Tables(3).Rows(i)("LOW_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_range = Convert.ToDecimal(ds.Tables(3).Rows(i)("HIGH_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.low_trim = Convert.ToDecimal(ds.Tables(3).Rows(i)("LOW_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_trim = Convert.ToDecimal(ds.Tables(3).Rows(i)("HIGH_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.setpoint_A = Convert.ToDecimal(ds.Tables(3).Rows(i)("TRIP_A_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_A = Convert.ToDecimal(ds.Tables(3).Rows(i)("TRIP_A_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.setpoint_B = Convert.ToDecimal(ds.Tables(3).Rows(i)("TRIP_B_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_B = Convert.ToDecimal(ds.Tables(3).Rows(i)("TRIP_B_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next

        Else
            MessageBox.Show("Incorrect  file for this model")
        End If

    End Sub
    ''' <summary>
    ''' Any edit of the range ends or the error direction shows Warning, marking that the editor
    ''' differs from the device until the next successful read or write.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Runs on each repaint of Panel2, so Warning is shown again whenever that panel redraws,
    ''' including after a successful read or write.
    ''' </summary>
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Closing this way counts as a user close in FormClosing, so the form is hidden and the port
    ''' closed, and the form is not disposed.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the calibration panel; ExitCal hides it again. Neither changes the device.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        Panelcal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        Panelcal.Visible = False

    End Sub

    ''' <summary>
    ''' Tells the device to preset its 20 mA output, then reveals ButtonCal_20mA so the measured
    ''' current can be typed into txtCalSample. The sample box is cleared first, so a value from an
    ''' earlier step cannot be sent by mistake.
    ''' </summary>
    Private Sub ButtonPreset_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_20mA.Click
        Dim stat As Globals.FT_ERRORS
        txtCalSample.Text = ""
        Timer1.Enabled = False
        On Error GoTo ERROR_HANDLER
        Me.Cursor = Cursors.WaitCursor
        stat = USB_LOOP.Command_PRESET_20mA_COUNT(dserial)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal 20 mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ButtonCal_20mA.Visible = True

        Exit Sub
ERROR_HANDLER:
        MsgBox("Cal 20 mA  did not work ")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next continues at the statement after the one that failed, so the rest of the
        ' handler, including showing the Cal button, still runs after the message.
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as the 20 mA preset for the 4 mA point, ending with ButtonCal_4mA shown for
    ''' the measured value.
    ''' </summary>
    Private Sub ButtonPreset_4_0mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_4mA.Click
        Dim stat As Globals.FT_ERRORS
        txtCalSample.Text = ""
        Timer1.Enabled = False
        On Error GoTo ERROR_HANDLER
        Me.Cursor = Cursors.WaitCursor
        stat = USB_LOOP.Command_PRESET_4mA_COUNT(dserial)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal 4mA  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal_4mA.Visible = True
        Exit Sub
ERROR_HANDLER:
        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Stores the measured 4 mA value in the device calibration with a read, modify and write
    ''' cycle, then re-enables retransmission and hides both Cal buttons.
    ''' </summary>
    Private Sub ButtonCal_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_4mA.Click
        Dim stat As Globals.FT_ERRORS
        Dim UniversalCal As UNIVERSAL_CALIBRATION

        On Error GoTo ERROR_HANDLER

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 3.8 to 4.2, four plus or minus five percent; for example 4.05 passes and 4.3 is
        ' rejected. The text box is converted to a number for each comparison.
        If txtCalSample.Text < (4 - (4 * 0.05)) Or txtCalSample.Text > (4 + (4 * 0.05)) Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The current calibration is read first, so only lo_ma changes and the other fields go
        ' back as the device reported them.
        stat = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, UniversalCal)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If
        UniversalCal.lo_ma = txtCalSample.Text

        stat = USB_LOOP.Command_SET_CAL(dserial, UniversalCal)
        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If

        ' Runs whether or not the calibration write above succeeded; each failure shows its own
        ' message.
        stat = USB_LOOP.Command_ENABLE_RETRAN(dserial)
        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")

        End If
        ' Both Cal buttons are hidden and the sample cleared, so a new preset is needed before the
        ' next calibration entry.
        ButtonCal_4mA.Visible = False
        ButtonCal_20mA.Visible = False
        txtCalSample.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub
ERROR_HANDLER:
        MsgBox("Exit Cal ")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ButtonCal_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20mA.Click
        Dim stat As Globals.FT_ERRORS
        Dim UniversalCal As UNIVERSAL_CALIBRATION
        On Error GoTo ERROR_HANDLER
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 18.1 to 21.1; for example 20.05 passes and 21.5 is rejected. A value that passes
        ' replaces hi_mA below.
        If txtCalSample.Text < 18.1 Or txtCalSample.Text > 21.1 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        stat = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, UniversalCal)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ' Only hi_mA is replaced. The other fields keep the values just read from the device.
        UniversalCal.hi_mA = txtCalSample.Text
        stat = USB_LOOP.Command_SET_CAL(dserial, UniversalCal)
        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If
        stat = USB_LOOP.Command_ENABLE_RETRAN(dserial)
        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If

        ButtonCal_4mA.Visible = False
        ButtonCal_20mA.Visible = False
        txtCalSample.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub
ERROR_HANDLER:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' Shows the device calibration: the two resistance values with one decimal and the two current
    ''' values with three. A failed read leaves the boxes as they were.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim stat As Globals.FT_ERRORS
        Dim UniversalCal As UNIVERSAL_CALIBRATION
        On Error GoTo ERROR_HANDLER

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        stat = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, UniversalCal)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            txtCal50R.Text = Format(UniversalCal.lo_rtd, "###0.0")
            txtCal300R.Text = Format(UniversalCal.hi_rtd, "###0.0")
            TxtCalOut4mA.Text = Format(UniversalCal.lo_ma, "###0.000")
            TxtCalOut20mA.Text = Format(UniversalCal.hi_mA, "##0.000")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ERROR_HANDLER:
        MsgBox("Error reading calibration")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Puts the fixed defaults into the shared record and the editor, then writes them to the
    ''' device by the same path as the write button. This includes model_type 0 and the other fields
    ''' DefaultToEditor sets.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim failed As Boolean
        Dim result As DialogResult
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_HANDLER

        Call clear_process_data()
        failed = editorToconfig()
        If failed = True Then
            GoTo ERROR_HANDLER
        Else
            failed = config_to_device()
            If failed = True Then
                GoTo ERROR_HANDLER
            End If
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Success clears the Warning text, and failure sets it to "UPDATE DEVICE" below, so the
        ' label tells the two outcomes apart.
        Warning.Text = ""
        Exit Sub
ERROR_HANDLER:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Text = "UPDATE DEVICE"
    End Sub

    ''' <summary>
    ''' Writes a temporary configuration built here to the device, waits with Sleep(10000), then
    ''' starts the device's 100R self-calibration. It finishes by refreshing the configuration and
    ''' live values through the READPROCESS handler. The temporary record is local, so
    ''' VALNOTRA16x0_CONFIG changes only through that later read.
    ''' </summary>
    Private Sub ButtonCal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal100R.Click

        Dim stat As Globals.FT_ERRORS
        Dim config As USB_FTDI.CONFIG_DATA = Nothing

        On Error GoTo ERROR_HANDLER


        On Error GoTo ERROR_HANDLER


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        config.tc_code = 8
        config.up_scale = 1
        config.units = 0
        config.spare = 0
        config.low_range = 0
        config.high_range = 55768 / 100
        config.low_trim = 0
        config.high_trim = 0
        stat = USB_LOOP.Command_WRITE_VALNOTRA2XX_CONFIG(dserial, config)
        ' A failed configuration write stops here, before the wait and before the self-calibration
        ' command.
        If stat <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation, Nothing)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If
        Sleep(10000)
        stat = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_100R(dserial)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("100R  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ' The read that follows loads the device's current configuration. It replaces the shared
        ' record only if model_type matches this form's model, otherwise it shows "Wrong device
        ' connected".
        Call ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ERROR_HANDLER:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as ButtonCal100R_Click, with a different tc_code and an explicit model_type,
    ''' followed by the 300R self-calibration command.
    ''' </summary>
    Private Sub ButtonCal300R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal300R.Click

        Dim stat As Globals.FT_ERRORS
        Dim config As USB_FTDI.CONFIG_DATA = Nothing

        On Error GoTo ERROR_HANDLER


        On Error GoTo ERROR_HANDLER

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        config.tc_code = 0
        config.up_scale = 1
        config.units = 0
        config.spare = 0
        config.low_range = 0
        config.high_range = 55768 / 100
        config.low_trim = 0
        config.high_trim = 0
        config.model_type = 16
        stat = USB_LOOP.Command_WRITE_VALNOTRA2XX_CONFIG(dserial, config)
        If stat <> Globals.FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to Ohms  input, check device is connected", MsgBoxStyle.Exclamation, Nothing)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If
        Sleep(10000)
        stat = USB_LOOP.Command_SELF_CAL_VALNOTRA2XX_300R(dserial)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("300 R Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If
        Call ToolStripButton1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ERROR_HANDLER:
        MsgBox("300R   Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Adjusts the stored 20 mA calibration by the Correction control with a read, modify and write
    ''' cycle. Unlike the Cal buttons, it does not re-enable retransmission.
    ''' </summary>
    Private Sub cmd20mACorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd20mACorrect.Click

        Dim stat As Globals.FT_ERRORS
        Dim UniversalCal As UNIVERSAL_CALIBRATION

        On Error GoTo ERROR_HANDLER

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        stat = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, UniversalCal)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("correction  did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub

        End If
        ' Correction is divided by 1000 and subtracted; for example 20 lowers hi_mA by 0.02 and
        ' -20 raises it by 0.02.
        UniversalCal.hi_mA = UniversalCal.hi_mA + (-1.0 * (Correction.Value / 1000))

        stat = USB_LOOP.Command_SET_CAL(dserial, UniversalCal)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Correction did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ERROR_HANDLER:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same read, adjust and write as cmd20mACorrect_Click, applied to lo_ma; for example a
    ''' Correction of 10 lowers lo_ma by 0.01.
    ''' </summary>
    Private Sub cmd4mACorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4mACorrect.Click
        Dim stat As Globals.FT_ERRORS
        Dim UniversalCal As UNIVERSAL_CALIBRATION

        On Error GoTo ERROR_HANDLER

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        stat = USB_LOOP.Command_READ_UNIVERSAL_CAL(dserial, UniversalCal)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("correction  did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If
        UniversalCal.lo_ma = UniversalCal.lo_ma + (-1.0 * (Correction.Value / 1000))

        stat = USB_LOOP.Command_SET_CAL(dserial, UniversalCal)

        If Not stat = Globals.FT_ERRORS.FT_OK Then
            MsgBox("Correction did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default


        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ERROR_HANDLER:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter

        ' Swaps to the red power icon on hover, and MouseLeave puts back the plain one.
        ToolStripButton1.Image = My.Resources.power26_red

    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave

        ToolStripButton1.Image = My.Resources.power26

    End Sub


    ''' <summary>
    ''' Alternates the write button between two images on each tick. With the 200 ms interval set on
    ''' hover, the button blinks while the mouse is over it.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick


        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If

        writeicon = Not writeicon


    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ' Stopping the timer can leave either blink image showing, so the plain image is set
        ' explicitly.
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Same blink as Timer2 for the read button. MouseLeave stops it and puts back upload36.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If

        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only a black label turns blue on hover, so the red set by a quick save is kept.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then

            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else


        End If


    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only blue goes back to black, which again keeps a red label red.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If

    End Sub

    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles help.MouseEnter
        help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles help.MouseLeave

        help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub


    ''' <summary>
    ''' Alternates the Warning image between two sync images on each tick.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If

        sync = Not sync

    End Sub

    ''' <summary>
    ''' Any change of Warning's visibility, showing or hiding, restarts the 200 ms blink timer.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub


    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ' Swaps to the blue save icon on hover, and MouseLeave puts back the plain one.
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

End Class
