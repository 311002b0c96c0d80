' Event handlers for a two-channel configuration and monitoring form. They filter keys in the
' process-range boxes, load the stored configuration into the editor and save it back, and run a
' timed USB scan that logs readings. They also keep each channel's output limits consistent with
' the chosen mA or volts mode and switch input sensor types. Most handlers do nothing while the
' shared loading flag is True, so code that fills controls does not echo values back into DATA_1
' and DATA_2. Edits to those structures show ToolStripWarning as a cue that the configuration
' changed.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' The eight process-range KeyPress handlers share one rule: TrapKey gets the character code,
    ''' and a True result sets e.Handled, so the form discards that keystroke.
    ''' </summary>
    Private Sub txtIn1ProcessLow_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessHigh_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtIn2ProcessLow_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn2ProcessHigh_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut2ProcessLow_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut2ProcessHigh_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Clears the live readouts, then loads the stored configuration and copies it into both
    ''' channel editors. get_xml must run before ConfigToEditor so the editors show the newly loaded
    ''' values.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RecallMem.Click
        Cursor = Cursors.WaitCursor
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        Sensor_1.Text = " "
        Sensor_2.Text = " "

        get_xml(True, VALNOTRA1720_MODEL)
        ConfigToEditor(1)
        ConfigToEditor(2)
        Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Moving focus first makes the control that was being edited lose focus, so its Validating
    ''' runs and any typed but uncommitted value reaches the configuration. Only then do
    ''' EditorToConfig for both channels and Save_Xml write it out.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mem.Click
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()

        EditorToConfig(1)
        EditorToConfig(2)
        Save_Xml(True, VALNOTRA1720_MODEL)

        Cursor = Cursors.Default
        ' The recall button turns red after a save.
        RecallMem.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Only opens the monitor panel with the start button showing; no reading happens until
    ''' ButtonScreen starts the scan. The scan rate resets to 1, which start_scan turns into a
    ''' one-minute interval.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True

        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub


    ''' <summary>
    ''' Performs the first reading of a scan session and arms the timer for the rest. Logger.log is
    ''' called once with column titles and True, then once with EventCount and the ten Data_ values
    ''' and False, so a session's log begins with a header row.
    ''' </summary>
    Private Sub start_scan()
        Cursor = Cursors.WaitCursor
        ' Any runtime error from here on jumps to scan_error, which disables the timer and returns
        ' the scan button to black, so a failed first read leaves no scan running.
        On Error GoTo scan_error
        ToolStripButtonScan.ForeColor = Color.Green

        Cursor = Cursors.WaitCursor
        ' ScanRate is in minutes; for example a value of 2 gives 2 × 60000 = 120000 ms between
        ' ticks.
        Timerscan.Interval = CInt(ScanRate.Value * 60000)

        Logger.log("Event", "Ch1 Signal In", "Ch1  Profiler In", "Ch1 Profiler Out ", "CH1 PV Out", "CH1 Signal Out", "Ch2 Signal In", "Ch2 Profiler In", "Ch2 profiler Out", "CH2 PV Out", "CH2 Signal Out", True, VALNOTRA1720_MODEL, Supplier_Name)


        ' USB_Timeout only advances its call counter here; USB_Busy is set to True straight after
        ' whatever it did.
        USB_Timeout()

        USB_Busy = True

        initiliseUsbTimeout()

        Cursor = Cursors.WaitCursor
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        lblCH1_CJ.Text = ""
        lblCH2_CJ.Text = ""
        profile_in_1.Text = " "
        profile_in_2.Text = " "
        Profile_out_1.Text = " "
        Profile_out_2.Text = " "
        Sensor_1.Text = " "
        Sensor_2.Text = " "
        PV_Out_1.Text = ""
        PV_Out_2.Text = ""

        ' The block address and read switch are reset before each read so that every reading
        ' starts from the same state.
        BLOCK_ADDRESS = 0
        read_switch = 1
        ReadComms.read_data(1, 0, 3, 0, 4, VendorID, ProductID)

        ' The Data_1X to Data_10X values filled in by the read are logged under the current event
        ' number, which then increases by one per reading.
        Logger.log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1720_MODEL, Supplier_Name)
        EventCount += 1

        Cursor = Cursors.Default
        Timerscan.Enabled = True

        Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub
scan_error:
        Cursor = Cursors.Default
        Timerscan.Enabled = False

        ToolStripButtonScan.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Each tick performs one scan reading unless a halt has been requested.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Cursor = Cursors.WaitCursor


        ' When RECORD_HALT is 1, the tick closes the monitor panel, stops the timer and resets the
        ' event count instead of reading.
        If RECORD_HALT = 1 Then
            Timerscan.Enabled = False
            PanelMonitor.Visible = False
            ButtonHalt.Visible = False
            ButtonScreen.Visible = False
            ButtonScreen.BackColor = Color.LightGray

            Timerscan.Enabled = False
            EventCount = 0
            Exit Sub
        End If

        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        ' The timer stays off during the read and is only re-enabled at the end, so a read that
        ' takes longer than the interval cannot start a second, overlapping tick.
        Timerscan.Enabled = False
        Cursor = Cursors.WaitCursor
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        lblCH1_CJ.Text = ""
        lblCH2_CJ.Text = ""
        profile_in_1.Text = " "
        profile_in_2.Text = " "
        Profile_out_1.Text = " "
        Profile_out_2.Text = " "
        Sensor_1.Text = " "
        Sensor_2.Text = " "
        PV_Out_1.Text = ""
        PV_Out_2.Text = ""
        BLOCK_ADDRESS = 0
        read_switch = 1
        ReadComms.read_data(1, 0, 3, 0, 4, VendorID, ProductID)

        Logger.log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1720_MODEL, Supplier_Name)
        EventCount += 1

        Timerscan.Enabled = True
        Cursor = Cursors.Default

    End Sub

  ''' <summary>
  ''' The three Validating handlers follow the same pattern. If the user leaves the up-down's edit
  ''' box (Controls(1)) empty, it is refilled with the current Value to three decimals; for example
  ''' 4 becomes "4.000" and 0 becomes "0.000".
  ''' </summary>
  Private Sub UpDownOut1High_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpDownOut1High.Validating

        If UpDownOut1High.Controls(1).Text = "" Then
            UpDownOut1High.Controls(1).Text = Format(UpDownOut1High.Value, "###0.000")   ' Setup intital zeros
        End If

    End Sub

    ''' <summary>
    ''' Each limit up-down writes into its channel's outAnaValue: the low box to index 4 and the
    ''' high box to index 5. While loading is True the write is skipped, so filling the editor from
    ''' the configuration does not rewrite it.
    ''' </summary>
    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut1High.ValueChanged

        If loading = False Then
            DATA_1.outAnaValue(5) = UpDownOut1High.Value
            ToolStripWarning.Visible() = True
        End If
    End Sub

    Private Sub UpDownOut2Low_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpDownOut2Low.Validating

        If UpDownOut2Low.Controls(1).Text = "" Then
            UpDownOut2Low.Controls(1).Text = Format(UpDownOut2Low.Value, "###0.000")   ' Setup intital zeros
        End If
    End Sub

    Private Sub UpDownOut2Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut2Low.ValueChanged

        If loading = False Then
            DATA_2.outAnaValue(4) = UpDownOut2Low.Value
            ToolStripWarning.Visible() = True
        End If

    End Sub

    Private Sub UpDownOut2High_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UpDownOut2High.Validating

        If UpDownOut2High.Controls(1).Text = "" Then
            UpDownOut2High.Controls(1).Text = Format(UpDownOut2High.Value, "###0.000")   ' Setup intital zeros
        End If
    End Sub

    Private Sub UpDownOut2High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut2High.ValueChanged

        If loading = False Then
            DATA_2.outAnaValue(5) = UpDownOut2High.Value
            ToolStripWarning.Visible() = True
        End If
    End Sub

    ''' <summary>
    ''' Switching channel 1 to mA widens the limit boxes to 0–21.5, centres the fixed output at 12,
    ''' stores 4 and 20 as the low and high limits, and hides the load-compensation controls.
    ''' </summary>
    Private Sub RadButtOut1mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged
        Dim value As Boolean

        If loading = True Then
            Exit Sub
        End If
        value = RadButtOut1mA.Checked

        If value = True Then

            upDownOut1Low.Minimum = 0
            upDownOut1Low.Maximum = 21.5


            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 21.5


            ' The fixed output is first set to 0 so that it lies inside any new Minimum/Maximum
            ' pair, and only then set to the mode's default.
            FixedOutputSignal_1.Value = 0
            FixedOutputSignal_1.Minimum = 0
            FixedOutputSignal_1.Maximum = 21.5
            FixedOutputSignal_1.Value = 12

            If loading = False Then
                DATA_1.outAnaInt(0) = 0
                DATA_1.outAnaValue(4) = 4
                DATA_1.outAnaValue(5) = 20
                DATA_1.outAnaValue(2) = 21.5

                ' These assignments raise the ValueChanged handlers, which write the same 4 and 20
                ' into outAnaValue(4) and outAnaValue(5) a second time.
                upDownOut1Low.Value = 4
                UpDownOut1High.Value = 20
            End If

            lblLoadCompCH1.Visible = False
            ValueLoadComCH1.Visible = False
            ToolStripWarning.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' The volts mode limits the boxes to 0–10.1 and the fixed output to 0–10.5. Lowering Maximum
    ''' clamps a larger Value: a high limit of 20 becomes 10.1 and fires ValueChanged, which stores
    ''' 10.1 before the lines below set 10.
    ''' </summary>
    Private Sub RadButtOut1Volts_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
        Dim value As Boolean

        If loading = True Then
            Exit Sub
        End If

        value = RadButtOut1Volts.Checked

        If value = True Then

            upDownOut1Low.Minimum = 0
            upDownOut1Low.Maximum = 10.1

            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 10.1
            FixedOutputSignal_1.Value = 0
            FixedOutputSignal_1.Minimum = 0
            FixedOutputSignal_1.Maximum = 10.5
            FixedOutputSignal_1.Value = 5

            If loading = False Then
                DATA_1.outAnaInt(0) = 1
                DATA_1.outAnaValue(4) = 0
                DATA_1.outAnaValue(5) = 10
                DATA_1.outAnaValue(2) = 10.05
                upDownOut1Low.Value = 0
                UpDownOut1High.Value = 10
            End If
            ToolStripWarning.Visible = True
            ' Load-compensation controls are shown only in the volts mode.
            lblLoadCompCH1.Visible = True
            ValueLoadComCH1.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Channel 2 counterpart of the channel 1 mA handler, working on DATA_2 and the channel 2
    ''' controls.
    ''' </summary>
    Private Sub RadButtOut2mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut2mA.CheckedChanged
        Dim value As Boolean

        If loading = True Then
            Exit Sub
        End If

        value = RadButtOut2mA.Checked

        If value = True Then

            UpDownOut2Low.Minimum = 0
            UpDownOut2Low.Maximum = 21.5
            UpDownOut2High.Minimum = 0
            UpDownOut2High.Maximum = 21.5

            FixedOutputSignal_2.Value = 0
            FixedOutputSignal_2.Minimum = 0
            FixedOutputSignal_2.Maximum = 21.5
            FixedOutputSignal_2.Value = 12


            If loading = False Then
                DATA_2.outAnaInt(0) = 0
                DATA_2.outAnaValue(4) = 4
                DATA_2.outAnaValue(5) = 20
                DATA_2.outAnaValue(2) = 21.5
                UpDownOut2Low.Value = 4
                UpDownOut2High.Value = 20
            End If
            ToolStripWarning.Visible = True

            lblLoadCompCH2.Visible = False
            ValueLoadComCH2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Channel 2 counterpart of the channel 1 volts handler, including the clamping of the high
    ''' limit when Maximum drops to 10.1.
    ''' </summary>
    Private Sub RadButtOut2Volts_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut2Volts.CheckedChanged
        Dim value As Boolean

        If loading = True Then
            Exit Sub
        End If

        value = RadButtOut2Volts.Checked

        If value = True Then

            UpDownOut2Low.Minimum = 0
            UpDownOut2Low.Maximum = 10.1
            UpDownOut2High.Minimum = 0
            UpDownOut2High.Maximum = 10.1
            FixedOutputSignal_2.Value = 0
            FixedOutputSignal_2.Minimum = 0
            FixedOutputSignal_2.Maximum = 10.5
            FixedOutputSignal_2.Value = 5


            If loading = False Then
                DATA_2.outAnaInt(0) = 1
                DATA_2.outAnaValue(4) = 0
                DATA_2.outAnaValue(5) = 10
                DATA_2.outAnaValue(2) = 10.05
                UpDownOut2Low.Value = 0
                UpDownOut2High.Value = 10
            End If

            ToolStripWarning.Visible = True

            lblLoadCompCH2.Visible = True
            ValueLoadComCH2.Visible = True
        End If


    End Sub

    Private Sub upDownOut1Low_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles upDownOut1Low.Validating


        If upDownOut1Low.Controls(1).Text = "" Then
            upDownOut1Low.Controls(1).Text = Format(upDownOut1Low.Value, "###0.000")   ' Setup intital zeros
        End If
    End Sub

    ''' <summary>
    ''' Stores the channel 1 low limit in outAnaValue(4), the same index the mA and volts handlers
    ''' use for the low limit.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged

        If loading = False Then
            DATA_1.outAnaValue(4) = upDownOut1Low.Value
            ToolStripWarning.Visible() = True
        End If
    End Sub

    ''' <summary>
    ''' These text handlers only show the warning; they store nothing.
    ''' </summary>
    Private Sub txtIn1ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible() = True
    End Sub

    Private Sub txtIn2ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible() = True
    End Sub

    Private Sub txtIn2ProcessHigh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible() = True
    End Sub


    ''' <summary>
    ''' Counts calls in a Static variable, which keeps its value between calls. On the call that
    ''' takes the count past 100000, that is the 100001st, the count returns to 0 and USB_Busy is
    ''' cleared.
    ''' </summary>
    Private Sub USB_Timeout()

        Static count As Integer
        count = count + 1

        If count > 100000 Then
            USB_Busy = False
            count = 0
        End If

    End Sub

    ''' <summary>
    ''' Starts a scan session from event 0. start_scan takes a reading at once and arms the timer,
    ''' and RECORD_HALT is set to 0 so the following ticks keep reading.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EventCount = 0
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        start_scan()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
        RECORD_HALT = 0
    End Sub

    ''' <summary>
    ''' Stops scanning directly by disabling the timer and resetting the event count, without
    ''' waiting for a tick to see RECORD_HALT.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        EventCount = 0
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub


    ''' <summary>
    ''' Finds the largest and smallest of Limit(0) to Limit(3) and leaves them in max_maths and
    ''' min_maths; only those four elements are examined. For example 5, -2, 8 and 3 give a max of 8
    ''' and a min of -2.
    ''' </summary>
    Private Sub sort_limits()
        max_maths = Limit(0)
        If max_maths < Limit(1) Then
            max_maths = Limit(1)
        End If
        If max_maths < Limit(2) Then
            max_maths = Limit(2)
        End If
        If max_maths < Limit(3) Then
            max_maths = Limit(3)
        End If

        min_maths = Limit(0)
        If min_maths > Limit(1) Then
            min_maths = Limit(1)
        End If
        If min_maths > Limit(2) Then
            min_maths = Limit(2)
        End If
        If min_maths > Limit(3) Then
            min_maths = Limit(3)
        End If
    End Sub

    ''' <summary>
    ''' Builds the help file path under the common application data folder and the supplier folder,
    ''' then opens it through the shell with Process.Start.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click
        Dim location As String
        Dim MyPath As New specialfolder
        location = MyPath.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA1720 Advanced Help.pdf"
        System.Diagnostics.Process.Start(location)
    End Sub

    ''' <summary>
    ''' Choosing RTD for channel 1 sets units to °C, shows the RTD list and hides the thermocouple
    ''' and slide-wire controls, and stores 0 in expantionInt(0). Thermocouple stores 1 there
    ''' instead.
    ''' </summary>
    Private Sub RadButtIn1RTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1RTD.CheckedChanged

        If loading = True Then
            Exit Sub
        End If

        If RadButtIn1RTD.Checked = True Then
            sensor_units_1 = "°C"
            CboRtdSelect_1.Visible = True
            cboTcSelect_1.Visible = False
            SlideWireValue_1.Visible = False
            lblslidewire_1.Visible = False

            DATA_1.expantionInt(0) = 0
            ' Both channels are reconfigured even though only channel 1 changed. The output ranges
            ' are updated next, and the editors are refreshed last so they show the results of
            ' both steps.
            configure_for_input_type(1)
            configure_for_input_type(2)

            update_output_range(1)
            update_output_range(2)

            ConfigToEditor(1)
            ConfigToEditor(2)
            ToolStripWarning.Visible = True

        End If
    End Sub


    ''' <summary>
    ''' Channel 2 counterpart of the RTD handler, storing 0 in DATA_2.expantionInt(0) and running
    ''' the same reconfiguration sequence for both channels.
    ''' </summary>
    Private Sub RadButtIn2RTD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn2RTD.CheckedChanged

        If loading = True Then
            Exit Sub
        End If

        If RadButtIn2RTD.Checked = True Then

            sensor_units_2 = "°C"
            cboRtdSelect_2.Visible = True
            cboTCSelect_2.Visible = False
            SlideWireValue_2.Visible = False
            lblslidewire_2.Visible = False
            DATA_2.expantionInt(0) = 0
            configure_for_input_type(1)
            configure_for_input_type(2)

            update_output_range(1)
            update_output_range(2)

            ConfigToEditor(1)
            ConfigToEditor(2)
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Marks channel 1 as thermocouple by storing 1 in expantionInt(0) and showing the thermocouple
    ''' list in place of the RTD list.
    ''' </summary>
    Private Sub RadButtIn1TC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn1TC.CheckedChanged

        If loading = True Then
            Exit Sub
        End If

        If RadButtIn1TC.Checked = True Then
            sensor_units_1 = "°C"
            CboRtdSelect_1.Visible = False
            cboTcSelect_1.Visible = True
            SlideWireValue_1.Visible = False
            lblslidewire_1.Visible = False

            DATA_1.expantionInt(0) = 1
            configure_for_input_type(1)
            configure_for_input_type(2)
            update_output_range(1)
            update_output_range(2)

            ConfigToEditor(1)
            ConfigToEditor(2)
            ToolStripWarning.Visible = True

        End If


    End Sub


    ''' <summary>
    ''' Channel 2 counterpart of the thermocouple handler, storing 1 in DATA_2.expantionInt(0).
    ''' </summary>
    Private Sub RadButtIn2TC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn2TC.CheckedChanged

        If loading = True Then
            Exit Sub
        End If

        If RadButtIn2TC.Checked = True Then
            sensor_units_2 = "°C"
            cboRtdSelect_2.Visible = False
            cboTCSelect_2.Visible = True
            SlideWireValue_2.Visible = False
            lblslidewire_2.Visible = False

            DATA_2.expantionInt(0) = 1
            configure_for_input_type(1)
            configure_for_input_type(2)
            update_output_range(1)
            update_output_range(2)
            ConfigToEditor(1)
            ConfigToEditor(2)
            ToolStripWarning.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' The chosen list position is stored in expantionInt(1). Only channel 1's input settings are
    ''' reconfigured, but the output ranges and editors of both channels are refreshed afterwards.
    ''' </summary>
    Private Sub CboRtdSelect_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboRtdSelect_1.SelectedIndexChanged
        If loading = True Then
            Exit Sub
        End If

        DATA_1.expantionInt(1) = CboRtdSelect_1.SelectedIndex
        ToolStripWarning.Visible = True
        configure_for_input_type(1)

        update_output_range(1)
        update_output_range(2)

        ConfigToEditor(1)
        ConfigToEditor(2)

    End Sub

End Class
