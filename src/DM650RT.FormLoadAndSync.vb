' Drives the real-time configuration window for a USB (FTDI) display device. A timer polls for the
' device named RT_IND1, enables the read and write toolstrip when it is found, and offers to read
' it when it is first detected. Reading pulls the device configuration through
' Command_READ_DM650RT_DISPLAY_CONFIG and copies it into the editor controls, while writing goes
' from the editor to the config and then to the device. Timer1 is the shared heartbeat: ticks,
' reads, writes and user closes all turn it off before their work, and the tick, read and write
' handlers turn it back on afterwards, so polling never runs during a transfer.
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal_0V As System.Windows.Forms.TextBox
    Public WithEvents txtCal_0mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal_10V As System.Windows.Forms.TextBox
    Public WithEvents txtCal20mA As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reached only when closing is not cancelled, which FormClosing allows just for Windows
    ''' shutdown, application exit or task manager close; the timer is stopped before the port is
    ''' closed so no further tick polls the device.
    ''' </summary>
    Private Sub DM650VI_LP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False

        Call USB_FTDI.Close_Port()

    End Sub

    ''' <summary>
    ''' Closing is cancelled, except on application exit, Windows shutdown or task manager close,
    ''' so the form is hidden rather than disposed and the same
    ''' instance can be shown again later. While a connection wizard is open, the close is refused
    ''' and nothing is stopped.
    ''' </summary>
    Private Sub DM650VI_RT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Computed up front but used only when the close comes from the user.
        Dim openConnectionWizards = Application.OpenForms.OfType(Of DM650ConnectionWizard)().Any()

        ' These reasons must be let through, or the cancel below would block Windows shutdown and
        ' Application.Exit.
        If e.CloseReason = CloseReason.WindowsShutDown OrElse e.CloseReason = CloseReason.ApplicationExitCall OrElse e.CloseReason = CloseReason.TaskManagerClosing Then Exit Sub

        If openConnectionWizards = True Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
        Else
            ' Stopping the timer before closing the port keeps a tick from polling while the
            ' window is hidden.
            e.Cancel = True

            Timer1.Enabled = False
            Call USB_FTDI.Close_Port()
            Hide()

            ' Control returns to the form that opened this one, and clearing the reference means a
            ' later hide does not show it again.
            If Not IsNothing(Me.CallingForm) Then Me.CallingForm.Show()
            Me.CallingForm = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Puts every control into its disconnected default; Timer1 is started here, so the first tick
    ''' decides the real connection state.
    ''' </summary>
    Private Sub DM650VI_RT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        If CALIBRATION_ON = True Then
            Calibration.Visible = True
        Else
            Calibration.Visible = False
        End If
        PanelCal.Visible = False
        Me.Text = DM650RT_MODEL & " " & DM650RT_TITLE
        Dim ttGeneral As New ToolTip


        ' loading stays True while CboAdvancedDisplayAction.SelectedIndex is set, which raises
        ' that combo's change event.
        loading = True

        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        '------------Default not connected -----------------------------
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Visible = True

        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Visible = True
        Me.ToolStripSeparator1.Visible = False
        Me.ToolStripSeparator2.Visible = False
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Visible = False
        Me.Batch_count.Visible = False

        CboAdvancedDisplayAction.SelectedIndex = 0

        Me.ToolStripWarning.Visible = False
        ' ---------------------rescale and toolstripwarning section ----------------
        Me.ToolStripWarning.Visible = False
        loading = False

        '-----------------rest log data---------------------------------
        log_year(5100) = Nothing
        log_PV(5100) = Nothing
        log_Seconds(5100) = Nothing
        log_day(5100) = Nothing
        log_month(5100) = Nothing
        log_minutes(5100) = Nothing
        log_hours(5100) = Nothing
        log_alarm_flag(5100) = Nothing
        '-----------------------------------------------------------------
        smart_display_tag_manifest.ID = Nothing

        smart_display_tag_manifest.Tag_No = Nothing
        smart_display_tag_manifest.web_address = Nothing
        smart_display_tag_manifest.log_pointer = Nothing
        smart_display_tag_manifest.Log_Rate = Nothing
        smart_display_tag_manifest.Log_Type = Nothing
        smart_display_tag_manifest.model = Nothing
        smart_display_tag_manifest.sensor = Nothing
        smart_display_tag_manifest.battery = Nothing

        smart_display_tag_manifest.delayed_start = Nothing
        smart_display_tag_manifest.delayed_start_state = Nothing

        smart_display_tag_manifest.log_full = Nothing

        smart_display_tag_manifest.Log_rollover = Nothing
        smart_display_tag_manifest.file_No_Logs = Nothing
        smart_display_tag_manifest.Max_Logs = Nothing
        smart_display_tag_manifest.latitude = Nothing
        smart_display_tag_manifest.longitude = Nothing
        smart_display_tag_manifest.low_PV_range = Nothing
        smart_display_tag_manifest.high_PV_range = Nothing
        smart_display_tag_manifest.min_PV_range = Nothing
        smart_display_tag_manifest.max_PV_range = Nothing
        smart_display_tag_manifest.float_1 = Nothing
        smart_display_tag_manifest.PV = Nothing
        smart_display_tag_manifest.no_logs = Nothing
        smart_display_tag_manifest.spare_int = Nothing

        smart_display_tag_manifest.password_byte_0 = Nothing
        smart_display_tag_manifest.password_byte_2 = Nothing

        smart_display_tag_manifest.password_byte_1 = Nothing
        smart_display_tag_manifest.password_byte_3 = Nothing
        smart_display_tag_manifest.start_time = Nothing
        smart_display_tag_manifest.log_time_now = Nothing
        smart_display_tag_manifest.stop_time = Nothing
        smart_display_tag_manifest.min_log_time = Nothing
        smart_display_tag_manifest.max_log_time = Nothing

        '------------Set point email default to no-----------
        SetPoint.Visible = True
        HighBand.Visible = False
        LowBand.Visible = False
        lblHighBandA.Text = ""
        lblSetpointA.Text = "Set Point :"
        '----------------------------------------------------
        Panelrelay.Visible = False

        '--------default to not advanced ------------
        DM600_config.int(7) = 0 ' lock advanced to editor
        CheckForAdvanced()

        ComboBoxrelaymessage_off_A.SelectedIndex = 1
        ComboBoxrelaymessage_on_A.SelectedIndex = 0

        ' do not send text mesage
        DM600_config.int(9) = 0
        cboUp_down.SelectedIndex = 1

        '----------Default Disaply value

        SetX_Y.Checked = False

        cboDecimalPlaces.SelectedIndex = 0

        DefaultToEditor()

        'X-Y graph
        Call Draw_X_Y_Grid_Sections()
        Call Draw_X_Y_Grid1()


    End Sub


    Private Sub ProcessToEditor()
        ' --------------------------------------------------------------------
        ' code to put all data value points into the editor tab
        '---------------------------------------------------------------------


    End Sub


    ''' <summary>
    ''' The timer is switched off on entry because the MsgBox and the device read below can block
    ''' for a long time, and further ticks would otherwise prompt again. connection holds the result
    ''' of the previous tick, so the prompt appears only on the edge from disconnected to connected:
    ''' ticks that find the device twice give one prompt and then silence, while a missed tick in
    ''' between resets connection to False and the next find prompts again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim reply As String
        Timer1.Enabled = False
        ' Check if Device is connected
        If IsDeviceConnected("RT_IND1") = FT_ERRORS.FT_OK Then ' check
            dserial = "RT_IND1" '   ind1 device
            Me.ToolStripButtonWrite.Enabled = True
            Me.ToolStripButtonWrite.Visible = True

            Me.ToolStripButtonRead.Enabled = True
            Me.ToolStripButtonRead.Visible = True
            Me.READPROCESS.Enabled = True
            Me.READPROCESS.Visible = True
            Me.Batch_count.Visible = True
            Me.ToolStripSeparator1.Visible = True
            Me.ToolStripSeparator2.Visible = True
            If (connection = False) Then
                Threading.Thread.Sleep(200)
                ' Style 36 is Yes/No buttons with a question icon; answering No leaves the device
                ' unread and shows the SYNC DEVICE warning instead.
                reply = MsgBox("New device connected, read device ?", 36, "?")
                If reply = vbNo Then
                    Me.ToolStripWarning.Visible = True
                    Me.ToolStripWarning.Text = "SYNC DEVICE"
                Else
                    'Read device
                    Me.Cursor = Cursors.WaitCursor
                    ToolStripButtonRead_Click(ToolStripButtonWrite, System.EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                ' Set after either answer, so answering No does not bring the prompt back on the
                ' next tick.
                connection = True
            Else
                connection = True

            End If


        Else
            ' Clearing connection arms the prompt for the next time the device appears, and the
            ' read and write buttons are disabled while dserial reads NO_DEVICE.
            connection = False
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            dserial = "NO_DEVICE"
            ToolStripWarning.Visible = True
            Me.ToolStripButtonWrite.Enabled = False
            Me.ToolStripButtonWrite.Visible = True
            Me.ToolStripButtonRead.Enabled = False
            Me.ToolStripButtonRead.Visible = True
            Me.READPROCESS.Enabled = False
            Me.READPROCESS.Visible = False
            Me.ToolStripSeparator1.Visible = False
            Me.ToolStripSeparator2.Visible = False
            Me.Batch_count.Visible = False
            ' The port is closed on every tick that finds no device.
            Call USB_FTDI.Close_Port()
        End If

        ' Re-enabled on both paths, so polling continues whether or not a device was found.
        Timer1.Enabled = True


    End Sub

#Region "toolstrip section"

    ''' <summary>
    ''' Stops polling for the duration of the transfer and restores the timer and cursor on both the
    ''' failure and the success path.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Dim reply As FT_ERRORS

        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Label7.Focus() ' make picbox active so that focus comes off all boxes
        Timer1.Enabled = False


        ' Any result other than FT_OK ends the handler before the editor is touched, so the editor
        ' keeps its previous values.
        reply = Command_READ_DM650RT_DISPLAY_CONFIG(dserial, 0)

        If reply <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub

        End If


        'call routine that will get all values ready for transfer

        write_DM650RT_config_to_editor()

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' After a successful read the device and the editor agree, so the sync warning is cleared.
        ToolStripWarning.Visible = False
    End Sub

    ''' <summary>
    ''' Each step returns True on failure, so the order matters: process data is cleared, the editor
    ''' is written into the config, and only then is the config sent to the device. A failure at
    ''' either stage, or any runtime error caught by On Error, jumps to L1.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        ' -----------------------------------------------------------------------------------------------------------------------------------
        ' Take all data from the display GUI and places in a data string that is sent to the device
        '------------------------------------------------------------------------------------------------------------------------------------

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Label7.Focus() ' make picbox active so that focus comes off all boxes
        ' Repainting here lets the wait cursor and focus change show before the blocking transfer
        ' starts.
        Me.Refresh()
        On Error GoTo L1


        Call clear_process_data()

        If write_editor_into_DM650RT_config() = True Then
            GoTo L1
        End If

        ' Reached only when the editor was written into the config without failure.
        If config_to_device() = True Then

            GoTo L1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        ' Shown only when both stages succeeded; the warning is hidden because the device now
        ' holds the editor's values.
        MessageBox.Show("Configuration Successfully Sent To Device")

        Exit Sub


' Restores the timer and cursor like the success path, but leaves the warning strip visible to
' show that the device and the editor may differ.
L1:     MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default


    End Sub


#End Region



End Class
