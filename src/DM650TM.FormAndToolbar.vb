''' <summary>
''' Load, close, device polling, toolbar and calibration-panel handlers of DM650TM, which had no code
''' for these controls; written on the DM670TM pattern with this screen's own helpers.
''' </summary>
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reached only for closes that DM650TM_FormClosing lets through; polling stops and the port is
    ''' closed.
    ''' </summary>
    Private Sub DM650TM_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Close_Port()
    End Sub

    ''' <summary>As DM670TM: the window is hidden, not closed, and its polling stops (not while a diagram is open).</summary>
    Private Sub DM650TM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide; shutdown and other reasons close the form
        ' normally and reach DM650TM_FormClosed.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        ' While a connection diagram is open, the close is refused outright: the form stays
        ' visible and Timer1 keeps running.
        If Application.OpenForms.OfType(Of DM650ConnectionWizard)().Any Then
            MessageBox.Show("Please close connection diagram before exiting")
            Exit Sub
        End If
        Timer1.Enabled = False
        Close_Port()
        Me.Hide()
        ' The caller is shown again and then cleared, so a later hide does not bring back a stale
        ' caller.
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        CallingForm = Nothing
    End Sub

    Private Sub DM650TM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' HELP_ON and CALIBRATION_ON decide whether the Help and Calibration buttons appear; the
        ' calibration panel always starts hidden.
        Help.Visible = HELP_ON
        Calibration.Visible = CALIBRATION_ON
        PanelCal.Visible = False
        Me.Text = DM650TM_MODEL & " " & DM650TM_TITLE

        ' loading is True only while the start-up control states are set, including the Celsius
        ' radio button.
        loading = True
        ' Read, write and process stay disabled until Timer1_Tick finds the unit.
        Timer1.Enabled = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonRead.Enabled = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        Panel3.Visible = False
        rbDisplayUnitC.Checked = True
        loading = False

        ' DefaultToEditor runs before write_DM650TM_config_to_editor, the same order the factory
        ' reset uses.
        DefaultToEditor()
        write_DM650TM_config_to_editor()
        ToolStripWarning.Visible = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Polling stops during the check so that no further tick runs while the prompt below is
        ' open; a WinForms timer keeps firing during a modal dialog.
        Timer1.Enabled = False
        ' Only the serial TEMP_IND2 is looked for; finding it enables the device controls.
        If USB_FTDI.IsDeviceConnected("TEMP_IND2") = FT_ERRORS.FT_OK Then
            dserial = "TEMP_IND2"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonRead.Enabled = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            Panel3.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection still holds the previous tick's state, so the prompt appears once per
            ' connect, not on every tick while the unit stays attached.
            If connection = False Then
                System.Threading.Thread.Sleep(200)
                ' No leaves the editor as it is and shows SYNC DEVICE; Yes reads the device at
                ' once.
                If MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?") = vbNo Then
                    ToolStripWarning.Visible = True
                    ToolStripWarning.Text = "SYNC DEVICE"
                Else
                    ' The read handler re-enables Timer1 itself when it returns, before this
                    ' handler does the same at its end.
                    ToolStripButtonRead_Click(ToolStripButtonRead, EventArgs.Empty)
                End If
            End If
            connection = True
        Else
            ' Losing the unit resets the flag, so reconnecting prompts again; the port is closed
            ' as well.
            connection = False
            dserial = "NO_DEVICE"
            ToolStripWarning.Visible = False
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonRead.Enabled = False
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Panel3.Visible = False
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The editor is refreshed only when the device answers; a failure leaves the editor and
        ' the warning as they were.
        If Command_READ_SMART_DISPLAY_CONFIG(dserial, 0) <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
        Else
            write_DM650TM_config_to_editor()
            ToolStripWarning.Visible = False
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The editor is copied into the configuration before sending, so what is written is what
        ' is on screen.
        write_editor_into_DM650TM_config()
        If Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0) <> FT_ERRORS.FT_OK Then
            MsgBox("Error writing configuration", MsgBoxStyle.Exclamation)
            ' The warning stays up after a failed write and is cleared only on success.
            ToolStripWarning.Visible = True
        Else
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        ' Polling pauses while the slot or file is read and shown.
        Timer1.Enabled = False
        get_DM650TM_xml(True, Customise.DM650TM_MODEL)
        write_DM650TM_config_to_editor()
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        ' The save handlers leave Timer1 running, unlike the load handlers.
        write_editor_into_DM650TM_config()
        Save_DM650TM_Xml(True, Customise.DM650TM_MODEL)
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        get_DM650TM_xml(False, Customise.DM650TM_MODEL)
        write_DM650TM_config_to_editor()
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        write_editor_into_DM650TM_config()
        Save_DM650TM_Xml(False, Customise.DM650TM_MODEL)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Timer1.Enabled = False
        If Command_READ_SMART_DISPLAY_CAL(dserial, 0, &H1980) <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            ' Each of the four in_cal values is shown with three decimals, e.g. 0.49987 becomes
            ' "0.500".
            txtCal499R.Text = Format(DM600_CAL.in_cal(0), "###0.000")
            txtCal0R_GAIN8.Text = Format(DM600_CAL.in_cal(1), "###0.000")
            txtCal0mV.Text = Format(DM600_CAL.in_cal(2), "###0.000")
            txtCal50mV.Text = Format(DM600_CAL.in_cal(3), "###0.000")
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        ' Defaults go into the editor first, then the configuration is written to the device.
        DefaultToEditor()
        write_DM650TM_config_to_editor()
        ' A failed write only shows a message; the editor keeps the defaults either way.
        If Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0) <> FT_ERRORS.FT_OK Then MsgBox("Error writing configuration", MsgBoxStyle.Exclamation)
        Timer1.Enabled = True
    End Sub

    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        Timer1.Enabled = False
        ' Polling is off, and a 100 ms pause passes before the self-calibration command.
        Sleep(100)
        If Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1) <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mV did not work due to communication error")
        End If
        ' signal_read_Click runs whether or not the command succeeded.
        signal_read_Click(ButtonCal0mV, EventArgs.Empty)
        Timer1.Enabled = True
    End Sub

End Class
