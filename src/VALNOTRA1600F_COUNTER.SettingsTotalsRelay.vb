' Runs the settings editor for a two-input counter device: it copies control values into
' VALNOTRA1600F_DATA, saves and loads that data as XML, and sends reset, calibration and history
' commands over the USB link. Most change handlers return at once while the shared loading flag is
' set. Otherwise they show ToolStripWarning to mark unsaved edits, and many also store the value
' at a fixed index in byte_data or float_data and redraw the editor with
' write_VALNOTRA1600F_config_to_editor. Device handlers stop Timer1 and show the wait cursor, send
' one command through dserial, check the FT_ERRORS status, then restart Timer1 and restore the
' cursor. The scan buttons drive Timerscan for recording and Timer4 for the blinking record icon.
Imports SysaRex.XML_file_Handler
Imports SysaRex.USB_FTDI
Imports SysaRex.Customise
Imports System.Windows.Forms


Partial Public Class VALNOTRA1600F_COUNTER
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stores the low output signal value in float_data(40) and shows the warning.
    ''' SignalOutLow_ValueChanged_1, the handler bound through Handles, stores the same index.
    ''' </summary>
    Private Sub SignalOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' While loading is set, control events are ignored. This keeps populating the editor from
        ' writing back into VALNOTRA1600F_DATA or raising the warning.
        If loading Then Exit Sub
        VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value
        Set_Update()
    End Sub

    ''' <summary>
    ''' Same as the low handler, but for the high output signal, which is stored in float_data(41).
    ''' </summary>
    Private Sub SignalOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading Then Exit Sub
        VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value
        Set_Update()
    End Sub


    ''' <summary>
    ''' The key-press handlers in this group all set e.Handled to TrapKey's result, so any key for
    ''' which TrapKey returns True never reaches the text box.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Leaving the field stores nothing. It only marks the editor as changed.
    ''' </summary>
    Private Sub txtIn1ProcessHigh_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Set_Update()

    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        ' Moving focus away from the field being edited makes that control commit its typed text
        ' before the editor is copied into VALNOTRA1600F_DATA.
        TagNumber.Focus()
        Me.Cursor = Cursors.WaitCursor
        ' A True result from the copy stops the save before Save_VALNOTRA1600F_Xml is called, so
        ' the cursor has to be restored on this path as well.
        If write_editor_into_VALNOTRA1600F_DATA() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The working save button below calls the same routine with True. That flag is the only
        ' difference between the two saves.
        Save_VALNOTRA1600F_Xml(False, VALNOTRA1600F_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        ' The order matters: the XML fills VALNOTRA1600F_DATA first, and only then is the editor
        ' redrawn from that data.
        get_VALNOTRA1600F_xml(False, VALNOTRA1600F_MODEL)
        write_VALNOTRA1600F_config_to_editor()
        Me.Cursor = Cursors.Default
        ' The warning is shown after a load too, even though the editor now matches the file.
        Set_Update()
    End Sub


    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click


        ' Turns the working-load button red before saving, and it stays red after this method
        ' returns.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        TagNumber.Focus()
        Me.Cursor = Cursors.WaitCursor
        If write_editor_into_VALNOTRA1600F_DATA() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Save_VALNOTRA1600F_Xml(True, VALNOTRA1600F_MODEL)
        Me.Cursor = Cursors.Default

    End Sub



    ''' <summary>
    ''' Entering this field copies the whole editor into VALNOTRA1600F_DATA, so the stored data matches
    ''' the screen before calibration values change.
    ''' </summary>
    Private Sub ProcessOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessOutLow.GotFocus

        write_editor_into_VALNOTRA1600F_DATA()

    End Sub

    ''' <summary>
    ''' Does the same as ProcessOutLow_GotFocus: the editor is committed to VALNOTRA1600F_DATA
    ''' before the high calibration value can change.
    ''' </summary>
    Private Sub ProcessOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessOutHigh.GotFocus
        write_editor_into_VALNOTRA1600F_DATA()

    End Sub

    ''' <summary>
    ''' Shows the warning but stores nothing. The Handles-bound ProcessOutHigh_ValueChanged_1 stores
    ''' the value.
    ''' </summary>
    Private Sub ProcessOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        Set_Update()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Unlike most handlers here, this one does not test loading, so any text change shows the
    ''' warning.
    ''' </summary>
    Private Sub txtIn1ProcessLow_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Set_Update()

    End Sub

    Private Sub ProcessOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        Set_Update()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Commits the whole editor to VALNOTRA1600F_DATA when the field gains focus, like the
    ''' ProcessOut focus handlers.
    ''' </summary>
    Private Sub Tare_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        write_editor_into_VALNOTRA1600F_DATA()
    End Sub
    ''' <summary>
    ''' Handlers like this one only show the warning and store nothing. The value reaches
    ''' VALNOTRA1600F_DATA only when write_editor_into_VALNOTRA1600F_DATA runs, as it does before a save.
    ''' </summary>
    Private Sub Divisor_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    ''' <summary>
    ''' Captures the live reading as the low calibration point. Timer1 is stopped for the whole
    ''' exchange and restarted on both exit paths. A successful capture sets ProcessOutLow.Value,
    ''' which raises ProcessOutLow_ValueChanged_1, and that handler stores the value in
    ''' float_data(38).
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        ' Any runtime error from here on, including a NumericUpDown rejecting a value, jumps to
        ' err_out. That path restores the timer and cursor and shows a message.
        On Error GoTo err_out
        Dim fstatus As FT_ERRORS
        ' Reads channel process data into MY_PROCESS_DATA. PROCESS_DATA(2) is the element used as
        ' the reading.
        fstatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        ' A failed status takes the same path as a runtime error, so the user sees one message for
        ' both.
        If fstatus <> FT_ERRORS.FT_OK Then

            GoTo err_out
        End If

        ' Both bounds are exclusive. With Minimum 0 and Maximum 25, a reading of 25 is rejected
        ' with a message, while 24.9 is accepted. VB's And evaluates both comparisons.
        If MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutLow.Minimum Then

            ProcessOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            ' An out-of-range reading is not treated as an error: the timer and cursor are
            ' restored by the normal path below.
            MessageBox.Show("value outside signal range!")
        End If


        Timer1.Enabled = True


        Me.Cursor = Cursors.Default


        ' Exit Sub keeps the success path from falling into err_out and showing the failure
        ' message.
        Exit Sub
err_out:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        MessageBox.Show("Calibration value not captured!")

    End Sub
    ''' <summary>
    ''' The same capture as the low button, but into ProcessOutHigh. Its ValueChanged_1 handler then
    ''' stores the value in float_data(39).
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo err_out
        Dim fstatus As FT_ERRORS
        fstatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If fstatus <> FT_ERRORS.FT_OK Then

            GoTo err_out
        End If
        ' The same exclusive bounds test, this time against ProcessOutHigh's range.
        If MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutHigh.Minimum Then
            ProcessOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("Value outside signal range!")
        End If


        Timer1.Enabled = True


        Me.Cursor = Cursors.Default


        Exit Sub
err_out:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        MessageBox.Show("Calibration value not captured!")
    End Sub

    ''' <summary>
    ''' Blanks every live readout. It leaves VALNOTRA1600F_DATA and the configuration controls untouched.
    ''' </summary>
    Private Sub clear_process_data()

        count_A.Text = ""
        total_A.Text = ""
        count_B.Text = ""
        total_B.Text = ""
        TotalFunction_Data.Text = ""
        TotalFunctionData.Text = ""
        OutSignal.Text = ""
        Discrete_state.Text = ""



    End Sub

    ''' <summary>
    ''' Set_Update and clr_update only show or hide the unsaved-changes warning. Many handlers set
    ''' ToolStripWarning.Visible directly instead, with the same effect.
    ''' </summary>
    Private Sub Set_Update()
        ToolStripWarning.Visible = True

    End Sub
    Private Sub clr_update()
        ToolStripWarning.Visible = False
    End Sub

    ''' <summary>
    ''' Starts recording without setting the scan interval or starting the blink timer.
    ''' ButtonScreen_Click_1, which is bound through Handles, does both.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EventCount = 0

        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        ButtonHalt.Focus()

    End Sub


    ''' <summary>
    ''' Hides the monitor panel, stops Timerscan and resets the start button's text and colour.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        ButtonScreen.Text = "START"

    End Sub
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ScanRate is in minutes and Interval is in milliseconds. For example, 0.5 gives 0.5 ×
        ' 60000 = 30000 ms. CInt rounds, and it throws if the product exceeds Int32 range (above
        ' about 35791 minutes). A Windows Forms timer also rejects an interval below 1.
        Timerscan.Interval = CInt(ScanRate.Value * 60000)
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the help PDF in the program Windows associates with the file. The path is built from
    ''' the common application-data folder and Supplier_Name. Process.Start throws if the file is
    ''' missing, and nothing here catches that.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim PathtoPDF As String

        Dim sfolder As New specialfolder

        PathtoPDF = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA1600F Counter Mode software guide.pdf"
        Process.Start(PathtoPDF)

    End Sub
    Private Sub SampleTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' The label is filled from VALNOTRA1600F_DATA.rate_units, not from this text box, so it shows
    ''' whatever units are currently stored.
    ''' </summary>
    Private Sub ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        Set_Update()
        lblProcessOutUnits.Text = VALNOTRA1600F_DATA.rate_units
    End Sub
    ''' <summary>
    ''' Stores the input A signal type as byte_data(7), then redraws the editor from the data.
    ''' SelectedIndex is -1 when nothing is selected.
    ''' </summary>
    Private Sub SignalIn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalType_A.SelectedIndexChanged
        If loading Then Exit Sub
        VALNOTRA1600F_DATA.byte_data(7) = SignalType_A.SelectedIndex
        ToolStripWarning.Visible = True
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Stores the input A excitation selection as byte_data(8), then redraws the editor.
    ''' </summary>
    Private Sub Excitation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excitation_A.SelectedIndexChanged
        If loading Then Exit Sub
        VALNOTRA1600F_DATA.byte_data(8) = Excitation_A.SelectedIndex
        ToolStripWarning.Visible = True
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' Passes the tag through XML_file_Handler.CleanString before storing it.
    ''' TagNumber_TextChanged_1, which is bound through Handles, stores the raw text instead.
    ''' </summary>
    Private Sub TagNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        VALNOTRA1600F_DATA.tag_number = XML_file_Handler.CleanString(TagNumber.Text)
        Set_Update()
    End Sub

    ''' <summary>
    ''' The count-direction handlers in this block only show the warning. The bound CountUp_A and
    ''' CountDown_A handlers further down are the ones that store the direction.
    ''' </summary>
    Private Sub CountUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True

    End Sub

    Private Sub CountDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True

    End Sub


    ''' <summary>
    ''' Reads totalUnits.Text rather than its own sender, and cleans it with CleanString before
    ''' storing it as total_units.
    ''' </summary>
    Private Sub FlowUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        VALNOTRA1600F_DATA.total_units = XML_file_Handler.CleanString(totalUnits.Text)
        Set_Update()

    End Sub


    ''' <summary>
    ''' The value-changed handlers from here down to totalreset_B only show the warning. Their
    ''' values reach VALNOTRA1600F_DATA through write_editor_into_VALNOTRA1600F_DATA or through the
    ''' bound _1 handlers.
    ''' </summary>
    Private Sub ProcessLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub CutLow_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub


        ToolStripWarning.Visible = True
    End Sub

    Private Sub CutHigh_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    Private Sub ProcessHigh_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    Private Sub TimeBase_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub


        ToolStripWarning.Visible = True
    End Sub

    Private Sub Factor_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    Private Sub totalstart_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub TotalReset_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    Private Sub excitation_b_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub SignalType_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub sampletime_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub RateUnits_b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    Private Sub cutlow_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub


        ToolStripWarning.Visible = True
    End Sub


    Private Sub TotalUnits_B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    Private Sub TimeBase_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub Factor_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub


    Private Sub Divisor_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub CountDown_B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountDown_B.CheckedChanged
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub CountUp_B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub TotalStart_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    Private Sub totalreset_B_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The editor is redrawn before the loading test, so this handler redraws even while the editor
    ''' is being populated.
    ''' </summary>
    Private Sub RateUnits_A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        write_VALNOTRA1600F_config_to_editor()
        If loading Then Exit Sub

        ToolStripWarning.Visible = True
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Stores the raw text (CleanString is not applied here) and copies it into all five unit
    ''' labels, so every total display shows the same units.
    ''' </summary>
    Private Sub totalUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalUnits.TextChanged
        If loading Then Exit Sub
        VALNOTRA1600F_DATA.total_units = totalUnits.Text
        lblprocessunits1.Text = totalUnits.Text
        lblProcesUnits2.Text = totalUnits.Text
        lblprocessunits3.Text = totalUnits.Text
        lblprocessunits4.Text = totalUnits.Text
        lblprocessunits5.Text = totalUnits.Text
        ToolStripWarning.Visible = True
        ToolStripWarning.Visible = True


    End Sub

    ''' <summary>
    ''' Sends reset mode 1 to the device. Ext1 directly follows the If, so the GoTo leads to the
    ''' same lines as falling through. On a runtime error, err_out restores the timer and cursor,
    ''' and Resume Next then continues at the statement after the one that raised.
    ''' </summary>
    Private Sub ResetTotalA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTotalA.Click
        On Error GoTo err_out

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fstatus As FT_ERRORS
        ' Command_RESET_TOTAL_ADDRESS_MODE takes the mode as a Decimal. The reset handlers differ
        ' only in this value and their message text.
        Dim CMDMODE As Decimal = 1
        fstatus = Command_RESET_TOTAL_ADDRESS_MODE(dserial, CMDMODE, 1)

        If fstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
            GoTo Ext1
        End If
Ext1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_out:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' The same reset sequence as ResetTotalA_Click, but it sends mode 2.
    ''' </summary>
    Private Sub ResetTotalB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTotalB.Click
        On Error GoTo err_out

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fstatus As FT_ERRORS
        Dim CMDMODE As Decimal = 2
        fstatus = Command_RESET_TOTAL_ADDRESS_MODE(dserial, CMDMODE, 1)

        If fstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Reste  did not work due to communication error")
            GoTo Ext1
        End If
Ext1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_out:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' The same reset sequence, but it sends mode 4.
    ''' </summary>
    Private Sub ResetFunction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err_out



        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fstatus As FT_ERRORS
        Dim CMDMODE As Decimal = 4
        fstatus = Command_RESET_TOTAL_ADDRESS_MODE(dserial, CMDMODE, 1)

        If fstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Reste  did not work due to communication error")
            GoTo Ext1
        End If
Ext1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_out:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' The same reset sequence, but it sends mode 7.
    ''' </summary>
    Private Sub ResetAllTotals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAllTotals.Click
        On Error GoTo err_out
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fstatus As FT_ERRORS
        Dim CMDMODE As Decimal = 7
        fstatus = Command_RESET_TOTAL_ADDRESS_MODE(dserial, CMDMODE, 1)

        If fstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Reste  did not work due to communication error")
            GoTo Ext1
        End If
Ext1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_out:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' A copy of ResetTotalA_Click with no Handles clause. It also sends mode 1.
    ''' </summary>
    Private Sub ResetTotalA_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        On Error GoTo err_out

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fstatus As FT_ERRORS
        Dim CMDMODE As Decimal = 1
        fstatus = Command_RESET_TOTAL_ADDRESS_MODE(dserial, CMDMODE, 1)

        If fstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
            GoTo Ext1
        End If
Ext1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_out:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Sets the interval from ScanRate and starts Timer4 before start_scan runs. If Timerscan is
    ''' still disabled after start_scan, the blinking stops and the monitor panel stays hidden.
    ''' </summary>
    Private Sub ButtonScreen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True

        EventCount = 0
        ' The interval is set here as well as in ScanRate_ValueChanged_1, so it matches the
        ' current ScanRate even if ScanRate never changed.
        Timerscan.Interval = CInt(ScanRate.Value * 60000)
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        If Not Timerscan.Enabled Then
            Timer4.Enabled = False
            Exit Sub
        End If
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        ButtonHalt.Focus()
    End Sub

    ''' <summary>
    ''' The bound handler for ScanRate. It does the same conversion as ScanRate_ValueChanged:
    ''' minutes × 60000 gives milliseconds.
    ''' </summary>
    Private Sub ScanRate_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = CInt(ScanRate.Value * 60000)
    End Sub

    ''' <summary>
    ''' Stops Timer4 first, then sets the static record icon, so a later tick cannot replace that
    ''' icon with a blink frame.
    ''' </summary>
    Private Sub ButtonHalt_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False

        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
    End Sub

    ''' <summary>
    ''' A copy of ResetTotalB_Click with no Handles clause. It also sends mode 2.
    ''' </summary>
    Private Sub ResetTotalB_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err_out

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fstatus As FT_ERRORS
        Dim CMDMODE As Decimal = 2
        fstatus = Command_RESET_TOTAL_ADDRESS_MODE(dserial, CMDMODE, 1)

        If fstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
            GoTo Ext1
        End If
Ext1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_out:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' A copy of ResetAllTotals_Click with no Handles clause. It also sends mode 7.
    ''' </summary>
    Private Sub ResetAllTotals_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err_out

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim fstatus As FT_ERRORS
        Dim CMDMODE As Decimal = 7
        fstatus = Command_RESET_TOTAL_ADDRESS_MODE(dserial, CMDMODE, 1)

        If fstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Reset  did not work due to communication error")
            GoTo Ext1
        End If
Ext1:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err_out:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Stores the output source as byte_data(34) and redraws the editor.
    ''' </summary>
    Private Sub OutputSource_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputSource.SelectedIndexChanged
        If loading Then Exit Sub
        VALNOTRA1600F_DATA.byte_data(34) = OutputSource.SelectedIndex
        write_VALNOTRA1600F_config_to_editor()


        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The bound totalizer handlers store their values at these indexes: A start at float_data(7),
    ''' A reset at 8, B start at 23, B reset at 24. Each then redraws the editor.
    ''' </summary>
    Private Sub totalstart_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalstart_A.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(7) = totalstart_A.Value
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub TotalReset_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalReset_A.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(8) = TotalReset_A.Value
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub TotalStart_B_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalStart_B.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(23) = TotalStart_B.Value
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True

    End Sub

    Private Sub totalreset_B_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalreset_B.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(24) = totalreset_B.Value
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Writes 1 to byte_data(13) whether the button was checked or unchecked. CountUp_A writes 0 to
    ''' the same byte, so the stored value is whichever of the two handlers ran last.
    ''' </summary>
    Private Sub CountDown_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountDown_A.CheckedChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.byte_data(13) = &H1
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Writes 0 to byte_data(23) on every Checked change, in either direction.
    ''' </summary>
    Private Sub CountUp_B_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountUp_B.CheckedChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.byte_data(23) = &H0
        write_VALNOTRA1600F_config_to_editor()

    End Sub

    ''' <summary>
    ''' The counterpart of CountDown_A_CheckedChanged: it writes 0 to byte_data(13) whether the
    ''' button was checked or unchecked.
    ''' </summary>
    Private Sub CountUp_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountUp_A.CheckedChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.byte_data(13) = &H0
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the input B signal type as byte_data(17) and redraws the editor.
    ''' </summary>
    Private Sub SignalType_B_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalType_B.SelectedIndexChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.byte_data(17) = SignalType_B.SelectedIndex
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the total function as byte_data(28) and redraws the editor.
    ''' </summary>
    Private Sub TotalFunction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalFunction.SelectedIndexChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.byte_data(28) = TotalFunction.SelectedIndex
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the relay source as byte_data(29) and redraws the editor.
    ''' </summary>
    Private Sub RelaySource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelaySource.SelectedIndexChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.byte_data(29) = RelaySource.SelectedIndex
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the relay setpoint in float_data(32) and redraws the editor.
    ''' </summary>
    Private Sub RelaySetpoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelaySetpoint.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(32) = RelaySetpoint.Value
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' This is where a value captured by cmdCal4mA_Click ends up: ProcessOutLow is stored in
    ''' float_data(38) and the editor is redrawn.
    ''' </summary>
    Private Sub ProcessOutLow_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutLow.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Value
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores ProcessOutHigh in float_data(39). This is where cmdCal20mA_Click's capture is stored.
    ''' </summary>
    Private Sub ProcessOutHigh_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutHigh.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Value
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the tag text exactly as typed and redraws the editor on every keystroke.
    ''' </summary>
    Private Sub TagNumber_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagNumber.TextChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.tag_number = TagNumber.Text
        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The output signal handlers store their values in float_data(40) and float_data(41) without
    ''' redrawing the editor.
    ''' </summary>
    Private Sub SignalOutLow_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutLow.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value
    End Sub

    Private Sub SignalOutHigh_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutHigh.ValueChanged
        If loading Then Exit Sub
        ToolStripWarning.Visible = True
        VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value
    End Sub



    Private Sub mAOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAOut.CheckedChanged
        If Not loading Then

            ' Ranges are widened before any value is assigned, because setting a NumericUpDown
            ' Value outside Minimum..Maximum throws. VALNOTRA1600F_DATA is updated before the controls,
            ' so the ValueChanged handlers raised by the assignments write the same 4 and 20 back.
            If mAOut.Checked Then

                SignalOutLow.Minimum = 0
                SignalOutLow.Maximum = 21.5D
                SignalOutHigh.Minimum = 0
                SignalOutHigh.Maximum = 21.5D
                ' The mA selection is recorded as byte_data(32) = 0 before the signal values are
                ' set.
                VALNOTRA1600F_DATA.byte_data(32) = 0

                VALNOTRA1600F_DATA.float_data(40) = 4
                VALNOTRA1600F_DATA.float_data(41) = 20
                SignalOutHigh.Value = 20
                SignalOutLow.Value = 4
                outputUnits = " mA"
                ToolStripWarning.Visible = True
                ' The redraw runs last, after the data and the controls have been given the
                ' defaults.
                write_VALNOTRA1600F_config_to_editor()


            End If

        End If


        ' This call is outside the loading test, so the warning appears even while the editor is
        ' being populated. Unchecking the box reaches only this line.
        Set_Update()

    End Sub

    ''' <summary>
    ''' Sends the relay reset command. It uses the same timer, cursor and Resume Next handling as
    ''' the total reset handlers.
    ''' </summary>
    Private Sub ResetRelay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRelay.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_RESET_RELAY_ADDRESS_MODE(dserial, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then MsgBox("Reset  did not work due to communication error")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
handle_error:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Sends reset mode 3 through the same command as the total reset handlers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo handle_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim channel As Decimal = 3
        Dim FTErrors As FT_ERRORS
        FTErrors = Command_RESET_TOTAL_ADDRESS_MODE(dserial, channel, 1)
        If (FTErrors <> FT_ERRORS.FT_OK) Then MsgBox("Reset  did not work due to communication error")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
handle_error:
        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads the device's history block into VALNOTRA1600F_HISTORE_DATA. A failed status or a
    ''' runtime error skips straight to e0, so the labels keep their previous text and no message is
    ''' shown.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadHistory.Click
        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo e0
        ftStatus = Command_READ_VALNOTRA1600F_HISTORY(dserial, VALNOTRA1600F_HISTORE_DATA, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo e0
        SoftwareVersion.Text = "Software version " + VALNOTRA1600F_HISTORE_DATA.software_version
        ' Each part is formatted with at least one digit and no thousands separators. For example,
        ' days 12, hours 3, minutes 0 and seconds 45 gives "12 Days 3 Hours 0 mins 45 seconds".
        OperationalTime.Text = Format(VALNOTRA1600F_HISTORE_DATA.days, "########0") + " Days " + Format(VALNOTRA1600F_HISTORE_DATA.hours, "##0") + " Hours " + Format(VALNOTRA1600F_HISTORE_DATA.minutes, "##0") + " mins " + Format(VALNOTRA1600F_HISTORE_DATA.seconds, "##0") + " seconds"
        powerup.Text = "No Power ups " + Format(VALNOTRA1600F_HISTORE_DATA.power_ups, "#########0")
        DeviceLabel.Text = VALNOTRA1600F_MODEL + " Data"
e0:     Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for a password before sending Command_SELF_CAL_ADDRESS_INPUT_POINT with 0. InputBox
    ''' returns an empty string when cancelled, so cancelling counts as a wrong password.
    ''' </summary>
    Private Sub ButtonresetHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonresetHistory.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TagNumber.Focus()
        ' Focus moves to TagNumber first, so any edit in progress is committed before the dialog
        ' opens.
        If InputBox("Please enter your password…", " Enter Password", "") = "Hertz" Then
            If Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1) <> FT_ERRORS.FT_OK Then MsgBox(" Factory reset did not work due to communication error")
        Else
            MsgBox("Wrong password")
            Set_Update()
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Swaps the scan button between the two record images on each tick and then flips recordicon,
    ''' so the icon blinks at Timer4's interval.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ToolStripButtonScan.Image = If(recordicon, My.Resources.Resources.record8red, My.Resources.Resources.record8withoutcircle)
        recordicon = Not recordicon
    End Sub

End Class
