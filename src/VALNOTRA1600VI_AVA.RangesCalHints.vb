' Edits and monitors one device channel. Value, radio and text handlers copy edits into the shared
' TX_CONFIG structure, show the Warning indicator and call Set_Update, which hides the live
' calibration controls until clr_update shows them again. start_scan reads channel 1 process data
' over dserial, formats it into the readout labels and the Data_ fields, and appends a row through
' log. ButtonScreen starts recording and Timerscan repeats it on a minutes-based interval until
' ButtonHalt or a failed read turns Timerscan off. Many value handlers skip writing to TX_CONFIG
' while loading is True, and the remaining handlers swap or blink toolbar icons on hover and on
' Timer2 to Timer5 ticks.
Imports System.Globalization
Imports System.Resources
Imports System.Reflection.Assembly
Imports System.Diagnostics


Partial Public Class VALNOTRA1600VI_AVA
    Inherits System.Windows.Forms.Form


#Region " Variables"


#End Region

#Region "Procedure and Functions "
    ''' <summary>
    ''' Takes one reading and logs it, with Timer1 paused and the wait cursor shown meanwhile. Each
    ''' call first passes the column titles to log with True as the twelfth argument, then passes
    ''' the data row with False.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor
        On Error GoTo L0
        On Error GoTo L0
        log("Event", "Signal In", "Electrical Value", "Process Variable", "Signal Out", "% Signal out", "", "", "", "", "", True, VALNOTRA1600VI_MODEL, Supplier_Name)
        Dim ftStatus As FT_ERRORS

        ' Reads channel 1 into MY_PROCESS_DATA. Any status other than FT_OK goes to L0, which also
        ' disables Timerscan, so a failed read stops further scans.
        ftStatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo L0

        'calculation for channel input and output signals.

        If (MY_PROCESS_DATA.PROCESS_DATA(5) > 55) Or (MY_PROCESS_DATA.PROCESS_DATA(5) < -55) Then
            ' An input signal beyond ±55 replaces the input, process and electrical readouts and
            ' their log fields with "Range". For example, 60.2 or -55.01 shows "Range", while
            ' exactly 55 is still formatted as a number.
            lblIn1Signal.Text = "Range"
            Data_1 = "Range"
            lblCh1Proces.Text = "Range"
            Data_3 = "Range"
            lblch1EleVal.Text = "Range"
            Data_2 = "Range"
        Else
            ' "####0.000" gives at least one integer digit and three decimals, so 4.5 becomes
            ' "4.500".
            lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
            Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
            lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
            lblch1EleVal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
        End If

        ' The output signal and percent output are formatted whether or not the input is in range.
        lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
        Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

        ' Percent output uses two decimals, so 12.345 shows as "12.35" (rounded) rather than three
        ' places.
        lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
        Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

        ' Data_6 and Data_7 are blanked. Data_8 to Data_10 go to log with whatever they already
        ' hold.
        Data_6 = ""
        Data_7 = ""

        log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, _
            Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600VI_MODEL, Supplier_Name)
        ' EventCount numbers the logged rows. ButtonScreen_Click resets it to 0 when recording
        ' starts.
        EventCount = EventCount + 1
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Re-enabling Timerscan keeps recording going after each successful reading.
        Timerscan.Enabled = True
        Exit Sub

' Failure path: restores Timer1 and the cursor and stops Timerscan, without showing a message.
L0:


        Timer1.Enabled = True

        Cursor = Cursors.Default

        Timerscan.Enabled = False

    End Sub


    Private Sub upDownOut1Low_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus

    End Sub

    ''' <summary>
    ''' Stores the output low value in config_output_floats(4). Set_Update also shows Warning.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged
        If loading = False Then

            TX_CONFIG.config_output_floats(4) = upDownOut1Low.Value
            Set_Update()

        End If

    End Sub

    Private Sub UpDownOut1High_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus

    End Sub

    ''' <summary>
    ''' Stores the output high value in config_output_floats(5).
    ''' </summary>
    Private Sub UpDownOut1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOut1High.ValueChanged

        Warning.Visible = True

        If loading = False Then
            TX_CONFIG.config_output_floats(5) = UpDownOut1High.Value

            Set_Update()

        End If

    End Sub

    ''' <summary>
    ''' Selects the current output. Minimum and Maximum are set before Value, because a
    ''' NumericUpDown throws if Value is set outside its limits. When not loading, it resets process
    ''' 0..100 in slots 0 and 1, output 4..20 in slots 4 and 5, and 21.5 in slot 2.
    ''' </summary>
    Private Sub RadButtOut1mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged

        Warning.Visible = True
        If RadButtOut1mA.Checked = True Then
            upDownOut1Low.Minimum = 0
            upDownOut1Low.Maximum = 21.5
            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 21.5
            If loading = False Then

                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = 4
                TX_CONFIG.config_output_floats(5) = 20

                TX_CONFIG.config_output_floats(2) = 21.5

                ' Setting these values raises the spinners' ValueChanged handlers, which write 20
                ' and 4 into slots 5 and 4 again and call Set_Update.
                UpDownOut1High.Value = 20
                upDownOut1Low.Value = 4

            End If
        End If


        ' Runs on both check and uncheck, so switching radio buttons calls Set_Update once from
        ' each button.
        Set_Update()

    End Sub

    ''' <summary>
    ''' Selects the voltage output. Spinners are limited to 0..10.1, and when not loading the output
    ''' span is reset to 0..10, process to 0..100 and slot 2 to 10.2.
    ''' </summary>
    Private Sub RadButtOut1Volts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged

        If RadButtOut1Volts.Checked = True Then

            upDownOut1Low.Minimum = 0
            upDownOut1Low.Maximum = 10.1
            UpDownOut1High.Minimum = 0
            UpDownOut1High.Maximum = 10.1

            If loading = False Then


                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = 0
                TX_CONFIG.config_output_floats(5) = 10

                TX_CONFIG.config_output_floats(2) = 10.2

                UpDownOut1High.Value = 10
                upDownOut1Low.Value = 0

            End If
        End If

        Warning.Visible = True

        Set_Update()

    End Sub

    ''' <summary>
    ''' Selects the bipolar voltage output. Spinners are limited to -10.1..10.1, and when not
    ''' loading the output span is reset to -10..10, process to 0..100 and slot 2 to 10.2.
    ''' </summary>
    Private Sub RadButtOut1BipolarVolts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtOut1BipolarVolts.CheckedChanged


        If RadButtOut1BipolarVolts.Checked = True Then

            upDownOut1Low.Minimum = -10.1
            upDownOut1Low.Maximum = 10.1
            UpDownOut1High.Minimum = -10.1
            UpDownOut1High.Maximum = 10.1


            If loading = False Then


                TX_CONFIG.config_output_floats(0) = 0
                TX_CONFIG.config_output_floats(1) = 100
                TX_CONFIG.config_output_floats(4) = -10
                TX_CONFIG.config_output_floats(5) = 10

                TX_CONFIG.config_output_floats(2) = 10.2

                UpDownOut1High.Value = 10
                upDownOut1Low.Value = -10

            End If
        End If
        Warning.Visible = True

        Set_Update()

    End Sub

    ''' <summary>
    ''' Copies the input low value into both config_input_float(0) and config_output_floats(0), then
    ''' rebuilds the fp table from the current low and high.
    ''' </summary>
    Private Sub UpDownIn1Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownIn1Low.ValueChanged
        Warning.Visible = True

        If loading = False Then

            TX_CONFIG.config_input_float(0) = UpDownIn1Low.Value

            TX_CONFIG.config_output_floats(0) = UpDownIn1Low.Value

            Dim loFPL, loFPH As Decimal

            ' loFPL and loFPH are the span widened by 2 and clamped to ±55. For example, a low of
            ' 4 gives 2, and a low of -54 gives -56, clamped to -55.
            loFPL = TX_CONFIG.config_input_float(0) - 2

            If loFPL < -55 Then loFPL = -55

            If loFPL > 55 Then loFPL = 55
            loFPH = TX_CONFIG.config_input_float(1) + 2

            If loFPH > 55 Then loFPH = 55

            If loFPH < -55 Then loFPH = -55


            ' Rebuilds fp(0..7) as -55,-55,low,low,high,high,55,55. For example, low 4 and high 20
            ' give -55,-55,4,4,20,20,55,55.
            TX_CONFIG.fp(0) = -55
            TX_CONFIG.fp(1) = -55
            TX_CONFIG.fp(2) = TX_CONFIG.config_input_float(0)
            TX_CONFIG.fp(3) = TX_CONFIG.config_input_float(0)
            TX_CONFIG.fp(4) = TX_CONFIG.config_input_float(1)
            TX_CONFIG.fp(5) = TX_CONFIG.config_input_float(1)
            TX_CONFIG.fp(6) = 55
            TX_CONFIG.fp(7) = 55


            Dim j As Integer
            ' Entries 8 to 43 are zeroed so no values from an earlier table remain.
            For j = 8 To 43
                TX_CONFIG.fp(j) = 0
            Next

            ' Sets to 4 the same byte that Segments_ValueChanged writes. write_TX_config_to_editor
            ' then pushes the rebuilt table to the editor.
            TX_CONFIG.config_input_byte(2) = 4

            write_TX_config_to_editor()

            Set_Update()

        End If

    End Sub

    ''' <summary>
    ''' Mirror of UpDownIn1Low_ValueChanged for the high end: copies the value into
    ''' config_input_float(1) and config_output_floats(1), then rebuilds the same fp table.
    ''' </summary>
    Private Sub UpDownIn1High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownIn1High.ValueChanged
        Warning.Visible = True

        If loading = False Then

            TX_CONFIG.config_input_float(1) = UpDownIn1High.Value
            TX_CONFIG.config_output_floats(1) = UpDownIn1High.Value
            Dim loFPL, loFPH As Decimal

            loFPL = TX_CONFIG.config_input_float(0) - 2

            If loFPL < -55 Then loFPL = -55
            If loFPL > 55 Then loFPL = 55
            loFPH = TX_CONFIG.config_input_float(1) + 2

            If loFPH > 55 Then loFPH = 55
            If loFPH < -55 Then loFPH = -55


            TX_CONFIG.fp(0) = -55
            TX_CONFIG.fp(1) = -55
            TX_CONFIG.fp(2) = TX_CONFIG.config_input_float(0)
            TX_CONFIG.fp(3) = TX_CONFIG.config_input_float(0)
            TX_CONFIG.fp(4) = TX_CONFIG.config_input_float(1)
            TX_CONFIG.fp(5) = TX_CONFIG.config_input_float(1)
            TX_CONFIG.fp(6) = 55
            TX_CONFIG.fp(7) = 55


            Dim j As Integer
            For j = 8 To 43
                TX_CONFIG.fp(j) = 0
            Next

            TX_CONFIG.config_input_byte(2) = 4

            write_TX_config_to_editor()

            Set_Update()


        End If
    End Sub

    ''' <summary>
    ''' Runs even while loading. The tag is passed through CleanString before being stored.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        Warning.Visible = True

        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)

        Set_Update()

    End Sub

    ''' <summary>
    ''' Stores the cleaned units, mirrors them onto the output units label and rebuilds the X-Y
    ''' table and grid so they pick up the new units.
    ''' </summary>
    Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged

        Warning.Visible = True

        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)

        Set_Update()
        lblOutProcessUnits.Text = TX_CONFIG.units

        X_Y_Table1()
        Draw_X_Y_Grid1()

    End Sub

    ''' <summary>
    ''' Moving focus to the tag box takes it off the grid, raising DataGridChannel1.LostFocus if the
    ''' grid had focus. The editor is then copied into TX_CONFIG before it is saved with False and
    ''' the model name plus " AVA".
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()

        write_editor_into_TX_config()

        Save_VALNOTRA16xx_Xml(False, VALNOTRA1600VI_MODEL + " AVA")

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Loads with the same False flag and name used by the file save, then fills the editor from
    ''' TX_CONFIG and marks the settings as changed.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Cursor = Cursors.WaitCursor

        Get_VALNOTRA16xx_xml(False, VALNOTRA1600VI_MODEL + " AVA")
        write_TX_config_to_editor()

        Cursor = Cursors.Default
        Set_Update()
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Same sequence as the file save but with True. It then paints the working-load button red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()

        write_editor_into_TX_config()


        Save_VALNOTRA16xx_Xml(True, VALNOTRA1600VI_MODEL + " AVA")

        Cursor = Cursors.Default


        ' The working-load hover handlers only swap Black and Blue, so this red persists through
        ' hovering.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red


    End Sub

    ''' <summary>
    ''' Copies any grid edits into TX_CONFIG as soon as the grid loses focus.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus


        write_editor_into_TX_config()

    End Sub


    ''' <summary>
    ''' Copies the editor into TX_CONFIG before the process output spinner is edited.
    ''' </summary>
    Private Sub upDownProcessOutLow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownProcessOutLow.GotFocus

        write_editor_into_TX_config()
    End Sub


    Private Sub UpDownProcessOutHigh_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownProcessOutHigh.GotFocus

        write_editor_into_TX_config()
    End Sub


    ''' <summary>
    ''' Only flags a change; the value itself is not copied into TX_CONFIG here.
    ''' </summary>
    Private Sub UpDownProcessOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownProcessOutHigh.ValueChanged
        If loading = False Then
            Warning.Visible = True

            Set_Update()
        End If
    End Sub

    Private Sub upDownProcessOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownProcessOutLow.ValueChanged
        If loading = False Then
            Warning.Visible = True

            Set_Update()
        End If
    End Sub


    ''' <summary>
    ''' Low-point live calibration: reads channel 1 and takes PROCESS_DATA(2) as the process output
    ''' low value.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click

        Warning.Visible = True
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor
        ' A runtime error or a bad status jumps to L0, which restores Timer1 and the cursor
        ' and shows a message.
        On Error GoTo L0
        Dim ftStatus As FT_ERRORS

        ftStatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)

        If ftStatus <> FT_ERRORS.FT_OK Then GoTo L0

        ' The bounds are strict, so a reading equal to the spinner's Minimum or Maximum is
        ' rejected. When accepted, setting Value raises upDownProcessOutLow_ValueChanged, which
        ' calls Set_Update and hides the calibration buttons.
        If (MY_PROCESS_DATA.PROCESS_DATA(2) < upDownProcessOutLow.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > upDownProcessOutLow.Minimum) Then
            upDownProcessOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)

        Else
            MessageBox.Show("value outside process range!")

        End If



        Timer1.Enabled = True

        Cursor = Cursors.Default

        Exit Sub

L0:


        Timer1.Enabled = True

        Cursor = Cursors.Default

        MessageBox.Show("Low point calibration failed!")

    End Sub

    ''' <summary>
    ''' High-point live calibration: reads channel 1 and places PROCESS_DATA(2) into
    ''' UpDownProcessOutHigh, with strict bounds and the same failure path as the low point.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Warning.Visible = True
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Dim ftStatus As FT_ERRORS

        ftStatus = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)

        If ftStatus <> FT_ERRORS.FT_OK Then GoTo L0

        If (MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownProcessOutHigh.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownProcessOutHigh.Minimum) Then
            UpDownProcessOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)

        Else
            MessageBox.Show("value outside process range!")

        End If

        Timer1.Enabled = True

        Cursor = Cursors.Default

        Exit Sub

L0:


        Timer1.Enabled = True

        Cursor = Cursors.Default

        MessageBox.Show("High point calibration failed!")

    End Sub


    ''' <summary>
    ''' Resets the five readout labels only. The Data_ log fields keep their last values.
    ''' </summary>
    Private Sub clear_process_data()
        lblIn1Signal.Text = "0.0"
        lblCh1Proces.Text = "0.0"
        lblOut1Signal.Text = "0.0"
        lblCh1PerOut.Text = "0.0"
        lblch1EleVal.Text = "0.0"
    End Sub

    ''' <summary>
    ''' Only flags a change. The damping value is not copied into TX_CONFIG here.
    ''' </summary>
    Private Sub DampingRise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingRise.ValueChanged
        Warning.Visible = True

        If loading = False Then
            Set_Update()
        End If
    End Sub

    Private Sub DampingFall_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingFall.ValueChanged
        Warning.Visible = True

        If loading = False Then
            Set_Update()
        End If
    End Sub

    ''' <summary>
    ''' Stores the segment count in config_input_byte(2) and redraws the X-Y grid for it.
    ''' </summary>
    Private Sub Segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged

        Warning.Visible = True

        If loading = False Then

            TX_CONFIG.config_input_byte(2) = Segments.Value


            Draw_X_Y_Grid1()

            Set_Update()

        End If

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim helpDir As String
        Dim x1 As New specialfolder
        ' The help PDF path is built under the common application data folder plus Supplier_Name.
        ' Process.Start opens it with the program associated with PDF files.
        helpDir = x1.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\1600VI_Help.pdf"

        Process.Start(helpDir)

    End Sub


    ''' <summary>
    ''' Marks the configuration as changed and hides the live calibration buttons and label. Only
    ''' clr_update shows them again.
    ''' </summary>
    Private Sub Set_Update()

        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False

    End Sub

    Private Sub clr_update()

        Warning.Visible = False
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True

    End Sub
#End Region

    ''' <summary>
    ''' Same help path and launch as ToolStripButtonHelp_Click.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim helpDir As String
        Dim x1 As New specialfolder
        helpDir = x1.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\1600VI_Help.pdf"

        Process.Start(helpDir)
    End Sub

    ''' <summary>
    ''' Starts recording. ScanRate is in minutes, so 5 gives a Timerscan interval of 300000 ms. One
    ''' reading is taken at once, and Timer4 starts blinking the scan icon.
    ''' </summary>
    Private Sub ButtonScreen_Click(sender As Object, e As EventArgs) Handles ButtonScreen.Click
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        Timerscan.Interval = ScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' Stops recording: hides the monitor panel and buttons, stops Timerscan and the Timer4 blink,
    ''' and restores the scan icon.
    ''' </summary>
    Private Sub ButtonHalt_Click(sender As Object, e As EventArgs) Handles ButtonHalt.Click
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    ''' <summary>
    ''' Applies a new scan rate immediately, using the same minutes-to-milliseconds factor as
    ''' ButtonScreen_Click.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(sender As Object, e As EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    Private Sub cboMaths1_GotFocus(sender As Object, e As EventArgs) Handles cboMaths1.GotFocus
        MathsNote.Visible = True
    End Sub

    Private Sub cboMaths1_LostFocus(sender As Object, e As EventArgs) Handles cboMaths1.LostFocus
        MathsNote.Visible = False
    End Sub

    ''' <summary>
    ''' Stores the maths selection index in config_output_int(3). It does not check loading and does
    ''' not call Set_Update, so the calibration buttons stay as they are.
    ''' </summary>
    Private Sub cboMaths1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMaths1.SelectedIndexChanged
        TX_CONFIG.config_output_int(3) = cboMaths1.SelectedIndex
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Draws 1-based row numbers in each row header, offset 20 px right and 4 px down, in the
    ''' header's text colour.
    ''' </summary>
    Private Sub DataGridChannel1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1).ToString(CultureInfo.CurrentUICulture), DataGridChannel1.DefaultCellStyle.Font, b,
            e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    Private Sub ToolStripButton1_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub

    ''' <summary>
    ''' Alternates the write icon on each tick. ToolStripButtonWrite_MouseEnter runs this every 200
    ''' ms while hovered.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Stopping the timer and setting the plain icon ensures the blink never leaves a
        ' half-state image behind.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Alternates the read icon while the read button is hovered.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Alternates the scan icon while recording. ButtonHalt_Click stops it and resets the image.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(sender As Object, e As EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(sender As Object, e As EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Only swaps Black and Blue, so the red set by the working save is left alone.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
            'nothing
        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
            'Nothing
        End If
    End Sub

    Private Sub Help_MouseEnter(sender As Object, e As EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(sender As Object, e As EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(sender As Object, e As EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(sender As Object, e As EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Alternates the Warning icon between two images to animate it.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Any visibility change, including hiding, starts Timer5 at 200 ms, and nothing here stops it.
    ''' </summary>
    Private Sub Warning_VisibleChanged(sender As Object, e As EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
