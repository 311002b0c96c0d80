' Moves device settings between a connected device, the on-screen editor and XML files, and shows
' live process values. The Read button loads device, info, time, three sensor blocks, data,
' history and display settings into shared fields, then config_to_editor puts them on screen.
' Write does the reverse, starting with editor_to_config. start_scan writes a log header and does
' a full read, then each Timerscan tick reads channel process values, shows them and adds a log
' row. Device calls report through the shared ftStatus, and Timer1 is held off during each
' exchange.
Imports SysaRex.XML_file_Handler
Imports SysaRex.Customise
Imports System.Xml.Serialization
Imports System.Threading
Imports System.Management


Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every lead-connect event. The connection flag makes sure the read prompt appears
    ''' only on the first event after a disconnect.
    ''' </summary>
    Public Sub ConfigLeadConnected()

        'Device has just been connected
        ToolStripButtonWrite.Enabled = True
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = True
        ToolStripButtonRead.Visible = True

        ReadLiveData.Enabled = True
        ReadLiveData.Visible = True

        ' enabledTab records whether HartSpec is already in the tab control, so repeated connect
        ' events never insert it twice. Inserting at index 6 needs at least six pages already
        ' present.
        If enabledTab = 0 Then
            enabledTab = 1
            TabControl.TabPages.Insert(6, HartSpec)
            CheckProductType()
        End If

        ToolStripSeparator1.Visible = True
        ToolStripSeparator2.Visible = True
        PanelHartInfo.Visible = True

        'If connection is false this is the first instance of the connect lead being inserted
        If connection = False Then
            ' Timer1 is off while the modal prompt is open, so its ticks cannot run during the
            ' question.
            Thread.Sleep(200)
            Timer1.Enabled = False
            'Only show the message if the calibrate tab is not visible
            If PanelCal.Visible = False Then intResponse = MsgBox("New device connected, read device ?", CType(vbYesNo + 32, MsgBoxStyle), "Device Connected")
            Timer1.Enabled = True

            'Only bother reading the device if this is the first connection of the lead 
            If intResponse = 7 Then
                Warning.Visible = True
            Else
                Me.Cursor = Cursors.WaitCursor
                ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                Me.Cursor = Cursors.Default
            End If
            connection = True
        Else
            connection = True
        End If

    End Sub

    ''' <summary>
    ''' Undoes ConfigLeadConnected. It removes the HartSpec tab and hides the live-data controls. It
    ''' leaves the read and write buttons visible but disabled, stops the refresh timer and closes
    ''' the port.
    ''' </summary>
    Public Sub ConfigLeadDisconnected()

        ' The enabledTab check stops a second Remove, and it resets the flag so the next connect
        ' inserts the tab again.
        If enabledTab = 1 Then
            enabledTab = 0
            TabControl.TabPages.Remove(HartSpec)
        End If
        ' dserial is the device handle passed to every Command_ call, so the commands in this file
        ' go out with this value until it is set again.
        dserial = "NO_DEVICE"
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False

        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False

        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        ' Clearing connection makes the next connect event prompt to read the device again.
        connection = False
        Warning.Text = "No Device Connected"
        PanelHartInfo.Visible = False

        USB_FTDI.Close_Port()

       
    End Sub

    ''' <summary>
    ''' Reads the whole configuration in a fixed order. After each step ftStatus is checked, and the
    ''' first failure jumps to ReadError. On error, the shared fields may hold a mix of new and old
    ''' data, and the editor is not refreshed.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        TextboxTag.Focus()
        ' Any runtime error from here on also lands in ReadError, which stops the refresh timer
        ' and reports a read failure.
        On Error GoTo ReadError

        ' Blanks the live readouts and resets the form first, so values from an earlier device
        ' don't stay on screen while the read runs.
        clear_process_data()
        reset_form()
        Me.Cursor = Cursors.WaitCursor

        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor

        Command_READ_HART_DEVICE(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If
        Me.Cursor = Cursors.WaitCursor
        Command_READ_HART_INFO(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If

        Me.Cursor = Cursors.WaitCursor
        Command_READ_HART_TIME_DATE(dserial, time_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If

        Me.Cursor = Cursors.WaitCursor
        ' 21760 is &H5500 in hex, one step above the &H5400 and &H5300 used for the next two
        ' sensor blocks. The write path uses the same three values, so reads and writes stay in
        ' step.
        Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If
        Me.Cursor = Cursors.WaitCursor
        Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If

        Me.Cursor = Cursors.WaitCursor
        Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If

        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.WaitCursor
        Command_READ_HART_DATA(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If
        ' The history read's ftStatus is checked only after the comment below, and before the
        ' display-configuration read.
        Command_READ_HART_HISTORY(dserial, 1)
        'Get the configured output classes

        Me.Cursor = Cursors.WaitCursor
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If

        Me.Cursor = Cursors.WaitCursor
        Command_READ_HART_DISPLAY_CONFIG(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ReadError
        End If

        ' Runs only after every read has succeeded, so the editor is filled from one complete set
        ' of data.
        config_to_editor()


        ' A first live-data read runs straight away, so the process readouts are filled as soon as
        ' the configuration is shown.
        ReadLiveData_Click(1, Nothing)
        Warning.Visible = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

        Exit Sub

ReadError:
        ' A failed read also stops the periodic refresh, so it does not keep calling a device that
        ' just failed.
        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Sends the editor's configuration to the device. editor_to_config fills the shared fields
    ''' first, and then each block is written in turn. The first non-OK ftStatus jumps to
    ''' WriteError, and the warning stays visible.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click


        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        TabControl.Focus()
        On Error GoTo WriteError

        clear_process_data()

        ' EndEdit commits any cell still being edited in the channel grid. Without it,
        ' editor_to_config would copy the value from before the edit.
        DataGridChannel.EndEdit()

        editor_to_config()

        Me.Cursor = Cursors.WaitCursor


        Me.Cursor = Cursors.WaitCursor

        ftStatus = Command_SET_HART_DEVICE(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo WriteError
        End If

        ftStatus = Command_SET_HART_DATA(dserial, 1)
        Me.Cursor = Cursors.WaitCursor
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo WriteError
        End If

        ' These are the same three sensor-block values the read path uses, so a write followed by
        ' a read covers the same blocks.
        ftStatus = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
        Me.Cursor = Cursors.WaitCursor
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo WriteError
        End If

        ftStatus = Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
        Me.Cursor = Cursors.WaitCursor
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo WriteError
        End If

        ftStatus = Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
        Me.Cursor = Cursors.WaitCursor
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo WriteError
        End If

        ftStatus = Command_WRITE_HART_DISPLAY_CONFIG(dserial, 1)
        Me.Cursor = Cursors.WaitCursor
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo WriteError
        End If

        ' The serial number and final assembly number go last, and their results are not checked
        ' here.
        SetSerialNumber_Click(1, Nothing)
        write_final_assembly_number()


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        ' When gridLoad is set, the success box is skipped, so a caller doing the write as part of
        ' a larger step gets no popup.
        If gridLoad = False Then
            MessageBox.Show("Configuration Successfully Sent To Device")
        End If


        Exit Sub

WriteError:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Loads the working copy (flag True) from XML into the shared fields and shows it in the
    ''' editor. The loading guard stops it from running while a load is already in progress.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        If loading = False Then

            Me.Cursor = Cursors.WaitCursor
            get_VALNOTRA320_xml(True, VALNOTRA320_MODEL)
            config_to_editor()

            Me.Cursor = Cursors.Default

        End If
    End Sub

    Private Sub Timerscan_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerscan.Disposed

    End Sub

    ''' <summary>
    ''' Runs once per scan period. It refreshes history, reads the channel process values into
    ''' MY_HART_PROCESS_DATA, updates the readouts and adds one numbered row to the log.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ScanError

        ButtonReadHistory_Click(1, Nothing)

        ' Only this check jumps to ScanError. That branch skips the log row and puts the cursor
        ' and Timer1 back.
        ftStatus = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ScanError
        End If

        'If the value is set then switch off the sub correlation stuff
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then
            clear_process_data()

            ' hart_int(5) below 3 shows the input with three decimals, otherwise with two. For
            ' example, 12.34567 shows as 12.346 in the first case and as 12.35 in the second.
            If hart_int(5) < 3 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                ' Each Data_ string is the log copy of the value shown on screen, formatted with
                ' the same number of decimals but without units.
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
            Else
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
            End If

            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") & " " & PV_units
            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " " & "mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " " & "°C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
            ' Data_6 to Data_8 are blanked, matching the empty columns in the header written by
            ' start_scan. Data_9 and Data_10 are not set here.
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")


        Else
            clear_process_data()
            SensorA.Text = "Loop Off"
        End If


        'display multidrop
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then
            lblLoopOff.Text = "Multidrop mode. Loop not enabled."
        Else
            lblLoopOff.Text = ""
        End If

        ' The False argument marks this as a data row. start_scan passes True for its single
        ' header row.
        Logger.log(CStr(EventCount),
                   Data_1,
                   Data_2,
                   Data_3,
                   Data_4,
                   Data_5,
                   Data_6,
                   Data_7,
                   Data_8,
                   Data_9,
                   Data_10, False, VALNOTRA320_MODEL, Customise.Supplier_Name)

        ' EventCount numbers the rows in order, and it rises only when a row has been written.
        EventCount = 1 + EventCount

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ScanError:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Starts a logging session. It writes the header, does a full read so the units and formats
    ''' match the device, takes the first sample and then turns on Timerscan. If any step fails,
    ''' Timerscan stays off, so no periodic scan starts after a failure.
    ''' </summary>
    Private Sub start_scan()

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ScanError
        ButtonReadHistory_Click(1, Nothing)

        ' The header columns match the order of Data_1 to Data_5 used by every row after it.
        Logger.log("Event", "Signal In (SV)", "Process signal (PV)", "% output", "Signal Out", "Tamb °C (TV)", "", "", "", "", "", True, VALNOTRA320_MODEL, Customise.Supplier_Name)
        ToolStripButtonRead_Click(1, Nothing)

        ftStatus = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ScanError
        End If

        'If the value is set then switch off the sub correlation stuff
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then
            clear_process_data()

            If hart_int(5) < 3 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
            Else
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
            End If

            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") & " " & PV_units
            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " " & "mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " " & "°C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")


        Else
            clear_process_data()
            SensorA.Text = "Loop Off"
        End If


        'display multidrop
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then
            lblLoopOff.Text = "Multidrop mode. Loop not enabled."
        Else
            lblLoopOff.Text = ""
        End If

        Logger.log(CStr(EventCount),
                   Data_1,
                   Data_2,
                   Data_3,
                   Data_4,
                   Data_5,
                   Data_6,
                   Data_7,
                   Data_8,
                   Data_9,
                   Data_10, False, VALNOTRA320_MODEL, Customise.Supplier_Name)

        EventCount = 1 + EventCount

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Timerscan is started only after the first sample has succeeded, so each tick begins from
        ' a read that worked.
        Timerscan.Enabled = True
        Exit Sub
ScanError:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub

    ''' <summary>
    ''' Each of these KeyPress handlers asks TrapKey whether to block the key. A True result sets
    ''' Handled, and the character is then not typed into the box.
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


    ''' <summary>
    ''' Moving focus and clearing ActiveControl makes any control still being edited commit its
    ''' value before editor_to_config reads the editor. The result is then saved as the file copy
    ''' (flag False).
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor

        TextBoxLongTag.Focus()

        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing

        editor_to_config()
        Save_VALNOTRA320_Xml(False, VALNOTRA320_MODEL)

        Me.Cursor = Cursors.Default


    End Sub


    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        If loading = False Then

            Me.Cursor = Cursors.WaitCursor
            get_VALNOTRA320_xml(False, VALNOTRA320_MODEL)
            config_to_editor()

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Marks the working-copy load button in red, then saves the editor into the working copy (flag
    ''' True) the same way the file save does.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red


        Me.Cursor = Cursors.WaitCursor


        TextBoxLongTag.Focus()

        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing

        editor_to_config()
        Save_VALNOTRA320_Xml(True, VALNOTRA320_MODEL)
        Me.Cursor = Cursors.Default


    End Sub


    ''' <summary>
    ''' These focus handlers copy the editor into the shared fields, so the stored configuration
    ''' follows each edit.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        editor_to_config()

    End Sub

    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        editor_to_config()
    End Sub

    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        editor_to_config()

    End Sub

    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ftStatus As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ProcessError
        ' ReadLiveData_Click does the device read. The local ftStatus checked below is a separate
        ' variable from the shared field.
        ReadLiveData_Click(1, Nothing)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ProcessError
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ProcessError:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Adjust the  mA value.
        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ProcessError
        ReadLiveData_Click(1, Nothing)

        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo ProcessError
        End If

        ' Both bounds are strict, so a reading exactly at PVLow.Minimum or PVLow.Maximum is
        ' rejected. For example, with limits 0 and 100, a reading of 100 gives the message and
        ' 99.9 is accepted.
        If MY_PROCESS_DATA.PROCESS_DATA(2) < PVLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > PVLow.Minimum Then
            PVLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ProcessError:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Blanks only the on-screen readouts. The Data_ log strings and the raw labels keep their
    ''' values.
    ''' </summary>
    Private Sub clear_process_data()


        SensorA.Text = ""
        SensorB.Text = ""

        ProfileIn.Text = ""
        ambient_value.Text = ""
        PV_value.Text = ""
        Percent_out_value.Text = ""
        mA_value.Text = ""

        lblLoopOff.Text = ""


    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim appFolder As String

        Dim appSpecial As New specialfolder
        ' The guide is looked up under the shared application-data folder for the supplier, and
        ' Process.Start opens it with whatever program the system links to PDF files.
        appFolder = appSpecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA310MKII_Help.pdf"

        System.Diagnostics.Process.Start(appFolder)

    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both wiring handlers use the same mapping taken from the current button states: 3-wire gives
    ''' 0, 2-wire gives 2 and anything else gives 1. It gives the same result whichever button fired
    ''' or whether it was being checked or cleared. The loading guard stops this from running while
    ''' settings are being loaded.
    ''' </summary>
    Private Sub RadioButton3Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3Wire.CheckedChanged
        If loading = False Then
            Select Case RadioButton3Wire.Checked
                Case True
                    hart_int(1) = 0
                Case False
                    Select Case RadioButton2Wire.Checked
                        Case True
                            hart_int(1) = 2
                        Case False
                            hart_int(1) = 1
                    End Select
            End Select
            ' Sends or stores the new wiring code straight away, with no need to press Write.
            update_hart_data()
        End If
    End Sub


    Private Sub RadioButton4Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4Wire.CheckedChanged
        If loading = False Then
            Select Case RadioButton3Wire.Checked
                Case True
                    hart_int(1) = 0
                Case False
                    Select Case RadioButton2Wire.Checked
                        Case True
                            hart_int(1) = 2
                        Case False
                            hart_int(1) = 1
                    End Select
            End Select
            update_hart_data()
        End If
    End Sub

    Private Sub lblSensorLeads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    ''' <summary>
    ''' Drives the output to a fixed preset code. The matching calibration button appears only after
    ''' the device accepts the code, so the calibration step always follows a successful preset.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        On Error GoTo calError
        ' Clears the sample box, so a value entered for an earlier calibration point is not
        ' carried over.
        txtCalSample_1.Text = ""

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim coded_value As Single

        coded_value = 10960

        ftStatus = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, coded_value, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
            ButtonCal4_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
calError:

        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' The sub ends after the message, since the remaining steps depend on the preset result.
        Exit Sub


    End Sub

    ''' <summary>
    ''' Does the same as the low-point preset, but with the high-point code, and reveals the high
    ''' calibration button when the preset succeeds.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click

        On Error GoTo calError
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim coded_value As Single

        coded_value = 54814

        ftStatus = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, coded_value, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")

        Else
            ButtonCal20_0mA_1.Visible = True
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
calError:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub


End Class
