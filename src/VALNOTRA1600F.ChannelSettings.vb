' Handles the settings and monitoring screen of the VALNOTRA1600F form, which covers two input
' channels A and B plus function, relay and output settings. Many edit handlers copy a control's
' value into a numbered slot of the shared VALNOTRA1600F_DATA record (byte_data or float_data).
' They then call write_VALNOTRA1600F_config_to_editor to refresh the editor from that record and
' show ToolStripWarning. The shared loading flag makes them do nothing while the form is filling
' its own controls. Handlers that talk to the device over dserial pause Timer1 and show a wait
' cursor around one command, then restore both on success and on error. Recording starts and stops
' through Timerscan and Timer4, with the scan interval taken from ScanRate in minutes.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form
#Region "Variable Definitions and Constants"



    ''' <summary>
    ''' Calls Command_READ_CHANNEL_PROCESS with argument 1. If PROCESS_DATA(2) lies strictly between
    ''' ProcessOutLow's Minimum and Maximum, the reading becomes the low output calibration point;
    ''' otherwise the user gets a range message and nothing changes.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Timer1 is paused and the wait cursor shown before the read, because the command runs on
        ' the UI thread until it returns.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' From here on, any runtime error also jumps to err, which tells the user and restores
        ' Timer1 and the cursor.
        On Error GoTo err
        Dim rev1 As FT_ERRORS
        ' MY_PROCESS_DATA is read right after this call, so the value checked below is whatever
        ' the command left in that shared record.
        rev1 = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If (rev1 <> FT_ERRORS.FT_OK) Then
            ' A failed read ends at err with a message, and ProcessOutLow keeps its previous
            ' value.
            GoTo err
        End If
        ' The bounds are exclusive, so a reading equal to either limit is rejected. With Minimum 0
        ' and Maximum 20, a reading of 4 is taken, while 0 or 20 goes to the message branch. This
        ' keeps the assignment below inside the control's range.
        If ((MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutLow.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutLow.Minimum)) Then
            ' Setting Value raises ProcessOutLow_ValueChanged_1 when the value actually changes.
            ' When loading is False, that handler stores the number in float_data(38) and rewrites
            ' the editor.
            ProcessOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)

        Else
            ' An out-of-range reading is not treated as an error. Timer1 and the cursor are
            ' restored by the normal path below, and the "not taken" message is not shown.
            MessageBox.Show("value outside signal range!")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


' Reached both by the explicit GoTo on a non-OK result and by any runtime error trapped by On
' Error. ProcessOutLow is not touched on this path.
err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        MessageBox.Show("Calibration value not taken!")

    End Sub

    ''' <summary>
    ''' Same read-check-assign sequence as cmdCal4mA_Click, except the accepted reading becomes the
    ''' high output point through ProcessOutHigh. ProcessOutHigh's ValueChanged handler then stores
    ''' it in float_data(39).
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo err
        Dim rev1 As FT_ERRORS
        rev1 = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If (rev1 <> FT_ERRORS.FT_OK) Then
            ' A failed read ends at err with a message, and ProcessOutHigh keeps its old value.
            GoTo err
        End If
        ' Again a strict range test. For limits 0 and 20, a reading of 19.9 is accepted and
        ' exactly 20 is refused with "Value outside signal range!".
        If ((MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutHigh.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutHigh.Minimum)) Then
            ProcessOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)

        Else
            MessageBox.Show("Value outside signal range!")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

err:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        MessageBox.Show("Calibration value not taken!")

    End Sub
    ''' <summary>
    ''' Empties the live readout fields for both channels and for the function and output values.
    ''' Only their Text changes; VALNOTRA1600F_DATA is left as it is.
    ''' </summary>
    Private Sub clear_process_data()
        Frequency_A.Text = ""
        rate_A.Text = ""
        total_A.Text = ""
        Frequency_B.Text = ""
        rate_B.Text = ""
        total_B.Text = ""
        RateFunction_Data.Text = ""
        TotalFunction_Data.Text = ""
        TotalFunctionData.Text = ""
        OutSignal.Text = ""

    End Sub

#End Region

#Region "Update Buttons"
    ''' <summary>
    ''' Set_Update and clr_update only toggle ToolStripWarning's visibility. Many handlers below set
    ''' that same property directly instead of calling them.
    ''' </summary>
    Private Sub Set_Update()
        ToolStripWarning.Visible = True
    End Sub
    Private Sub clr_update()
        ToolStripWarning.Visible = False
    End Sub


    ''' <summary>
    ''' Starts recording: it resets EventCount, calls start_scan, enables Timerscan and swaps
    ''' ButtonScreen for ButtonHalt. Unlike ButtonScreen_Click_1, it leaves Timerscan.Interval and
    ''' Timer4 as they are and does not check whether Timerscan ended up enabled.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    ''' Stops recording by disabling Timerscan and hiding the monitor panel and ButtonHalt.
    ''' ButtonScreen is also left hidden, with its text set to "START".
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        ButtonScreen.Text = "START"
    End Sub

    ''' <summary>
    ''' Timer intervals are in milliseconds, so ScanRate counts minutes: a value of 2 gives 2 *
    ''' 60000 = 120000 ms. The Decimal product is converted to Integer on assignment, and a Windows
    ''' Forms Timer rejects intervals below 1, so ScanRate must stay above zero.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timerscan.Interval = (ScanRate.Value * 60000D)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the help PDF stored under the machine-wide application data folder.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim filepath As String
        Dim sfolder As New specialfolder
        Dim pdfPath As String
        filepath = "\" + "Help"
        ' The path is the COMMON_APPDATA folder, then Supplier_Name, then USB Speed Link
        ' Data\USB_Link, then the \Help part held in filepath, then the PDF file name.
        pdfPath = sfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data\USB_Link" + filepath + "\VALNOTRA1600F Advanced frequency.pdf"
        ' Process.Start hands the path to the program the shell associates with PDF files. The
        ' file must exist, or the call raises an exception.
        System.Diagnostics.Process.Start(pdfPath)
    End Sub

    Private Sub SampleTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The loading guard keeps values pushed into the controls while the form is filled from
        ' raising the warning or rewriting VALNOTRA1600F_DATA.
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Stores the RateUnits_A text, passed through CleanString, in rate_units, then shows the
    ''' warning through Set_Update. The editor is not rewritten here.
    ''' </summary>
    Private Sub ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            VALNOTRA1600F_DATA.rate_units = CleanString(RateUnits_A.Text)

            Set_Update()
        End If
    End Sub


    ''' <summary>
    ''' byte_data(7) holds channel A's signal type as the raw list index. Channel B keeps its signal
    ''' type ten slots later, at byte_data(17).
    ''' </summary>
    Private Sub SignalIn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalType_A.SelectedIndexChanged
        If loading = False Then
            VALNOTRA1600F_DATA.byte_data(7) = SignalType_A.SelectedIndex
            ToolStripWarning.Visible = True

            ' The editor is rewritten only after the slot is updated, so it reflects the new
            ' index.
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub Excitation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excitation_A.SelectedIndexChanged
        If loading = False Then

            ' byte_data(8) receives the excitation list index directly, so the item order in
            ' Excitation_A must match the codes the record uses.
            VALNOTRA1600F_DATA.byte_data(8) = Excitation_A.SelectedIndex
            ToolStripWarning.Visible = True

            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the tag after CleanString and calls Set_Update. TagNumber_TextChanged_1 instead
    ''' stores the raw text and also rewrites the editor.
    ''' </summary>
    Private Sub TagNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            VALNOTRA1600F_DATA.tag_number = CleanString(TagNumber.Text)

            Set_Update()
        End If
    End Sub
    ''' <summary>
    ''' Only shows the warning. The count direction itself is written to byte_data(13) by
    ''' CountUp_A_CheckedChanged and CountDown_A_CheckedChanged.
    ''' </summary>
    Private Sub CountUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub
    Private Sub CountDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then

            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the cleaned totalUnits text in total_units and shows the warning, without rewriting
    ''' the editor.
    ''' </summary>
    Private Sub FlowUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            VALNOTRA1600F_DATA.total_units = CleanString(totalUnits.Text)
            Set_Update()
        End If

    End Sub
    'END Setup
#End Region


    ''' <summary>
    ''' Only shows the warning. Channel A's process range reaches float_data through
    ''' ProcessLow_A_ValueChanged and ProcessHigh_A_ValueChanged_1.
    ''' </summary>
    Private Sub ProcessLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If loading = False Then


            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub CutLow_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then

            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub CutHigh_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub ProcessHigh_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then


            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TimeBase_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True

        End If
    End Sub
    Private Sub Factor_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub


    Private Sub totalstart_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub TotalReset_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub excitation_b_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then
            ToolStripWarning.Visible = True

        End If

    End Sub
    Private Sub SignalType_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub sampletime_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then


            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub RateUnits_b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If loading = False Then

            ToolStripWarning.Visible = True
        End If

    End Sub


    Private Sub cutlow_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If loading = False Then

            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub ProcessLow_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessLow_B.ValueChanged
        If loading = False Then

            ' Channel B range values are stored here and the editor is rewritten, as in the
            ' channel A handlers.
            VALNOTRA1600F_DATA.float_data(21) = ProcessLow_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' float_data(17) is channel B's signal-in high, sixteen slots after channel A's float_data(1).
    ''' The same offset of 16 holds for every channel A/B float pair in this file.
    ''' </summary>
    Private Sub SignalInHigh_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalInHigh_B.ValueChanged
        If loading = False Then

            VALNOTRA1600F_DATA.float_data(17) = SignalInHigh_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' float_data(22) is channel B's process high, the counterpart of channel A's float_data(6).
    ''' </summary>
    Private Sub ProcessHigh_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessHigh_B.ValueChanged
        If loading = False Then
            VALNOTRA1600F_DATA.float_data(22) = ProcessHigh_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub TotalUnits_B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then

            ToolStripWarning.Visible = True
        End If

    End Sub
    Private Sub TimeBase_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then


            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Factor_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then


            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Divisor_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub CountDown_B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then


            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub CountUp_B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            ToolStripWarning.Visible = True
        End If
    End Sub


    Private Sub TotalStart_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then

            ToolStripWarning.Visible = True
        End If
    End Sub


    Private Sub totalreset_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If loading = False Then


            ToolStripWarning.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Unlike the other edit handlers, the store and the editor rewrite run before the loading
    ''' check. They therefore also run while the form is being filled, and only the warning is
    ''' gated.
    ''' </summary>
    Private Sub RateUnits_A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RateUnits_A.TextChanged

        VALNOTRA1600F_DATA.rate_units = RateUnits_A.Text
        write_VALNOTRA1600F_config_to_editor()

        If loading = False Then
            ToolStripWarning.Visible = True

            ToolStripWarning.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' total_units gets the raw text here, while FlowUnits_TextChanged stores the CleanString
    ''' version of the same box.
    ''' </summary>
    Private Sub totalUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalUnits.TextChanged
        If loading = False Then
            VALNOTRA1600F_DATA.total_units = totalUnits.Text
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Sends Command_RESET_TOTAL_ADDRESS_MODE with code 1. The sibling handlers send 2 for
    ''' ResetTotalB, 4 for ResetFunction and 7 for ResetAllTotals; 7 is the sum 1 + 2 + 4.
    ''' </summary>
    Private Sub ResetTotalA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTotalA.Click
        ' On Error is set before Timer1 is touched, so a failure in any of the steps below reaches
        ' err.
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Rev As FT_ERRORS
        Dim da As Decimal = 1
        Rev = Command_RESET_TOTAL_ADDRESS_MODE(dserial, da, 1)
        ' A non-OK result only shows a message. The normal path still re-enables Timer1 and
        ' restores the cursor afterwards.
        If (Rev <> FT_ERRORS.FT_OK) Then
            MsgBox("Reset  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' After the message and the restore, Resume Next continues at the statement after the one that
' failed. The rest of the normal path therefore still runs and ends at Exit Sub, setting Timer1
' and the cursor a second time.
err:

        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same pattern as ResetTotalA_Click, sending code 2.
    ''' </summary>
    Private Sub ResetTotalB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTotalB.Click
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Rev As FT_ERRORS
        Dim da As Decimal = 2
        Rev = Command_RESET_TOTAL_ADDRESS_MODE(dserial, da, 1)
        If (Rev <> FT_ERRORS.FT_OK) Then
            MsgBox("Reste  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:

        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same pattern as ResetTotalA_Click, sending code 4.
    ''' </summary>
    Private Sub ResetFunction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Rev As FT_ERRORS
        Dim da As Decimal = 4
        Rev = Command_RESET_TOTAL_ADDRESS_MODE(dserial, da, 1)
        If (Rev <> FT_ERRORS.FT_OK) Then
            MsgBox("Reste  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:

        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same pattern as ResetTotalA_Click, sending code 7.
    ''' </summary>
    Private Sub ResetAllTotals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAllTotals.Click
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Rev As FT_ERRORS
        Dim da As Decimal = 7
        Rev = Command_RESET_TOTAL_ADDRESS_MODE(dserial, da, 1)
        If (Rev <> FT_ERRORS.FT_OK) Then
            MsgBox("Reste  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:

        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Sends code 1 exactly as ResetTotalA_Click does, with the same error path.
    ''' </summary>
    Private Sub ResetTotalA_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Rev As FT_ERRORS
        Dim da As Decimal = 1
        Rev = Command_RESET_TOTAL_ADDRESS_MODE(dserial, da, 1)
        If (Rev <> FT_ERRORS.FT_OK) Then
            MsgBox("Reset  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:

        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Starts recording. Timer4 is switched on first, Timerscan.Interval is refreshed from
    ''' ScanRate, and then start_scan runs. If Timerscan is still disabled after start_scan, Timer4
    ''' is switched off again and the monitor panel and Halt button stay hidden.
    ''' </summary>
    Private Sub ButtonScreen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        EventCount = 0
        ' The interval is refreshed before start_scan runs; for example, ScanRate 5 gives 300000
        ' ms.
        Timerscan.Interval = (ScanRate.Value * 60000D)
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
    Private Sub ScanRate_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = (ScanRate.Value * 60000D)
    End Sub
    ''' <summary>
    ''' Stops both Timer4 and Timerscan, puts the record8 image back on ToolStripButtonScan and
    ''' clears ButtonScreen's text. Both ButtonScreen and ButtonHalt end up hidden.
    ''' </summary>
    Private Sub ButtonHalt_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        ButtonScreen.Text = ""
    End Sub
    ''' <summary>
    ''' Same pattern as ResetTotalB_Click, sending code 2.
    ''' </summary>
    Private Sub ResetTotalB_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Rev As FT_ERRORS
        Dim da As Decimal = 2
        Rev = Command_RESET_TOTAL_ADDRESS_MODE(dserial, da, 1)
        If (Rev <> FT_ERRORS.FT_OK) Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:

        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Same pattern as ResetAllTotals_Click, sending code 7.
    ''' </summary>
    Private Sub ResetAllTotals_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim Rev As FT_ERRORS
        Dim da As Decimal = 7
        Rev = Command_RESET_TOTAL_ADDRESS_MODE(dserial, da, 1)
        If (Rev <> FT_ERRORS.FT_OK) Then
            MsgBox("Reset  did not work due to communication error")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
err:

        MsgBox("Exit Reset ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' byte_data(34) takes the output source list index unchanged.
    ''' </summary>
    Private Sub OutputSource_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputSource.SelectedIndexChanged
        If loading = False Then
            VALNOTRA1600F_DATA.byte_data(34) = OutputSource.SelectedIndex
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' float_data(5) is channel A's process low; channel B's counterpart is float_data(21).
    ''' </summary>
    Private Sub ProcessLow_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessLow_A.ValueChanged

        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(5) = ProcessLow_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub ProcessHigh_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessHigh_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(6) = ProcessHigh_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' float_data(7) and float_data(8) hold channel A's total start and total reset values; channel
    ''' B uses slots 23 and 24.
    ''' </summary>
    Private Sub totalstart_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalstart_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(7) = totalstart_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TotalReset_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalReset_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(8) = TotalReset_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TotalStart_B_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalStart_B.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(23) = TotalStart_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub totalreset_B_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalreset_B.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(24) = totalreset_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' TimeBase_A's index is not stored as is; it is turned into a multiplier in float_data(12).
    ''' Choosing index 1, for example, stores 60.
    ''' </summary>
    Private Sub TimeBase_A_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeBase_A.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            If TimeBase_A.SelectedIndex = 0 Then
                VALNOTRA1600F_DATA.float_data(12) = 1
            ElseIf TimeBase_A.SelectedIndex = 1 Then
                VALNOTRA1600F_DATA.float_data(12) = 60

            Else
                ' Any index other than 0 or 1 lands here, including -1 when the selection is
                ' cleared, so 3600 is stored in that case too.
                VALNOTRA1600F_DATA.float_data(12) = 3600
            End If

            write_VALNOTRA1600F_config_to_editor()
        End If
    End Sub

    ''' <summary>
    ''' byte_data(13) is shared with CountUp_A_CheckedChanged, which writes 0 where this handler
    ''' writes 1.
    ''' </summary>
    Private Sub CountDown_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountDown_A.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(13) = 1
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' byte_data(23) is channel B's count direction, ten slots after channel A's byte_data(13).
    ''' This handler writes 0, as CountUp_A does for channel A.
    ''' </summary>
    Private Sub CountUp_B_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountUp_B.CheckedChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(23) = 0
            write_VALNOTRA1600F_config_to_editor()
        End If
    End Sub

    Private Sub CountUp_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountUp_A.CheckedChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(13) = 0
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' float_data(11) holds Factor_A, and the slot before it, float_data(10), holds Divisor_A.
    ''' </summary>
    Private Sub Factor_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Factor_A.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(11) = Factor_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Divisor_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Divisor_A.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(10) = Divisor_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' float_data(0) and float_data(1) hold channel A's signal-in low and high; channel B's are at
    ''' 16 and 17.
    ''' </summary>
    Private Sub SignalInLow_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalInLow_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(0) = SignalInLow_A.Value
            write_VALNOTRA1600F_config_to_editor()
        End If
    End Sub

    Private Sub SignalInHigh_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalInHigh_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(1) = SignalInHigh_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub SignalInLow_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalInLow_B.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(16) = SignalInLow_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' byte_data(9) holds channel A's sample time index; channel B uses byte_data(19).
    ''' </summary>
    Private Sub SampleTime_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SampleTime_A.SelectedIndexChanged
        If loading = False Then
            VALNOTRA1600F_DATA.byte_data(9) = SampleTime_A.SelectedIndex
            ToolStripWarning.Visible = True
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' float_data(2) and float_data(3) hold channel A's cut low and high; channel B uses 18 and 19.
    ''' </summary>
    Private Sub CutLow_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutLow_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(2) = CutLow_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub CutHigh_A_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutHigh_A.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(3) = CutHigh_A.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub
    Private Sub SignalType_B_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalType_B.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(17) = SignalType_B.SelectedIndex
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub sampletime_B_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sampletime_B.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(19) = sampletime_B.SelectedIndex
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub cutlow_B_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cutlow_B.ValueChanged
        If loading = False Then

            VALNOTRA1600F_DATA.float_data(18) = cutlow_B.Value
            ToolStripWarning.Visible = True
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub CutHigh_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutHigh_B.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(19) = CutHigh_B.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Function settings sit after both channels' slots: the rate function is in byte_data(27), the
    ''' total function in 28 and the relay source in 29.
    ''' </summary>
    Private Sub RateFunction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RateFunction.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(27) = RateFunction.SelectedIndex
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TotalFunction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalFunction.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(28) = TotalFunction.SelectedIndex
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub RelaySource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelaySource.SelectedIndexChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.byte_data(29) = RelaySource.SelectedIndex
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The relay setpoint goes to float_data(32) as the control's value.
    ''' </summary>
    Private Sub RelaySetpoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelaySetpoint.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(32) = RelaySetpoint.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Also runs when a calibration handler assigns ProcessOutLow.Value, so a taken calibration
    ''' point lands in float_data(38) just like a typed value.
    ''' </summary>
    Private Sub ProcessOutLow_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutLow.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub ProcessOutHigh_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOutHigh.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Value
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the raw TagNumber text, without CleanString, and then rewrites the editor.
    ''' </summary>
    Private Sub TagNumber_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagNumber.TextChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.tag_number = TagNumber.Text
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' float_data(40) follows the output calibration slots 38 and 39.
    ''' </summary>
    Private Sub SignalOutLow_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalOutLow.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value
            write_VALNOTRA1600F_config_to_editor()
        End If
    End Sub
End Class
