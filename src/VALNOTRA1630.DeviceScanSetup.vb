' Runs a configuration form for a USB device, which is found by polling for one of four serial
' names. Timer1 polls every tick and stores the matching name in dserial, which every read, write
' and process command then uses. Device configuration moves through the shared VALNOTRA16x0_CONFIG
' structure. config_to_editor fills the controls from it, and editorToconfig copies the controls
' back before a write or XML save. Process readings go through VALNOTRA1700_PROCESS into Data_1 to
' Data_8 and the log, numbered by EventCount. Timer1 is switched off around each device or file
' operation and switched back on afterwards.
Imports SysaRex.USB_FTDI
Imports System.Threading

Partial Public Class VALNOTRA1630
    Inherits System.Windows.Forms.Form

#Region "Variables one per form"

#End Region


#Region "Main Timer , Checks for a device interrupt 500 ms"
    
    ''' <summary>
    ''' Timer1 is off while the checks run and is switched back on at the end, whichever branch was
    ''' taken.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        ' ***check a device is connected  *************
        Dim Status2 As FT_ERRORS

        ' The serials are tried in a fixed order: VALNOTRA1630, DIN_TRIP, TXDIN1630, then KOS1630.
        ' Each check runs only when the earlier ones failed, so if two listed devices are present,
        ' the one earlier in this order becomes dserial.
        Status2 = USB_FTDI.IsDeviceConnected("VALNOTRA1630")
        If Status2 = FT_ERRORS.FT_OK Then
            'a device is plugged in and it is this one
            dserial = "VALNOTRA1630"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True

            Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection turns the "SYNC DEVICE" prompt into a one-time event on the change from
            ' absent to present. Later ticks with the device still attached leave the warning text
            ' alone. Only the no-device branch resets connection, so replugging shows the prompt
            ' again.
            If connection = False Then
                ToolStripWarning.Text = "SYNC DEVICE"
                ToolStripWarning.Visible = True
                connection = True
            End If
        Else

            Status2 = USB_FTDI.IsDeviceConnected("DIN_TRIP")
            If Status2 = FT_ERRORS.FT_OK Then
                'a device is plugged in and it is this ones identical
                dserial = "DIN_TRIP"
                ToolStripButtonWrite.Enabled = True
                ToolStripButtonWrite.Visible = True
                ToolStripButtonRead.Enabled = True
                ToolStripButtonRead.Visible = True
                READPROCESS.Enabled = True
                READPROCESS.Visible = True
                ToolStripButtonScan.Visible = True
                ToolStripButtonScan.Enabled = True
                Panel3.Visible = True

                Thread.Sleep(200)
                ToolStripSeparator1.Visible = True
                ToolStripSeparator2.Visible = True
                If connection = False Then
                    ToolStripWarning.Text = "SYNC DEVICE"
                    ToolStripWarning.Visible = True
                    connection = True
                End If
            Else


                Status2 = USB_FTDI.IsDeviceConnected("TXDIN1630")
                If Status2 = FT_ERRORS.FT_OK Then
                    'a device is plugged in and it is this ones identical
                    dserial = "TXDIN1630"
                    ToolStripButtonWrite.Enabled = True
                    ToolStripButtonWrite.Visible = True
                    ToolStripButtonRead.Enabled = True
                    ToolStripButtonRead.Visible = True
                    READPROCESS.Enabled = True
                    READPROCESS.Visible = True
                    ToolStripButtonScan.Visible = True
                    ToolStripButtonScan.Enabled = True
                    Panel3.Visible = True

                    Thread.Sleep(200)
                    ToolStripSeparator1.Visible = True
                    ToolStripSeparator2.Visible = True
                    If connection = False Then
                        ToolStripWarning.Text = "SYNC DEVICE"
                        ToolStripWarning.Visible = True
                        connection = True
                    End If
                Else

                    Status2 = USB_FTDI.IsDeviceConnected("KOS1630")
                    If Status2 = FT_ERRORS.FT_OK Then
                        'a device is plugged in and it is this ones identical
                        dserial = "KOS1630"
                        ToolStripButtonWrite.Enabled = True
                        ToolStripButtonWrite.Visible = True
                        ToolStripButtonRead.Enabled = True
                        ToolStripButtonRead.Visible = True
                        READPROCESS.Enabled = True
                        READPROCESS.Visible = True
                        ToolStripButtonScan.Visible = True
                        ToolStripButtonScan.Enabled = True
                        Panel3.Visible = True

                        Thread.Sleep(200)
                        ToolStripSeparator1.Visible = True
                        ToolStripSeparator2.Visible = True
                        If connection = False Then
                            ToolStripWarning.Text = "SYNC DEVICE"
                            ToolStripWarning.Visible = True
                            connection = True
                        End If
                    Else
                        ' This branch runs only when all four checks fail. Write and Read stay
                        ' visible but disabled, while process read, scan, the separators and
                        ' Panel3 are hidden and the port is closed.
                        dserial = "NO_DEVICE"
                        ToolStripButtonWrite.Enabled = False
                        ToolStripButtonWrite.Visible = True
                        ToolStripButtonRead.Enabled = False
                        ToolStripButtonRead.Visible = True
                        READPROCESS.Enabled = False
                        READPROCESS.Visible = False
                        ToolStripButtonScan.Visible = False
                        ToolStripButtonScan.Enabled = False
                        ToolStripSeparator1.Visible = False
                        ToolStripSeparator2.Visible = False
                        Panel3.Visible = False
                        connection = False
                        ToolStripWarning.Visible = True
                        ToolStripWarning.Text = "NO DEVICE CONNECTED"
                        Close_Port()
                    End If
                End If
            End If
        End If
        Timer1.Enabled = True

    End Sub
#End Region

#Region "Reading From Device converting to text on screen , ToolStripButton1_Click"
    ''' <summary>
    ''' Uploads the device configuration into VALNOTRA16x0_CONFIG and shows it in the editor.
    ''' READPROCESS and start_scan also call it directly, so their editor is refreshed before each
    ''' process read.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ToolStripWarning.Visible = False
        Me.Cursor = Cursors.WaitCursor
        Timer1.Enabled = False

        ' On a failed upload the editor keeps its current values; only the timer and cursor are
        ' restored.
        If Command_READ_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG) <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        Else
            ' loading is True only while config_to_editor fills the controls from the device
            ' values.
            loading = True
            config_to_editor()
            loading = False

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' config_to_editor and InputSetup both show the warning, so it is hidden again here:
            ' after a good upload the editor matches the device.
            ToolStripWarning.Visible = False
        End If

    End Sub
#End Region

#Region "Writing to the device, ToolStripButtonWrite_Click"
    ''' <summary>
    ''' Both helpers return True to signal failure, so either True result jumps to L1. The success
    ''' message appears only when both return False.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ToolStripWarning.Visible = False
        ' This sends any runtime error in the rest of the method to L1, the same path as a failed
        ' helper.
        On Error GoTo L1 'if button pressed without a device connected
        clear_process_data()
        If editorToconfig() = True Then GoTo L1
        If config_to_device() = True Then GoTo L1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
' The warning is left visible here, since the device may not hold the editor's values.
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
#End Region

#Region "Reading PROCESS data from the device, and displaying onto the screen  READPROCESS_Click "
    ''' <summary>
    ''' Refreshes the configuration first, then reads the process structure. For example, an
    ''' elec_value of 3.14159 becomes "3.142" in both the label and Data_1; Data_3 to Data_8 are
    ''' cleared.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0 'if button pressed without a device connected
        ToolStripButtonRead_Click(1, Nothing)

        Dim Status As FT_ERRORS

        Me.Cursor = Cursors.WaitCursor

        ' If the status is not FT_OK, the labels and Data fields keep their previous values.
        Status = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If Status = FT_ERRORS.FT_OK Then
            ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
            ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            Data_3 = ""
            Data_4 = ""
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
        End If
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Exit Sub
' A runtime error skips the display without any message and only restores the timer and cursor.
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region


#Region "Read Device CONFIG Structure as binary Into COnfig Structure"
    ''' <summary>
    ''' Reads raw configuration into TX_CONFIG, passing 1 as the third argument. It returns False on
    ''' success and also after the non-OK status message; only a runtime error reaching L0 returns
    ''' True. Both failure paths close the port.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean
        'Fill the Config Strcuture with the raw Binary data from the Device COnnected
        On Error GoTo L0
        Dim Status As FT_ERRORS

        'Read The Config Into the config Structure
        Status = Command_READ_CONFIG(dserial, TX_CONFIG, 1)
        If Status = FT_ERRORS.FT_OK Then GoTo L1
        On Error GoTo L0
        MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
        read_device_into_TX_CONFIG = False
        Close_Port()
        Exit Function
L0:
        MessageBox.Show("Error  reading device")
        Close_Port()
        Return True

L1:
        Return False
    End Function

    ''' <summary>
    ''' Returns False when the write reports FT_OK. A non-OK status or a runtime error both show the
    ''' same message, close the port and return True, which ToolStripButtonWrite_Click treats as
    ''' failure.
    ''' </summary>
    Private Function config_to_device() As Boolean

        On Error GoTo L0

        'write entire devices config data to device
        Dim Status As FT_ERRORS
        Status = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG)
        If Status = FT_ERRORS.FT_OK Then GoTo L1
        On Error GoTo L0
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()
        Exit Function
L0:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()
        Exit Function

L1:

        Return False

    End Function

    ''' <summary>
    ''' tc_code and units are used directly as combo indexes, so they must lie within those lists.
    ''' InputSetup resets the trip actions and setpoints and sets the setpoint ranges, so those
    ''' values are assigned after it; swapping the order would replace the device values with
    ''' defaults.
    ''' </summary>
    Private Function config_to_editor() As Boolean
        'takes binary config and puts it in user readable format
        On Error GoTo L0
        cboTypeEdit.SelectedIndex = VALNOTRA16x0_CONFIG.tc_code
        cboUnitsEdit.SelectedIndex = VALNOTRA16x0_CONFIG.units
        InputSetup()
        cboTripAEdit.SelectedIndex = VALNOTRA16x0_CONFIG.action_A
        cboTripBEdit.SelectedIndex = VALNOTRA16x0_CONFIG.action_B
        ' Format rounds to two decimals before Value takes the number back. For example, 123.456
        ' becomes 123.46, and a hysteresis of 2.36 becomes 2.4 after one-decimal rounding.
        SetPointA.Value = Format(VALNOTRA16x0_CONFIG.setpoint_A, "###0.00")
        SetPointB.Value = Format(VALNOTRA16x0_CONFIG.setpoint_B, "###0.00")
        DeadBandA.Value = Format(VALNOTRA16x0_CONFIG.hyst_A, "###0.0")
        DeadBandB.Value = Format(VALNOTRA16x0_CONFIG.hyst_B, "###0.0")

        ' The warning stays on after an XML load; only a successful Read click hides it again.
        ToolStripWarning.Visible = True
        Return False
L0:
        MessageBox.Show("Error  reading config")
        Close_Port()
        Return True
    End Function


    ''' <summary>
    ''' This is the reverse of config_to_editor. result is never changed, so the method returns
    ''' False and the write path always goes on to config_to_device.
    ''' </summary>
    Public Function editorToconfig() As Boolean

        Dim result As Boolean
        result = False

        ' A combo with no selection gives -1, which is stored as it stands.
        VALNOTRA16x0_CONFIG.tc_code = cboTypeEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.units = cboUnitsEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.action_A = cboTripAEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.action_B = cboTripBEdit.SelectedIndex
        VALNOTRA16x0_CONFIG.setpoint_A = SetPointA.Value
        VALNOTRA16x0_CONFIG.setpoint_B = SetPointB.Value
        VALNOTRA16x0_CONFIG.hyst_A = DeadBandA.Value
        VALNOTRA16x0_CONFIG.hyst_B = DeadBandB.Value

        Return result
    End Function

#End Region

#Region "XML work one load working and default xml files from the hard disk, one save the working xml file to the hard disk "
    ''' <summary>
    ''' Differs from ToolStripButtonFileLoad_Click only in passing True instead of False to
    ''' get_VALNOTRA1630_xml.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1630_xml(True, VALNOTRA1630_MODEL)
        ' The editor is refilled from VALNOTRA16x0_CONFIG. The warning is shown because the editor may
        ' now differ from the device.
        config_to_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True

        Timer1.Enabled = True

    End Sub
#End Region

#Region " Auto Scan and logging routine Timerscan_Tick "
    ''' <summary>
    ''' Each tick reads once and appends one log row numbered EventCount, then increments the count.
    ''' A failed read or a runtime error skips both the row and the increment, so the numbers stay
    ''' consecutive across logged rows. Timerscan is not stopped here, so the next tick tries again.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Dim Status As FT_ERRORS

        Status = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)
        If Status = FT_ERRORS.FT_OK Then
        Else
            GoTo L0
        End If

        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
        Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
        Data_3 = ""
        Data_4 = ""
        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""

        ' The arguments are the event number, ten data columns (Data_9 and Data_10 are not set
        ' here), False for a data row, then model and supplier. The header call in start_scan
        ' passes True instead.
        log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1630_MODEL, Supplier_Name)
        EventCount = EventCount + 1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Scan Button code Scanning sub ToolStripButtonScan_Click  and start_scan routine to do the work "
    ''' <summary>
    ''' Only prepares the monitor panel with a black "RECORD" label; Timerscan is enabled by
    ''' start_scan, not here.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click
        Me.Refresh()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Writes the header row first, so it is written even if the first reading fails. It then
    ''' refreshes the configuration, logs one reading at once, and enables Timerscan for the rest.
    ''' Any failure reaches L0, which leaves Timerscan off so no logging continues.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0 ' may have no avaliable com comports
        ' The column titles "Event", "Signal" and "Process" match the order EventCount, Data_1,
        ' Data_2 used in data rows.
        log("Event", "Signal", "Process", "", "", "", "", "", "", "", "", True, VALNOTRA1630_MODEL, Supplier_Name)

        On Error GoTo L0 'if button pressed without a device connected
        ' The button turns green before the first read, and L0 does not reset the colour.
        ToolStripButtonScan.ForeColor = Color.Green

        'live data timer_tick will obtain the data and show and log it

        ' fill a data_structure with current data
        ToolStripButtonRead_Click(1, Nothing)
        Dim Status As FT_ERRORS


        Status = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        If Status = FT_ERRORS.FT_OK Then
        Else
            GoTo L0
        End If

        ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
        ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
        Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
        Data_3 = ""
        Data_4 = ""
        Data_5 = ""
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""
        log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1630_MODEL, Supplier_Name)
        EventCount = EventCount + 1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub
L0:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub

#End Region

#Region "Currently used keypress traps for filling the editor fields key press traps allow only 0 to 9, decimal points and -E"
    ''' <summary>
    ''' None of these four handlers has a Handles clause, so they run only if attached with
    ''' AddHandler. Each stores TrapKey's result in Handled, and a True result stops the character
    ''' from reaching the box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

#End Region

#Region "Save as one of the xml files save as current version of config file  remembers the file name   "
    ''' <summary>
    ''' Focus moves to cboTypeEdit first, away from any field still being edited, before
    ''' editorToconfig reads the controls. The False argument matches ToolStripButtonFileLoad_Click.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        cboTypeEdit.Focus()
        editorToconfig()
        Save_VALNOTRA1630_Xml(False, VALNOTRA1630_MODEL)
        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "Load as one of the xml files  "
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        get_VALNOTRA1630_xml(False, VALNOTRA1630_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True

        Timer1.Enabled = True

    End Sub
#End Region

#Region " Working Update as current version of config file  "


    ''' <summary>
    ''' Same steps as ToolStripButtonFileSave_Click but with True, and it also colours the
    ''' working-load button red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        cboTypeEdit.Focus()
        editorToconfig()

        Save_VALNOTRA1630_Xml(True, VALNOTRA1630_MODEL)

        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "toolstrip warning "

    ''' <summary>
    ''' The trip handlers also fire when config_to_editor or InputSetup set these indexes, so
    ''' loading shows the warning too.
    ''' </summary>
    Private Sub cboTripActionA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTripAEdit.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboTripActionB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTripBEdit.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Each time a setpoint box gains focus, the current editor values are copied into
    ''' VALNOTRA16x0_CONFIG.
    ''' </summary>
    Private Sub SetPointA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPointA.GotFocus
        editorToconfig()
    End Sub

    Private Sub DeadBandA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBandA.GotFocus
        editorToconfig()
    End Sub

    Private Sub SetPointB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPointB.GotFocus
        editorToconfig()
    End Sub

    Private Sub DeadBandB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBandB.GotFocus
        editorToconfig()
    End Sub

    Private Sub SetPointA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPointA.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Unlike the setpoint handlers, neither dead-band ValueChanged handler has a Handles clause. A
    ''' dead-band edit shows the warning only if these are attached with AddHandler.
    ''' </summary>
    Private Sub DeadBandA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible = True
    End Sub

    Private Sub SetPointB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPointB.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub DeadBandB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible = True
    End Sub
#End Region

#Region "routine to clear scanner data messages "
    ''' <summary>
    ''' Only the two labels are emptied; Data_1 to Data_8 keep their last values.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
    End Sub
#End Region

#Region "One general helpbox for refering user to data sheet and manual on website"
    ''' <summary>
    ''' Shows a fixed message only and touches no device state.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")

    End Sub
#End Region

#Region "Input Range and Output Range Setup "
    ''' <summary>
    ''' Picks the range and unit label from the type index and the units index, where 0 means °C and
    ''' anything else means °F. Types 0 to 6 and 8 are temperatures, type 7 is -20 to 75 mV with
    ''' units hidden, and any other index, including -1, gives -10 to 25 mA. For example, type 3
    ''' with units 1 gives -292 to 2372 °F.
    ''' </summary>
    Private Sub InputSetup()
        ToolStripWarning.Visible = True

        'set combobox select button data
        If (cboUnitsEdit.SelectedIndex > 1) Then
            cboUnitsEdit.SelectedIndex = 0
        End If

        If cboTypeEdit.SelectedIndex = 0 Then

            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -200
                max_process = 1370
                my_units = "°C"
            Else
                min_process = -328
                max_process = 2498
                my_units = "°F"
            End If


        ElseIf cboTypeEdit.SelectedIndex = 1 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -100
                max_process = 1200
                my_units = "°C"
            Else
                min_process = -148
                max_process = 2192
                my_units = "°F"
            End If

        ElseIf cboTypeEdit.SelectedIndex = 2 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -100
                max_process = 1000
                my_units = "°C"
            Else
                min_process = -148
                max_process = 1832
                my_units = "°F"
            End If
        ElseIf cboTypeEdit.SelectedIndex = 3 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -180
                max_process = 1300
                my_units = "°C"
            Else
                min_process = -292
                max_process = 2372
                my_units = "°F"
            End If
        ElseIf cboTypeEdit.SelectedIndex = 4 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -200
                max_process = 400
                my_units = "°C"
            Else
                min_process = -328
                max_process = 752
                my_units = "°F"
            End If
        ElseIf cboTypeEdit.SelectedIndex = 5 Or cboTypeEdit.SelectedIndex = 6 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -10
                max_process = 1760
                my_units = "°C"
            Else
                min_process = 14
                max_process = 3200
                my_units = "°F"
            End If

        ElseIf cboTypeEdit.SelectedIndex = 7 Then
            lblselectedunits.Visible = False
            cboUnitsEdit.Visible = False
            min_process = -20
            max_process = 75
            my_units = "mV"
        ElseIf cboTypeEdit.SelectedIndex = 8 Then
            lblselectedunits.Visible = True
            cboUnitsEdit.Visible = True
            If cboUnitsEdit.SelectedIndex = 0 Then
                min_process = -200
                max_process = 850
                my_units = "°C"
            Else
                min_process = -328
                max_process = 1562
                my_units = "°F"
            End If

        Else
            cboUnitsEdit.Visible = False
            lblselectedunits.Visible = False
            min_process = -10
            max_process = 25
            my_units = "mA"

        End If

        ' The same limits go to the range text boxes and to both setpoint Minimum and Maximum
        ' values.
        txtSignalRangeLow.Text = min_process
        txtSignalRangeHigh.Text = max_process
        lblUnits1.Text = my_units
        lblUnits2.Text = my_units
        lblunits3.Text = my_units


        SetPointA.Minimum = min_process
        SetPointA.Maximum = max_process
        SetPointB.Minimum = min_process
        SetPointB.Maximum = max_process
        ' Every call resets both trip actions to index 1 and both setpoints to the midpoint, so a
        ' type or units change in the editor discards the earlier setpoints; dead bands are
        ' untouched. For type 3 in °F: (2372 - -292) / 2 + -292 = 1040.
        cboTripAEdit.SelectedIndex = 1
        cboTripBEdit.SelectedIndex = 1
        SetPointA.Value = (max_process - min_process) / 2 + min_process
        SetPointB.Value = (max_process - min_process) / 2 + min_process
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' A type change re-derives the range and resets the trip actions and setpoints through
    ''' InputSetup.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypeEdit.SelectedIndexChanged
        InputSetup()

    End Sub

    ''' <summary>
    ''' A units change runs the same InputSetup reset as a type change.
    ''' </summary>
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
        InputSetup()

    End Sub

#End Region

End Class
