' Handlers of VALNOTRA310ATEX's form and controls that had none, written on the pattern of the same ones on
' VALNOTRA310 and VALNOTRA210ATEX.
Partial Public Class VALNOTRA310ATEX

    ''' <summary>
    ''' Start-up as on VALNOTRA310: the ground-loop warning while VALNOTRA310XAlert is False, the title, the default
    ''' configuration in the editor, the device-dependent buttons and panels hidden and the calibration button
    ''' behind Customise.CALIBRATION_ON.
    ''' </summary>
    Private Sub VALNOTRA310ATEX_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not My.Settings.VALNOTRA310XAlert Then
            Timer1.Enabled = False
            My.Settings.groundloopwarningproductcode = "VALNOTRA310X"
            loading = True
            Dim ground_loop_warning As New VALNOTRA310GroundLoopWarning
            ground_loop_warning.ShowDialog()
            ground_loop_warning.Dispose()
        End If
        Timer1.Enabled = True
        Me.Text = Customise.VALNOTRA310X_MODEL & " " & Customise.VALNOTRA310X_TITLE
        DataGrid.Visible = False
        DefaultToEditor()
        loading = True
        lblSensor_Range.View = View.Details
        lblSensor_Range.Columns.Add("TC", 275)
        CboDataLogRate.SelectedIndex = 3
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonRead.Enabled = False
        ReadLiveData.Enabled = False
        ReadLiveData.Visible = False
        ButtonMiniusSeconds.Visible = False
        ButtonPlusSeconds.Visible = False
        lblAutoReadSeconds.Visible = False
        cboRTD.SelectedIndex = 0
        cboTC.SelectedIndex = 0
        PanelCal.Visible = False
        Calibration.Visible = Customise.CALIBRATION_ON
        Panel_USB_Connected_Data.Visible = False
        PanelHartInfo.Visible = False
        cboRTD.Visible = False
        cboTC.Visible = False
        ButtonCal50R.Visible = False
        ButtonCal500R.Visible = False
        ButtonCal2000R.Visible = False
        ButtonCal10000R.Visible = False
        ButtonCal200mV.Visible = False
        ButtonCal0mV.Visible = False
        ButtonCal1000mV.Visible = False
        Trim4mA.Visible = False
        Trim20mA.Visible = False
        mATrimLbl1.Visible = False
        mATrimLbl2.Visible = False
        TrimOutLow.Visible = False
        TrimOutHigh.Visible = False
        Timer1.Enabled = True
        loading = False
    End Sub

    ''' <summary>
    ''' Closing only hides the screen, as on its siblings: refused while a connection diagram is open, otherwise the
    ''' timers stop and the port closes, so the hidden screen no longer polls for its device.
    ''' </summary>
    Private Sub VALNOTRA310ATEX_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        If Application.OpenForms.OfType(Of VALNOTRA310ConnectionWizard)().Any() Then
            MessageBox.Show("Please close connection diagram before exiting")
            Exit Sub
        End If
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Hide()
        If CallingForm IsNot Nothing Then CallingForm.Show()
        CallingForm = Nothing
    End Sub

    ''' <summary>
    ''' Looks for the ATEX configuration lead each second, as VALNOTRA210 looks for its own (the HART info panel as on VALNOTRA320): Read and Write follow the
    ''' lead and, on the first tick with it, the user is asked whether to read the device.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If USB_FTDI.IsDeviceConnected("ATEX_CONFIG") = 0 Then
            dserial = "ATEX_CONFIG"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonRead.Enabled = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            Panel_USB_Connected_Data.Visible = True
            PanelHartInfo.Visible = True
            ' While the calibration panel is shown, only 3-wire can be selected.
            RadioButton2Wire.Enabled = Not PanelCal.Visible
            RadioButton4Wire.Enabled = Not PanelCal.Visible
            If Not connection Then
                If MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Device Connected") = MsgBoxResult.No Then
                    Warning.Visible = True
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                connection = True
            End If
        Else
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonRead.Enabled = False
            ReadLiveData.Enabled = False
            ReadLiveData.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            connection = False
            Warning.Text = "No Device Connected"
            Panel_USB_Connected_Data.Visible = False
            PanelHartInfo.Visible = False
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing
        editor_to_config()
        XML_file_Handler.Save_Hart_Xml(True, Customise.VALNOTRA310X_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        If loading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_hart_xml(True, Customise.VALNOTRA310X_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing
        editor_to_config()
        XML_file_Handler.Save_Hart_Xml(False, Customise.VALNOTRA310X_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        If loading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_hart_xml(False, Customise.VALNOTRA310X_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim sf As New specialfolder
        Process.Start(sf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA310MKII_Help.pdf")
    End Sub

    ''' <summary>Drives the loop to 4 mA (DAC count 10960) for the 4 mA output calibration, then offers its button.</summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        If Command_HART_PRESET_ADDRESS_OUTPUT(dserial, 10960, 1) <> FT_ERRORS.FT_OK Then
            MsgBox("preset 4.0 mA  did not work due to communication error")
        Else
            ButtonCal4_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>Drives the loop to 20 mA (DAC count 54814) for the 20 mA output calibration, then offers its button.</summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        If Command_HART_PRESET_ADDRESS_OUTPUT(dserial, 54814, 1) <> FT_ERRORS.FT_OK Then
            MsgBox("preset  did not work due to communication error")
        Else
            ButtonCal20_0mA_1.Visible = True
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>A switch between 3-wire and 4-wire is sent as a switch to or from 2-wire is.</summary>
    Private Sub RadioButton3Wire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3Wire.CheckedChanged, RadioButton4Wire.CheckedChanged
        RadioButton2Wire_CheckedChanged(sender, e)
    End Sub

End Class
