' Moves the device between the form's calibration screens and its HART configuration arrays, and
' opens the help PDFs. Each device action follows the same pattern: stop Timer1, show the wait
' cursor, issue one Command_HART_* call on dserial with address 1, check the FT_ERRORS result,
' then restore the timer and cursor. Output calibration takes two steps. A preset button drives
' the output and reveals a matching Cal button, and that button sends the current the user
' measured. editor_to_config copies editor controls into HART_FLOAT, HART_INT and
' HART_PROFILE_CONFIG, which later calls such as update_hart_data or the write button send.
Imports System.Math
Imports System.IO
Imports System.Runtime.InteropServices
Imports SysaRex.Logging
Imports SysaRex.Globals

Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads live data and copies process value PROCESS_DATA(2) into PVHigh as the top of the
    ''' range. The value must lie strictly between PVHigh's Minimum and Maximum, so a reading equal
    ''' to either limit is rejected with a message.
    ''' </summary>
    Private Sub cmdCal20mA_Click(sender As Object, e As EventArgs)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim status As FT_ERRORS
        On Error GoTo found_error

        ReadLiveData_Click(1, Nothing)
        If (status <> FT_ERRORS.FT_OK) Then

        Else
            If ((MY_PROCESS_DATA.PROCESS_DATA(2) < PVHigh.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > PVHigh.Minimum)) Then
                PVHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If
found_error:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Mirrors cmdCal20mA_Click for the low end of the range. It checks against PVLow's own Minimum
    ''' and Maximum before setting PVLow.Value.
    ''' </summary>
    Private Sub cmdCal4mA_Click(sender As Object, e As EventArgs)
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim status As FT_ERRORS
        On Error GoTo found_error
        ReadLiveData_Click(1, Nothing)
        If (status <> FT_ERRORS.FT_OK) Then

        Else
            If ((MY_PROCESS_DATA.PROCESS_DATA(2) < PVLow.Maximum) And (MY_PROCESS_DATA.PROCESS_DATA(2) > PVLow.Minimum)) Then
                PVLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else
                MessageBox.Show("value outside process range!")
            End If

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If
found_error:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Called by the factory reset before the editor is converted, so readouts from the previous
    ''' configuration are not left on screen.
    ''' </summary>
    Private Sub clear_process_data()
        ''''''''''''''''''''''''''''''''''''
        '   clear process values
        '
        SensorA.Text = ""
        SensorB.Text = ""
        ProfileIn.Text = ""

        ambient_value.Text = ""
        PV_value.Text = ""
        Percent_out_value.Text = ""
        mA_value.Text = ""
        lblLoopOff.Text = ""


    End Sub

    Private Sub ToolStripButtonHelp_Click(sender As Object, e As EventArgs)
        Dim path As String
        Dim sp As New specialfolder()
        ' The path is COMMON_APPDATA, then Customise.Supplier_Name, then a fixed help subfolder.
        ' Process.Start opens the PDF with whatever program the shell associates with the
        ' extension.
        path = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T_Help.pdf"
        System.Diagnostics.Process.Start(path)


    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim path As String
        Dim sp As New specialfolder()
        path = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA310MKII_Help.pdf"
        System.Diagnostics.Process.Start(path)

    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim path As String
        Dim sp As New specialfolder()
        path = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T User Guide.pdf"
        System.Diagnostics.Process.Start(path)
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    ''' <summary>
    ''' The three wiring handlers share one body. Each derives the code from whichever button is now
    ''' checked, not from sender: 3-wire gives 0, 2-wire gives 2, otherwise 1. A change of selection
    ''' fires CheckedChanged on both the old and new button, so the same code can be sent twice.
    ''' </summary>
    Private Sub RadioButton3Wire_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3Wire.CheckedChanged

        ' loading suppresses device writes while the form is being filled from stored values.
        If Not loading Then
            If RadioButton3Wire.Checked Then
                HART_INT(1) = &H0

            ElseIf RadioButton2Wire.Checked Then
                HART_INT(1) = &H2
            Else
                HART_INT(1) = &H1
            End If
            ' Sends the updated HART_INT table so the wiring choice takes effect on the device
            ' immediately.
            update_hart_data()
        End If

    End Sub

    Private Sub RadioButton4Wire_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4Wire.CheckedChanged

        If Not loading Then
            If RadioButton3Wire.Checked Then
                HART_INT(1) = &H0

            ElseIf RadioButton2Wire.Checked Then
                HART_INT(1) = &H2
            Else
                HART_INT(1) = &H1
            End If
            update_hart_data()
        End If

    End Sub

    Private Sub lblSensorLeads_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Showing PanelCal is all that is needed to enter calibration; ExitCal hides it again.
    ''' </summary>
    Private Sub Calibration_Click(sender As Object, e As EventArgs) Handles Calibration.Click
        PanelCal.Visible = True

    End Sub

    ''' <summary>
    ''' First step of low-end output calibration. It clears the sample box, drives the output to a
    ''' fixed preset, and reveals ButtonCal4_0mA_1 only when the command reports FT_OK, so the Cal
    ''' step cannot be reached after a failed preset.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(sender As Object, e As EventArgs) Handles ButtonPreset0_5mA_1.Click
        Dim ft As FT_ERRORS
        Dim preset As Single
        On Error GoTo found_error
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Passed unchanged as a Single to the preset command.
        preset = 10960
        ft = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, preset, 1)

        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
            ButtonCal4_0mA_1.Visible = True
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' Resume Next continues at the statement after the one that failed. The timer and cursor lines
' after it therefore run again, and execution reaches Exit Sub.
found_error:

        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' High-end counterpart of the preset above. It uses its own preset value and reveals
    ''' ButtonCal20_0mA_1 on success.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(sender As Object, e As EventArgs) Handles ButtonPreset19_5mA_1.Click
        Dim ft As FT_ERRORS
        Dim preset As Single

        On Error GoTo found_error
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        preset = &HD61E
        ft = Command_HART_PRESET_ADDRESS_OUTPUT(dserial, preset, 1)

        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal20_0mA_1.Visible = True
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

found_error:

        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Reads the calibration block, then displays HART_CAL.in_cal(0..9) in the input fields and
    ''' out_cal(0..1) in the output fields. Nothing is written back, and on a failed read the fields
    ''' keep their old text.
    ''' </summary>
    Private Sub cmdReadCal_Click(sender As Object, e As EventArgs) Handles cmdReadCal.Click
        Dim ft As FT_ERRORS
        On Error GoTo found_error

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ft = Command_READ_HART_CAL(dserial, CALIB, 1)
        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox("Error reading calibration")
        Else

            ' Formats to three decimals, for example 50.1234 is shown as "50.123".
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
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
found_error:

        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Factory reset sequence: load defaults into the editor, blank the readouts, convert the
    ''' editor into the HART arrays, then reuse the toolbar write handler to send them. The order
    ''' matters because editor_to_config reads the controls DefaultToEditor has just set.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(sender As Object, e As EventArgs) Handles ButtonFactoryReset.Click
        Dim errorcheck As Boolean
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TextboxTag.Focus()
        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo found_error1

        clear_process_data()
        Me.Cursor = Cursors.WaitCursor
        editor_to_config()
        If (errorcheck = True) Then GoTo found_error1

        ' Calls the write button's handler directly, so the reset sends exactly what a manual
        ' write would.
        ToolStripButtonWrite_Click(1, Nothing)
        If (errorcheck = True) Then GoTo found_error1

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
found_error1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True


        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Shows the four resistance point buttons and hides the three mV ones, so only one input
    ''' type's points are offered at a time.
    ''' </summary>
    Private Sub ButtonCalResistance_Click(sender As Object, e As EventArgs) Handles ButtonCalResistance.Click

        ButtonCal50R.Visible = True
        ButtonCal500R.Visible = True
        ButtonCal2000R.Visible = True
        ButtonCal10000R.Visible = True
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False

        If Not loading Then

            ' Resistance calibration forces wiring code 1 (4-wire) and sends it before the user is
            ' prompted.
            RadioButton4Wire.Checked = True
            HART_INT(1) = &H1

            update_hart_data()
        End If
        MessageBox.Show("Please ensure " & Customise.VALNOTRA1615_MODEL & " is wired with a 4 wire RTD")
    End Sub

    ''' <summary>
    ''' Opposite of the resistance button: shows only the mV point buttons.
    ''' </summary>
    Private Sub ButtonCalmV_Click(sender As Object, e As EventArgs) Handles ButtonCalmV.Click
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = True
        ButtonCal0mV.Visible = True
        ButtonCal1000mV.Visible = True
    End Sub

    ''' <summary>
    ''' Triggers a device self-calibration of one input point. Point indices used here are 0 for
    ''' 50R, 1 for 500R, 2 for 2000R, 3 for 10000R, 4 for 0mV and 5 for 200mV.
    ''' </summary>
    Private Sub ButtonCal50R_Click(sender As Object, e As EventArgs) Handles ButtonCal50R.Click
        Dim ft As FT_ERRORS

        On Error GoTo found_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' A short pause before the self-cal command is sent.
        Sleep(100)


        ft = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)
        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 50R did not work due to communication error")
            ' A failed point stays visible so it can be retried, and a successful one is hidden,
            ' so the visible buttons show which points remain.
            ButtonCal50R.Visible = True
        Else
            ButtonCal50R.Visible = False
        End If

        ' Refreshes live readings so the effect of the new calibration point can be seen straight
        ' away.
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

found_error:

        MsgBox(" Cal 50R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same flow as the 50R point, using point index 1.
    ''' </summary>
    Private Sub ButtonCal500R_Click(sender As Object, e As EventArgs) Handles ButtonCal500R.Click
        Dim ft As FT_ERRORS

        On Error GoTo found_error

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ft = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1)
        If (ft <> FT_ERRORS.FT_OK) Then

            MsgBox(" Cal 500R did not work due to communication error")
            ButtonCal500R.Visible = True
        Else

            ButtonCal500R.Visible = False

        End If
        ReadLiveData_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

found_error:

        MsgBox(" Cal 500R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Same flow, using point index 2.
    ''' </summary>
    Private Sub ButtonCal2000R_Click(sender As Object, e As EventArgs) Handles ButtonCal2000R.Click
        Dim ft As FT_ERRORS
        On Error GoTo found_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ft = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1)

        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 2000R did not work due to communication error")
            ButtonCal2000R.Visible = True

        Else

            ButtonCal2000R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

found_error:

        MsgBox(" Cal 2000R  did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next


    End Sub

    ''' <summary>
    ''' Same flow, using point index 3.
    ''' </summary>
    Private Sub ButtonCal10000R_Click(sender As Object, e As EventArgs) Handles ButtonCal10000R.Click

        Dim ft As FT_ERRORS

        On Error GoTo found_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)
        ft = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 10000R did not work due to communication error")
            ButtonCal10000R.Visible = True

        Else

            ButtonCal10000R.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

found_error:

        MsgBox(" Cal 10000R did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same flow, using point index 4 for the zero-millivolt input.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(sender As Object, e As EventArgs) Handles ButtonCal0mV.Click

        Dim ft As FT_ERRORS

        On Error GoTo found_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)

        ft = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1)
        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 0mV did not work due to communication error")
            ButtonCal0mV.Visible = True

        Else

            ButtonCal0mV.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

found_error:

        MsgBox(" Cal 0mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Same flow, using point index 5.
    ''' </summary>
    Private Sub ButtonCal200mV_Click(sender As Object, e As EventArgs) Handles ButtonCal200mV.Click
        Dim ft As FT_ERRORS

        On Error GoTo found_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Sleep(100)

        ft = Command_HART_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 5, 1)
        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox(" Cal 200mV did not work due to communication error")
            ButtonCal200mV.Visible = True

        Else

            ButtonCal200mV.Visible = False
        End If

        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

found_error:

        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub ExitCal_Click(sender As Object, e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' Second step of low-end output calibration. It sends the current the user measured after the
    ''' preset, as typed in txtCalSample_1.
    ''' </summary>
    Private Sub ButtonCal4_0mA_1_Click(sender As Object, e As EventArgs) Handles ButtonCal4_0mA_1.Click
        Dim ft As FT_ERRORS

        On Error GoTo found_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 3.7 to 4.6 inclusive: 4.02 is sent, while 3.65 shows a message and returns. Text
        ' that does not convert raises an error, which goes to found_error.
        If ((CDbl(txtCalSample_1.Text) < 3.7) Or (CDbl(txtCalSample_1.Text) > 4.6)) Then
            MsgBox("Cal 4.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If
        ' Output calibration point 0 is the low end; the 20 mA step uses point 4.
        ft = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 0, 1)
        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox("cal 4.0 mA did not work")

        End If
        ' Both Cal buttons are hidden whether or not the write succeeded, so another attempt has
        ' to start again from a preset button.
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        txtCalSample_1.Text = ""

        Exit Sub

found_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    Private Sub ButtonCal20_0mA_1_Click(sender As Object, e As EventArgs) Handles ButtonCal20_0mA_1.Click

        Dim ft As FT_ERRORS
        On Error GoTo found_error
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Accepts 19.1 to 21.0 inclusive: 20.05 is sent, 21.2 is rejected.
        If ((CDbl(txtCalSample_1.Text) < 19.1) Or (CDbl(txtCalSample_1.Text) > 21.0)) Then
            MsgBox("Cal 20.0 mA out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        End If
        ft = Command_HART_WRITE_ADDRESS_OUTPUT_CAL(dserial, CSng(txtCalSample_1.Text), 4, 1)
        If (ft <> FT_ERRORS.FT_OK) Then
            MsgBox("cal 20.0 mA did not work")

        End If
        ButtonCal4_0mA_1.Visible = False
        ButtonCal20_0mA_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub

found_error:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub RadioButton2Wire_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2Wire.CheckedChanged
        If Not loading Then
            If RadioButton3Wire.Checked Then
                HART_INT(1) = &H0

            ElseIf RadioButton2Wire.Checked Then
                HART_INT(1) = &H2
            Else
                HART_INT(1) = &H1
            End If
            update_hart_data()
        End If
    End Sub

    ''' <summary>
    ''' Copies every editor control into the shared HART arrays and the profile table without
    ''' talking to the device. Callers send the result afterwards.
    ''' </summary>
    Private Sub editor_to_config()
        Dim addCountBytes(3) As Byte
        addCountBytes(0) = 0
        addCountBytes(1) = 0

        addCountBytes(2) = 0
        addCountBytes(3) = 0
        ' The tag is padded with spaces to at least 8 characters, so "TT101" becomes "TT101   ".
        message_data.tag = TextboxTag.Text.PadRight(8, " "c)

        Dim index1 As Integer

        ' The filter is rounded to a whole-number string before storage, for example 2.6 becomes
        ' "3".
        HART_FLOAT(0) = Format(filter.Value, "#0")

        HART_FLOAT(1) = Setpoint.Value

        HART_FLOAT(2) = SensorOffset.Value

        HART_FLOAT(12) = SensorOffset_2.Value

        HART_FLOAT(5) = FixedCJ_value.Value
        HART_FLOAT(6) = MinLoopCurrent.Value
        HART_FLOAT(7) = MaxLoopCurrent.Value
        HART_FLOAT(8) = PresetOutputValue.Value
        HART_FLOAT(9) = 23
        HART_FLOAT(10) = PVLow.Value
        HART_FLOAT(11) = PVHigh.Value

        If (CheckBoxNamur43.Checked) Then
            HART_INT(10) = 1
        Else
            HART_INT(10) = 0
        End If

        If (PresetOutputcheckBox.Checked = False) Then
            HART_INT(0) = 0
        Else
            HART_INT(0) = 1
        End If

        ' Uses the same wiring codes as the radio-button handlers: 2-wire 2, 4-wire 1, otherwise
        ' 0.
        If (RadioButton2Wire.Checked) Then
            HART_INT(1) = &H2
        ElseIf (RadioButton4Wire.Checked) Then
            HART_INT(1) = &H1
        Else
            HART_INT(1) = &H0
        End If

        HART_FLOAT(3) = SensorA_Fail.Value
        HART_FLOAT(4) = SensorB_fail.Value
        If (PresetInput.Checked = False) Then
            HART_INT(2) = 0
        Else
            HART_INT(2) = 1

        End If
        If (RadioButtonCJAuto.Checked = True) Then
            HART_INT(4) = 0
        Else
            HART_INT(4) = 1
        End If

        ' Sets HART_INT(0) again and switches the panels: a fixed preset output hides the loop
        ' range panel and shows the preset value.
        If (PresetOutputcheckBox.Checked = True) Then

            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
            HART_INT(0) = &H1
        Else
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
            HART_INT(0) = &H0
        End If

        HART_INT(5) = CboSelectSensor.SelectedIndex

        HART_PROFILE_CONFIG.config_input_byte(3) = CboPVUnits.SelectedIndex

        HART_PROFILE_CONFIG.config_input_byte(2) = segments.Value

        ' Poll address 0 sets bit 2 of deviceMask and shows the loop output panel. Any other
        ' address clears only that bit, for example 0x0F And 0xFB gives 0x0B.
        If (poll_address = 0) Then

            deviceMask = deviceMask Or &H4
            HART_INT(12) = &H0
            Panel_Loop_output.Visible = True
        Else

            deviceMask = deviceMask And &HFB
            HART_INT(12) = &H1
            Panel_Loop_output.Visible = False
        End If

        Dim I As Integer
        ' All 48 profile slots are zeroed first, so points left over from a longer earlier profile
        ' are not sent.
        For I = 0 To 47
            HART_PROFILE_CONFIG.fp(I) = 0

        Next I

        Dim profile_index1 As Byte
        profile_index1 = 0

        ' Each grid row supplies an input/output pair stored in consecutive slots. With segments =
        ' 3, rows 0 to 2 fill fp(0) to fp(5) and the rest stay zero. With segments = 0 the loop
        ' does not run.
        For index1 = 0 To (HART_PROFILE_CONFIG.config_input_byte(2) - 1)



            Dim input1 As Decimal
            Dim output1 As Decimal
            input1 = DataGridChannel.Rows(index1).Cells(0).Value
            output1 = DataGridChannel.Rows(index1).Cells(1).Value
            HART_PROFILE_CONFIG.fp(profile_index1) = input1
            HART_PROFILE_CONFIG.fp(profile_index1 + 1) = output1
            profile_index1 += 2
        Next index1


    End Sub


End Class
