' Edits, reads, writes and calibrates a device configuration from a Windows form, talking to the
' device through Command_ routines over the connection held in dserial. Editor controls are copied
' into the shared hart_float and hart_int arrays and the HART_PROFILE_CONFIG, HART_TC_CONFIG and
' HART_RTD_CONFIG blocks by editor_to_config; the Write button sends those blocks, and the Read
' button fetches them and fills the editor back through config_to_editor. A calibration panel
' triggers input self-calibration points and a two-step output calibration, where a preset is sent
' first and a measured current is written second. Each device exchange turns Timer1 off first and
' back on afterwards, so the timer never runs during a command sequence. Help items open PDF
' guides from the common application data folder.
Imports DotNetUpdater
Imports Microsoft.VisualBasic.FileIO
Imports SysaRex.XML_file_Handler
Imports System.Data.OleDb

Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current editor to XML. EndEdit and clearing ActiveControl take focus off the grid
    ''' and the focused control, so their pending values are committed before editor_to_config reads
    ''' them. Save_Hart_Xml then receives the refreshed arrays and the model name.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        Dim MyCol As Color
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing

        editor_to_config()

        Save_Hart_Xml(True, VALNOTRA210X_MODEL)
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Refreshes the shared configuration arrays from the editor when the channel grid loses focus,
    ''' so later reads of hart_float and HART_PROFILE_CONFIG see the grid's values.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)


        editor_to_config()

    End Sub

    ''' <summary>
    ''' Copies the editor into the configuration arrays when the low output control gets focus, so
    ''' the stored values are current before the user edits it.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        editor_to_config()


    End Sub

    ''' <summary>
    ''' Same as the low-output handler: copies the editor into the configuration arrays when the
    ''' high output control gets focus.
    ''' </summary>
    Private Sub UpDownOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        editor_to_config()

    End Sub


    ''' <summary>
    ''' Takes the live process value as the upper PV range. ReadLiveData_Click refreshes
    ''' MY_PROCESS_DATA, and element 2 is copied into PVHigh only if it lies strictly between the
    ''' control's Minimum and Maximum. For example, with a range of 0 to 100, a reading of 100 is
    ''' refused and the message is shown.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ftstatus As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Any run-time error jumps to Err_handler, which restores the timer and cursor without
        ' showing a message.
        On Error GoTo Err_handler

        ReadLiveData_Click(1, Nothing)

        If ftstatus <> FT_ERRORS.FT_OK Then GoTo Err_handler

        ' Both bounds are exclusive, so a reading equal to Minimum or Maximum counts as out of
        ' range.
        If MY_PROCESS_DATA.PROCESS_DATA(2) < PVHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > PVHigh.Minimum Then

            PVHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)

        Else

            MessageBox.Show("value outside process range!")

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_handler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Takes the live process value as the lower PV range, with the same strict bounds test against
    ''' PVLow.Minimum and PVLow.Maximum as the upper-range handler.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ftstatus As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo Err_handler

        ReadLiveData_Click(1, Nothing)

        If ftstatus <> FT_ERRORS.FT_OK Then GoTo Err_handler

        If MY_PROCESS_DATA.PROCESS_DATA(2) < PVLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > PVLow.Minimum Then

            PVLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)

        Else

            MessageBox.Show("value outside process range!")

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

Err_handler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Blanks every live readout, so stale values are not shown while a read, write or reset is in
    ''' progress.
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


    ''' <summary>
    ''' Opens a help PDF. The path is built from the common application data folder plus
    ''' Supplier_Name and a fixed subfolder, and Process.Start opens it with the program the system
    ''' associates with PDFs.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim filepath As String
        Dim folder As New specialfolder
        filepath = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T_Help.pdf"

        Process.Start(filepath)

    End Sub
    ''' <summary>
    ''' Same path scheme as the other help items, opening the editor guide PDF.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click

        Dim filepath As String
        Dim folder As New specialfolder
        filepath = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA310MKII_Help.pdf"

        Process.Start(filepath)

    End Sub
    ''' <summary>
    ''' Same path scheme, opening the user guide PDF.
    ''' </summary>
    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim filepath As String
        Dim folder As New specialfolder
        filepath = folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T User Guide.pdf"

        Process.Start(filepath)

    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The three wiring handlers share one mapping: 3-wire gives 0, 2-wire gives 2, and anything
    ''' else (4-wire) gives 1, the same codes editor_to_config uses. The mapping reads the group's
    ''' state rather than the sender, so each handler gives the same result. The loading flag stops
    ''' pushes while the form sets the buttons itself.
    ''' </summary>
    Private Sub RadioButton3Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3Wire.CheckedChanged

        If Not loading Then

            If RadioButton3Wire.Checked Then
                hart_int(1) = 0

            ElseIf RadioButton2Wire.Checked Then
                hart_int(1) = 2
            Else
                hart_int(1) = 1
            End If

            update_hart_data()

        End If

    End Sub

    ''' <summary>
    ''' Same wiring mapping as the 3-wire handler, so checking 4-wire stores code 1 and pushes it
    ''' with update_hart_data.
    ''' </summary>
    Private Sub RadioButton4Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4Wire.CheckedChanged

        If Not loading Then

            If RadioButton3Wire.Checked Then
                hart_int(1) = 0

            ElseIf RadioButton2Wire.Checked Then
                hart_int(1) = 2
            Else
                hart_int(1) = 1
            End If

            update_hart_data()

        End If

    End Sub

    Private Sub lblSensorLeads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows the calibration panel. ExitCal_Click hides it again.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click

        PanelCal.Visible = True
    End Sub

    ''' <summary>
    ''' First step of the low-point output calibration. It clears the sample box and sends the raw
    ''' preset value, unchanged, as a Single. Only on success does it reveal ButtonCal4_0mA_1, where
    ''' the measured current is then entered and written.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click

        Dim RAW_value As Single
        Dim ftstatus As FT_ERRORS


        On Error GoTo ErrHandler

        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        RAW_value = 10960
        ftstatus = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, RAW_value, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox("preset 4.0 mA  did not work due to communication error")

        Else
            ButtonCal4_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' Resume Next returns to the statement after the one that failed, so after the message the rest of
' the sub still runs, including the ftstatus check and the timer restore.
ErrHandler:
        MsgBox("Exit Cal ")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' First step of the high-point output calibration: sends the raw preset and, on success,
    ''' reveals ButtonCal20_0mA_1 for the measured value.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click

        Dim RAW_value As Single
        Dim ftstatus As FT_ERRORS


        On Error GoTo ErrHandler

        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        RAW_value = 54814
        ftstatus = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, RAW_value, 1)

        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox("preset  did not work due to communication error")

        Else
            ButtonCal20_0mA_1.Visible = True


        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox("Exit Cal ")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    ''' <summary>
    ''' Reads the stored calibration and shows it. Input points in_cal(0) to (9) go to the four
    ''' resistance boxes and then the millivolt boxes for sensors A and B, and out_cal(0) and (1) go
    ''' to the two output boxes. Every value is shown with three decimals, e.g. 49.98761 becomes
    ''' "49.988".
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ftstatus = Command_READ_HART_CAL(dserial, CALIB, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox("Error reading calibration")

        Else

            textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
            textCal500R.Text = Format(HART_CAL.in_cal(1), "###0.000")
            textCal2000R.Text = Format(HART_CAL.in_cal(2), "###0.000")
            textCal10000R.Text = Format(HART_CAL.in_cal(3), "###0.000")
            txtCal0m_A.Text = Format(HART_CAL.in_cal(4), "##0.000")
            textCal200mV_A.Text = Format(HART_CAL.in_cal(5), "###0.000")
            TxtCal1000mV_A.Text = Format(HART_CAL.in_cal(6), "##0.000")
            txtcal_0mV_B.Text = Format(HART_CAL.in_cal(7), "##0.000")
            txtCal_200mV_B.Text = Format(HART_CAL.in_cal(8), "###0.000")
            TxtCal1000mV_B.Text = Format(HART_CAL.in_cal(9), "##0.000")
            TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")

            ' Format gives a string such as "1.000", which is compared numerically. A stored
            ' 1.0004 therefore still selects VALNOTRA210X. Any value other than 1 or 2 leaves both
            ' radio buttons and trueProduct unchanged.
            If Format(HART_CAL.out_cal(4), "##0.000") = 1 Then
                RadVALNOTRA210X.Checked = True
                RadVALNOTRA310X.Checked = False
                trueProduct = True
            ElseIf Format(HART_CAL.out_cal(4), "##0.000") = 2 Then
                RadVALNOTRA210X.Checked = False
                RadVALNOTRA310X.Checked = True
                trueProduct = False
            End If

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox("Error reading calibration")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next


    End Sub

    ''' <summary>
    ''' Restores factory settings. DefaultToEditor fills the arrays and the editor, the readouts are
    ''' cleared, editor_to_config reads the editor back, and ToolStripButtonWrite_Click sends
    ''' everything to the device. The write handler shows its own error message.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Dim ftstatus As Boolean


        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TextboxTag.Focus()

        Call DefaultToEditor()
        Me.Cursor = Cursors.WaitCursor

        ' The error handler is armed only after DefaultToEditor, which handles its own errors with
        ' Resume Next.
        On Error GoTo Err_handler

        clear_process_data()

        Me.Cursor = Cursors.WaitCursor

        editor_to_config()
        If ftstatus = False Then

            ToolStripButtonWrite_Click(1, Nothing)

            If ftstatus Then

                GoTo Err_handler
            Else
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub

            End If
        Else

        End If

' Reached by the GoTo above or by any run-time error after the handler was armed; it reports the
' failure and restores the cursor and timer.
Err_handler:
        MsgBox("error loading data")

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches the calibration panel to resistance points.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalResistance.Click

        ' Resistance mode shows the four resistance point buttons and hides the 0mV, 200mV
        ' and 1000mV buttons.
        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False

        ' Checking a radio button that is already checked raises no CheckedChanged, so the 4-wire
        ' code 1 is also set and pushed explicitly. During loading only the buttons change.
        If Not loading Then
            RadioButton4Wire.Checked = True
            hart_int(1) = 1
            update_hart_data()
        End If
        MessageBox.Show("Please ensure " & VALNOTRA210X_MODEL & " is wired with a 4 wire RTD")
    End Sub

    ''' <summary>
    ''' Switches the calibration panel to millivolt points, showing the 0, 200 and 1000 mV buttons
    ''' and hiding the resistance ones.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click

        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        ButtonCal1000mV.Visible = True

    End Sub

    ''' <summary>
    ''' Self-calibrates input point 0. The input-point handlers use indices 0 to 5 for 50R, 500R,
    ''' 2000R, 10000R, 0mV and 200mV. A successful point hides its button so it is done once per
    ''' mode selection, a failed one stays visible for a retry, and the live readout is refreshed
    ''' either way.
    ''' </summary>
    Private Sub ButtonCal50R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal50R.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' A short pause before the command is sent.
        Sleep(100)
        ftstatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox(" Cal 50R did not work due to communication error")
            ButtonCal50R.Visible = True

        Else
            ButtonCal50R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox(" Cal 50R did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibrates input point 1, following the same pattern as the 50R handler.
    ''' </summary>
    Private Sub ButtonCal500R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal500R.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ftstatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else
            ButtonCal500R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox(" Cal 500R did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibrates input point 2, following the same pattern as the 50R handler.
    ''' </summary>
    Private Sub ButtonCal2000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal2000R.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ftstatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True
        Else
            ButtonCal2000R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox(" Cal 2000R  did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibrates input point 3, following the same pattern as the 50R handler.
    ''' </summary>
    Private Sub ButtonCal10000R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10000R.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ftstatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True
        Else
            ButtonCal10000R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox(" Cal 10000R did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibrates input point 4, the first millivolt point, following the same pattern as the
    ''' 50R handler.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ftstatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True
        Else
            ButtonCal0mV.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox(" Cal 0mV did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Self-calibrates input point 5, following the same pattern as the 50R handler.
    ''' </summary>
    Private Sub ButtonCal200mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal200mV.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ftstatus = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox(" Cal 200mV did not work due to communication error")
            ButtonCal200mV.Visible = True
        Else
            ButtonCal200mV.Visible = False

        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox(" Cal 200mV did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' Second step of the low-point output calibration. It writes the current measured by the user
    ''' as calibration index 0, and afterwards hides both output buttons whatever the result, so a
    ''' new preset is needed before either point is written again.
    ''' </summary>
    Private Sub ButtonCal4_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4_0mA_1.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The text is converted to a number for each comparison, and the accepted range is 3.7 to
        ' 4.6 inclusive. For example, "4.02" is written, while "4.7" or "3.65" is refused before
        ' anything is sent.
        If txtCalSample_1.Text < 3.7 Or txtCalSample_1.Text > 4.6 Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ftstatus = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 0, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox("cal 4.0 mA did not work")

        End If
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample_1.Text = ""
        Exit Sub

ErrHandler:
        MsgBox("Exit Cal ")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Second step of the high-point output calibration: the measured current is written as
    ''' calibration index 4, and then both output buttons are hidden.
    ''' </summary>
    Private Sub ButtonCal20_0mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal20_0mA_1.Click

        Dim ftstatus As FT_ERRORS

        On Error GoTo ErrHandler

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Accepted range is 19.1 to 21 inclusive. For example, "20.03" passes and "21.2" is
        ' refused.
        If txtCalSample_1.Text < 19.1 Or txtCalSample_1.Text > 21 Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ftstatus = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, 4, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then

            MsgBox("cal 20.0 mA did not work")

        End If
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

ErrHandler:
        MsgBox("Exit Cal ")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same wiring mapping as the other two handlers, so checking 2-wire stores code 2.
    ''' </summary>
    Private Sub RadioButton2Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2Wire.CheckedChanged

        If Not loading Then

            If RadioButton3Wire.Checked Then
                hart_int(1) = 0

            ElseIf RadioButton2Wire.Checked Then
                hart_int(1) = 2
            Else
                hart_int(1) = 1
            End If

            update_hart_data()

        End If

    End Sub


    ''' <summary>
    ''' Copies every editor control into the shared arrays that the write and save paths send.
    ''' hart_float slots are: 0 filter, 1 setpoint, 2 and 12 sensor offsets, 3 and 4 sensor fail
    ''' values, 5 fixed cold junction, 6 and 7 loop current limits, 8 preset output, 9 fixed, 10 and
    ''' 11 PV range. hart_int holds the on/off and selection codes, and HART_PROFILE_CONFIG takes
    ''' the units, segment count and grid points.
    ''' </summary>
    Private Sub editor_to_config()


        Dim start_point As Byte
        Dim temp_bytes1(3) As Byte
        Dim range_high As Decimal
        Dim range_low As Decimal
        Dim endpoint As Integer
        Dim index As Integer

        temp_bytes1(0) = &H0
        temp_bytes1(1) = &H0
        temp_bytes1(2) = &H0
        temp_bytes1(3) = &H0

        ' PadRight fills a short tag with spaces to eight characters, e.g. "TT1" becomes "TT1"
        ' followed by five spaces; a longer tag is not shortened.
        message_data.tag = TextboxTag.Text.PadRight(8)

        ' The filter value is rounded to a whole number through Format, e.g. 2.6 is stored as 3.
        hart_float(0) = Format(filter.Value, "#0")
        hart_float(1) = Setpoint.Value
        hart_float(2) = SensorOffset.Value
        hart_float(12) = SensorOffset_2.Value

        hart_float(5) = FixedCJ_value.Value

        hart_float(6) = MinLoopCurrent.Value

        hart_float(7) = MaxLoopCurrent.Value
        hart_float(8) = PresetOutputValue.Value
        ' Slot 9 is always 23, whatever the editor shows, matching DefaultToEditor.
        hart_float(9) = 23
        hart_float(10) = PVLow.Value
        hart_float(11) = PVHigh.Value

        If PresetOutputcheckBox.Checked = False Then
            hart_int(0) = 0
        Else
            hart_int(0) = 1
        End If


        ' Same wiring codes as the radio handlers: 2-wire 2, 4-wire 1, otherwise 0.
        If RadioButton2Wire.Checked = True Then
            hart_int(1) = 2
        ElseIf RadioButton4Wire.Checked = True Then
            hart_int(1) = 1
        Else
            hart_int(1) = 0
        End If

        hart_float(3) = SensorA_Fail.Value
        hart_float(4) = SensorB_fail.Value


        If PresetInput.Checked = False Then
            hart_int(2) = 0
        Else
            hart_int(2) = 1
        End If


        ' Automatic cold junction gives 0; any other choice gives 1.
        If RadioButtonCJAuto.Checked = True Then
            hart_int(4) = 0
        Else
            hart_int(4) = 1
        End If

        ' Repeats the preset-output code set above and also swaps the panels: with a preset output
        ' the loop range panel is hidden and the preset value is shown, and the reverse without
        ' one.
        If PresetOutputcheckBox.Checked = True Then

            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True

            hart_int(0) = 1

        Else

            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
            hart_int(0) = 0

        End If

        ' SelectedIndex is stored as it is and is -1 when nothing is selected.
        hart_int(5) = CboSelectSensor.SelectedIndex

        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex

        If CheckBoxNamur43.Checked = True Then
            hart_int(10) = 1
        Else
            hart_int(10) = 0
        End If

        HART_PROFILE_CONFIG.config_input_byte(HART_PROFILE.E_PROFILE_SEGMENTS) = CType(segments.Value, Int32)

        ' Poll address 0 sets bit 2 of deviceMask and shows the loop output panel. Any other
        ' address clears that bit by And with &HFB, e.g. a mask of &H0F becomes &H0B, and hides
        ' the panel.
        If poll_address = 0 Then
            deviceMask = deviceMask Or (&H1 << 2)
            hart_int(12) = 0

            Panel_Loop_output.Visible = True
        Else
            deviceMask = deviceMask And ((&H1 << 2) Xor &HFF)

            hart_int(12) = 1
            Panel_Loop_output.Visible = False
        End If

        ' All 48 profile values are zeroed first, so points from an earlier, longer profile do not
        ' remain after the segment count is lowered.
        For index = 0 To 47
            HART_PROFILE_CONFIG.fp(index) = 0
        Next

        start_point = 0

        ' Each segment takes one grid row: cell 0 goes to fp(2i) and cell 1 to fp(2i+1). For
        ' example, 3 segments fill fp(0) to fp(5). A count of 0 runs no pass, and the grid needs
        ' at least as many rows as segments.
        For index = 0 To (HART_PROFILE_CONFIG.config_input_byte(HART_PROFILE.E_PROFILE_SEGMENTS) - 1) Step 1

            range_high = CType(DataGridChannel.Rows(index).Cells(0).Value, Decimal)
            range_low = CType(DataGridChannel.Rows(index).Cells(1).Value, Decimal)
            HART_PROFILE_CONFIG.fp(start_point) = range_high
            HART_PROFILE_CONFIG.fp(start_point + 1) = range_low
            start_point = CType(start_point + 2, Byte)
        Next

    End Sub

    ''' <summary>
    ''' Reads the whole setup in a fixed order; the first failing step stops the read.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        ' The timer stays off for the whole sequence, so periodic polling never interleaves with
        ' the reads.
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo READ_ERROR
        clear_process_data()
        reset_form()
        Me.Refresh()
        Command_READ_HART_DEVICE(dserial, message_data, 1)
        ' Each step is checked through ftStatus rather than a return value, so a failure at any
        ' step skips the rest, including config_to_editor.
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_INFO(dserial, message_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_TIME_DATE(dserial, time_data, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        ' The three sensor blocks use the addresses &H5500 for the profile, &H5400 for the
        ' thermocouple and &H5300 for the RTD, the same ones the write uses.
        Command_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_DATA(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        Command_READ_HART_HISTORY(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo READ_ERROR
        ' The editor is filled only after every block has arrived, and the live readout is then
        ' refreshed.
        config_to_editor()
        ReadLiveData_Click(1, Nothing)
        ' The Namur43 option is offered only from software revision 3 up, e.g. revision 2 hides
        ' it.
        CheckBoxNamur43.Visible = (hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3)
        Warning.Visible = False
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Exit Sub
' A failed read also stops ReadRefreshTimer and lets CheckTimerState settle the timers before the
' message is shown.
READ_ERROR:
        ReadRefreshTimer.Enabled = False
        CheckTimerState()
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the editor to the device, the same blocks and addresses as the read.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo WRITE_ERROR
        clear_process_data()
        ' Commits the cell being edited before editor_to_config copies the grid.
        DataGridChannel.EndEdit()
        editor_to_config()
        ' Order of the write: device identity, general data, profile, thermocouple and RTD blocks,
        ' and then serial number and final assembly number. The first failing command stops the
        ' rest.
        If Command_SET_HART_DEVICE(dserial, message_data, 1) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_SET_HART_DATA(dserial, 1) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_TC_CONFIG, 1, &H5400) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        If Command_WRITE_HART_SENSOR_DATA(dserial, HART_RTD_CONFIG, 1, &H5300) <> FT_ERRORS.FT_OK Then GoTo WRITE_ERROR
        SetSerialNumber_Click(1, Nothing)
        write_final_assembly_number()
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        ' Callers that write after a grid load set gridLoad to skip the message.
        If gridLoad = False Then MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub
' Warning stays visible after a failed write. A successful write or read hides it.
WRITE_ERROR:
        MsgBox("error loading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the default configuration into the editor: Type K and PT100 tables, a four-point
    ''' profile from -210 to 860 Deg C, damping and loop settings.
    ''' </summary>
    Sub DefaultToEditor()
        Dim sf As New specialfolder
        Dim folderstring As String
        ' A missing table file skips only the failing statement.
        On Error Resume Next
        ' Lower and upper trim points are set equal to their actual values, 4 and 20.
        loopCurrentTrimPoint.lowerActual = 4
        loopCurrentTrimPoint.lowerTrim = 4
        loopCurrentTrimPoint.upperActual = 20
        loopCurrentTrimPoint.upperTrim = 20
        loopCurrentTrim.m = 1
        loopCurrentTrim.n = 0
        ' Range limits for slots 0 to 2 are fixed here; slots 3 and 4 are filled from the tables
        ' below.
        input_units(3) = "Deg C"
        in_min(0) = 0
        in_min(1) = -0.1
        in_min(2) = -100
        in_min(3) = -1010
        in_max(0) = 10500
        in_max(1) = 100.1
        in_max(3) = 1010
        min_process(0) = 0
        min_process(1) = -0.1
        min_process(2) = -1010
        max_process(0) = 10500
        max_process(1) = 100.1
        max_process(2) = 1010
        Me.Cursor = Cursors.WaitCursor
        ' The linearisation tables are read from the Master_Lin folder under the supplier's common
        ' application data path.
        folderstring = sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\"
        get_hart_tc_xml(folderstring & "Type_K_C.xml")
        HART_TC_CONFIG.units = "Deg C"
        HART_TC_CONFIG.config_input_byte(0) = 1
        ' Slots 3 and 4 take their ranges from the tables just loaded.
        in_min(3) = HART_TC_CONFIG.config_input_float(0)
        in_max(3) = HART_TC_CONFIG.config_input_float(1)
        min_process(3) = HART_TC_CONFIG.config_input_float(2)
        max_process(3) = HART_TC_CONFIG.config_input_float(3)
        get_hart_rtd_xml(folderstring & "PT100_3851_C.xml")
        HART_RTD_CONFIG.units = "Deg C"
        HART_RTD_CONFIG.config_input_byte(0) = 1
        in_min(4) = HART_RTD_CONFIG.config_input_float(0)
        in_max(4) = HART_RTD_CONFIG.config_input_float(1)
        min_process(4) = HART_RTD_CONFIG.config_input_float(2)
        max_process(4) = HART_RTD_CONFIG.config_input_float(3)
        ' The default profile is four equal pairs, (-210,-210), (0,0), (100,100) and (860,860), so
        ' output equals input over -210 to 860. Entries 8 to 43 are zeroed.
        With HART_PROFILE_CONFIG
            .fp(0) = -210
            .fp(1) = -210
            .fp(2) = 0
            .fp(3) = 0
            .fp(4) = 100
            .fp(5) = 100
            .fp(6) = 860
            .fp(7) = 860
            For a As Integer = 8 To 43
                .fp(a) = 0
            Next
            .units = "Deg C"
            .config_input_float(0) = -210
            .config_input_float(1) = 860
            .config_input_float(2) = -210
            .config_input_float(3) = 860
            .config_input_byte(0) = 1
            .config_input_byte(1) = 0
            .config_input_byte(2) = 4
            .config_input_byte(3) = 0
        End With
        Me.Cursor = Cursors.Default
        ' Defaults in the slots editor_to_config uses: filter 0.2, setpoint and offsets 0, both
        ' sensor fail values 12000, fixed cold junction 20, loop limits 3.5 and 23, preset 12, and
        ' a PV range of 0 to 100.
        hart_float(0) = 0.2
        hart_float(1) = 0
        hart_float(2) = 0
        hart_float(3) = 12000
        hart_float(4) = 12000
        hart_float(5) = 20
        hart_float(6) = 3.5
        hart_float(7) = 23
        hart_float(8) = 12
        hart_float(9) = 23
        hart_float(10) = 0
        hart_float(11) = 100
        hart_float(12) = 0
        ' Code defaults: preset output off, 3-wire (0), preset input off, automatic cold junction,
        ' sensor index 4, and Namur43 on.
        hart_int(0) = 0
        hart_int(1) = 0
        hart_int(2) = 0
        hart_int(4) = 0
        hart_int(5) = 4
        hart_int(9) = 1
        hart_int(10) = 1
        PanelScaling.Visible = False
        PanelSegments.Visible = False
        DataGridChannel.Visible = False
        ' loading is raised while ScaleOff is checked, so handlers that test the flag skip their
        ' updates during the change.
        loading = True
        ScaleOff.Checked = True
        loading = False
        update_for_PV_signal_change()
        calculate_lin_profile()
        lblPV_Out_Range_Units.Text = "Deg C"
        Draw_X_Y_Grid_1()
        ' The profile is recalculated and the editor filled only when the calls above leave
        ' loading False.
        If loading = False Then
            calculate_lin_profile()
            config_to_editor()
        End If
    End Sub
End Class
