' Polls for a USB device with serial TEMP_IND1 and moves configuration, live readings and
' calibration between that device and this form's editor controls. A timer checks the connection,
' sets dserial and shows or hides the read/write controls. On a new connection it offers to read
' the device. The read, write, factory-reset, process and calibration handlers send commands
' addressed by dserial and exchange data through the shared DM600_config, DM600_PROCESS_DATA and
' DM600_CAL structures. Device handlers pause Timer1 during a transfer and turn it back on
' afterwards. ToolStripWarning is shown whenever the editor and the device may differ.
Imports System.Xml

Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Connection poll. The connection flag holds the result of the last tick. The prompt therefore
    ''' appears only on the tick where the device first shows up, not on every tick while it stays
    ''' attached.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped for the whole tick because MsgBox and the read below pump messages.
        ' A tick could otherwise fire again inside this one and show the prompt a second time.
        Timer1.Enabled = False

        Dim MSG As String
        ' Only the serial TEMP_IND1 is checked. Any status other than FT_OK counts as
        ' disconnected.
        If USB_FTDI.IsDeviceConnected("TEMP_IND1") = FT_ERRORS.FT_OK Then      'is device connected?
            ' dserial is the shared address that every Command_* call in this form uses.
            dserial = "TEMP_IND1"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            Panel3.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection is False only on the first tick after a disconnect, or before any device
            ' was seen.
            If connection = False Then
                System.Threading.Thread.Sleep(200)
                MSG = MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
                ' Declining the prompt leaves the editor out of step with the device, so the
                ' flashing SYNC DEVICE warning is shown instead.
                If MSG = vbNo Then
                    ToolStripWarning.Visible = True
                    ToolStripWarning.Text = "SYNC DEVICE"
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ' Reuses the Read button handler to upload the configuration. That handler
                    ' restores Timer1 and the cursor itself.
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Me.Cursor = Cursors.Default

                End If

                ' Set whatever the answer was, so the prompt is not repeated while the device
                ' stays connected.
                connection = True

            Else
                connection = True
            End If
        Else
            ' Clearing the flag makes the next successful detection count as a new device and
            ' prompt again.
            connection = False
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            ' dserial is set to NO_DEVICE while unplugged, so any command issued now targets that
            ' serial rather than the old one.
            dserial = "NO_DEVICE"
            ToolStripWarning.Visible = True
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            Panel3.Visible = False
            ' The port is closed and the live readings are blanked on every tick while no device
            ' is found, not just once.
            USB_FTDI.Close_Port()
            Temperature.Text = ""
            CJ.Text = ""
            Deg_C.Text = ""
            Deg_F.Text = ""
            RLYA.Text = ""
            RLYB.Text = ""
        End If
        ' The poll is turned back on only after this tick's work, including any prompt or read,
        ' has finished.
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Uploads the device configuration into DM600_config and then into the editor. The editor is
    ''' only updated when the read returns FT_OK.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Timer1.Enabled = False 'prevent periodic attempt to connect

        Dim fts As FT_ERRORS

        ' The second argument 0 is passed unchanged to the command routine.
        fts = Command_READ_SMART_DISPLAY_CONFIG(dserial, 0)

        If fts <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' Copies the freshly read structure into the editor controls. Hiding the warning
            ' afterwards marks the editor as matching the device.
            write_DM600_config_to_editor()
            Timer1.Enabled = True 'allow attempt to connect
            Me.Cursor = Cursors.Default
            ToolStripWarning.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Downloads the editor contents to the device. The editor is read into DM600_config first, and
    ''' then the structure is written. Either step returning True, or any runtime error, goes to
    ''' errorhandler.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Me.Refresh()

        ' Routes runtime errors from the calls below to the same handler as a True failure flag.
        On Error GoTo errorhandler

        ' Blanks the live readings, because they may no longer match the configuration about to be
        ' sent.
        clear_process_data()
        Dim failed As Boolean = write_editor_into_DM600_config()

        ' A True return means the editor could not be loaded into the structure, so nothing is
        ' sent to the device.
        If failed = True Then GoTo errorhandler 'load structure from editor.

        ' config_to_device has already shown its own message and closed the port when it returns
        ' True.
        failed = config_to_device()
        If failed = True Then GoTo errorhandler
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
        MessageBox.Show("Configuration Successfully Sent To Device")
        Exit Sub

' Reached on either failure flag or a runtime error. The warning stays visible because the device
' may still hold the old configuration.
errorhandler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        ToolStripWarning.Visible = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads one set of live process values and the device clock. The command status is not acted
    ''' on, so the labels always show whatever DM600_PROCESS_DATA holds after the call.
    ''' </summary>
    Public Sub READPROCESS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo errorhandler
        Me.Cursor = Cursors.WaitCursor

        Dim fts As FT_ERRORS
        fts = Command_READ_SMART_DISPLAY_PROCESS(dserial, 0)
        If fts = FT_ERRORS.FT_OK Then
            'carry on if no errors, however errors from first timed item are not detected, so first timed read may fail, no big deal
        Else
        End If

        ' "###0.000" always keeps at least one integer digit and three decimals. For example,
        ' 12.3456 shows as 12.346 and 0.5 shows as 0.500.
        OhmsSignal.Text = Format(DM600_PROCESS_DATA.DATA(8), "###0.000")
        mVSignal.Text = Format(DM600_PROCESS_DATA.DATA(9), "###0.000")
        ' One decimal place. For example, 21.26 shows as 21.3 °C. DATA(4) is labelled °F, while
        ' the other temperatures are labelled °C.
        Temperature.Text = Format(DM600_PROCESS_DATA.DATA(1), "###0.0") + " °C"
        CJ.Text = Format(DM600_PROCESS_DATA.DATA(2), "###0.0") + " °C"
        Deg_C.Text = Format(DM600_PROCESS_DATA.DATA(3), "###0.0") + " °C"
        Deg_F.Text = Format(DM600_PROCESS_DATA.DATA(4), "###0.0") + " °F"
        ' The relay shows Off only for exactly 0; any other value shows On.
        If DM600_PROCESS_DATA.DATA(6) = 0 Then
            RLYA.Text = "Off"
        Else
            RLYA.Text = "On"
        End If
        If DM600_PROCESS_DATA.DATA(7) = 0 Then
            RLYB.Text = "Off"
        Else
            RLYB.Text = "On"
        End If
        ' read_clock re-enables Timer1 on its own, so the line below only repeats that.
        read_clock()
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errorhandler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns False on success and True on failure, which is what the callers test for with "If failed
    ''' = True". On failure the port is closed after the message.
    ''' </summary>
    Private Function config_to_device() As Boolean
        ' Runtime errors inside the write take the same path as a non-FT_OK status.
        On Error GoTo errorhandler

        Dim fts As FT_ERRORS
        fts = Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0)
        If fts = FT_ERRORS.FT_OK Then
        Else
            GoTo errorhandler
        End If
        ' Success path: returns False before the handler label is reached.
        Return False

errorhandler:
        MsgBox("Error writing configuration", MsgBoxStyle.Exclamation)
        ' Assigning to the function name sets the return value. Execution then falls through to
        ' End Function, so the caller receives True.
        config_to_device = True
        USB_FTDI.Close_Port()
    End Function

    ''' <summary>
    ''' Loads a configuration through get_DM670_xml with a first argument of True, then shows it in
    ''' the editor. The warning is shown because the loaded configuration has not been sent to the
    ''' device.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_DM670_xml(True, Customise.DM670_MODEL)
        write_DM600_config_to_editor()

        write_DM600_config_to_editor()

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the editor through Save_DM670_Xml with a first argument of True. The Load button's
    ''' text is turned red, and the hover handlers further down leave that red colour alone.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        write_editor_into_DM600_config()
        Save_DM670_Xml(True, Customise.DM670_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Blanks the live reading, relay and clock labels.
    ''' </summary>
    Private Sub clear_process_data()
        OhmsSignal.Text = ""
        Temperature.Text = ""
        CJ.Text = ""
        Deg_C.Text = ""
        Deg_F.Text = ""
        RLYA.Text = ""
        RLYB.Text = ""
        ReadDate.Text = ""
        ReadTime.Text = ""
    End Sub


    ''' <summary>
    ''' Reads the device clock and shows it as HH:MM:SS and DD/MM/year. A non-FT_OK status skips the
    ''' display and falls through to errorhandler, which only restores the timer and cursor.
    ''' </summary>
    Private Sub read_clock()
        ' Clearing ActiveControl moves focus off any editor control before the read.
        Me.ActiveControl = Nothing
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo errorhandler


        Dim HOUR As String
        Dim MINUTE As String
        Dim SECOND As String
        Dim DATE_ As String
        Dim MONTH As String


        Dim fts As FT_ERRORS

        ' This call passes 1 as the second argument, where the other reads pass 0.
        fts = Command_READ_DM600_TIME(dserial, 1)

        If fts <> FT_ERRORS.FT_OK Then
            'ON first attempt to read the clock we can ignore whether we get a timeout error or not. 
        Else
            'add leading zeros
            If smart_display_tag_manifest.log_time_now.hours > 9 Then
                HOUR = smart_display_tag_manifest.log_time_now.hours
            Else
                HOUR = "0" & smart_display_tag_manifest.log_time_now.hours
            End If
            If smart_display_tag_manifest.log_time_now.minutes > 9 Then
                MINUTE = smart_display_tag_manifest.log_time_now.minutes
            Else
                MINUTE = "0" & smart_display_tag_manifest.log_time_now.minutes
            End If
            If smart_display_tag_manifest.log_time_now.seconds > 9 Then
                SECOND = smart_display_tag_manifest.log_time_now.seconds
            Else
                SECOND = "0" & smart_display_tag_manifest.log_time_now.seconds
            End If
            If smart_display_tag_manifest.log_time_now.day > 9 Then
                DATE_ = smart_display_tag_manifest.log_time_now.day
            Else
                DATE_ = "0" & smart_display_tag_manifest.log_time_now.day
            End If
            If smart_display_tag_manifest.log_time_now.month > 9 Then
                MONTH = smart_display_tag_manifest.log_time_now.month
            Else
                MONTH = "0" & smart_display_tag_manifest.log_time_now.month
            End If


            ecodin_time = HOUR + ":" + MINUTE + ":" + SECOND
            ' The year is appended as-is with no padding. The formatted time and date are also
            ' stored in ecodin_time and ecodin_date for use outside this method.
            ecodin_date = DATE_ + "/" + MONTH + "/" & smart_display_tag_manifest.log_time_now.year
            ReadTime.Text = ecodin_time
            ReadDate.Text = ecodin_date
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            ' Exit here so that a successful read does not run the handler block below.
            Exit Sub

        End If

errorhandler:

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim PdfPath As String
        Dim t As New specialfolder
        ' The help PDF path is built from the common application data folder plus
        ' Customise.Supplier_Name. Process.Start opens it with whatever program the shell
        ' associates with .pdf files.
        PdfPath = t.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\710_Help.pdf"
        System.Diagnostics.Process.Start(PdfPath)

    End Sub

    ''' <summary>
    ''' Any change to the input setup only raises the sync warning.
    ''' </summary>
    Private Sub InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Same path pattern as the help button, pointing to a different PDF.
    ''' </summary>
    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PdfPath As String
        Dim t As New specialfolder
        PdfPath = t.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf"
        System.Diagnostics.Process.Start(PdfPath)
    End Sub

    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PdfPath As String
        Dim t As New specialfolder
        PdfPath = t.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Help\Stainless.pdf"
        System.Diagnostics.Process.Start(PdfPath)
    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The calibration panel is shown and hidden in place rather than opened in a separate window.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the calibration block into DM600_CAL and fills the four calibration text boxes with
    ''' three decimal places. A bad status shows a message and leaves the text boxes unchanged.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click

        On Error GoTo error_
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim fts As FT_ERRORS
        ' &H1980 is passed through unchanged to the command routine.
        fts = Command_READ_SMART_DISPLAY_CAL(dserial, 0, &H1980)
        If fts <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else
            txtCal499R.Text = Format(DM600_CAL.in_cal(0), "###0.000")
            txtCal0R_GAIN8.Text = Format(DM600_CAL.in_cal(1), "###0.000")
            txtCal0mV.Text = Format(DM600_CAL.in_cal(2), "###0.000")
            txtCal50mV.Text = Format(DM600_CAL.in_cal(3), "###0.000")

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Runtime errors show the same message as a bad status, restore the timer and cursor, and then
' Resume Next continues from the statement after the one that failed.
error_:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Loads defaults through DefaultToEditor and then follows the same send path as the Write
    ''' button. The send stops at the first True failure flag or runtime error.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor

        On Error GoTo errorhandler

        clear_process_data()
        ' Here the flag comes from write_DM600_config_to_editor. A True result skips the device
        ' write.
        Dim failed As Boolean = write_DM600_config_to_editor()
        If failed = True Then GoTo errorhandler
        ' On success no confirmation message is shown, unlike the Write button.
        failed = config_to_device()
        If failed = True Then GoTo errorhandler
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

errorhandler:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26

    End Sub

    ''' <summary>
    ''' Flips between two images every tick, so the Write icon blinks while the mouse is over it.
    ''' writeicon holds the current phase.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Interval is 200 ms, so the icon alternates about five times a second.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ' Restores the plain icon whatever phase the blink had reached.
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Same blink scheme as Timer2, for the Read icon, with readicon as the phase flag.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Hover colour for the Save button: blue while hovered, black otherwise.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Only black is changed to blue, so the red set after a working save survives hovering.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If

    End Sub

    ''' <summary>
    ''' Only blue is returned to black, so a red Load button stays red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If

    End Sub

    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Rotates the warning icon between two images each tick. sync holds the current phase.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Runs when the warning is shown and also when it is hidden. Either way it starts Timer5 at
    ''' 200 ms.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads a configuration through get_DM670_xml with a first argument of False, unlike the
    ''' working load, and then shows it in the editor.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_DM670_xml(False, Customise.DM670_MODEL)
        write_DM600_config_to_editor()

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Calls Save_DM670_Xml with False as its first argument, after write_DM600_config_to_editor.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        write_DM600_config_to_editor()
        Save_DM670_Xml(False, Customise.DM670_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    ''' <summary>
    ''' Switches the input to RTD. The linearisation file under Master_Lin is loaded first. loading
    ''' is cleared beforehand, and the defaults below are written only if it is still False after
    ''' the load.
    ''' </summary>
    Private Sub cmdRTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRTD.Click
        Dim xmlpath As String
        Dim t As New specialfolder
        xmlpath = t.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"
        loading = False
        get_DM600_input_xml(xmlpath)
        ' cboRTD is shown even when the defaults are skipped. cboTC is only hidden inside the If
        ' below.
        cboRTD.Visible = True
        Me.Cursor = Cursors.Default
        If loading = False Then
            Mode = "RTD"
            input_units = "°C"
            DM600_config.config_input_byte(3) = 0   'PT100
            cboTC.Visible = False
            DM600_config.config_input_byte(0) = 1   'single 
            ' The input range is taken from config_input_float(2) and (3) as just loaded from the
            ' XML.
            in_min = DM600_config.config_input_float(2)
            in_max = DM600_config.config_input_float(3)
            ' The sensor offset and display bias come from the current control values. The display
            ' range is reset to 0 to 100, and the deadband and the remaining floats are set to 0.
            DM600_config.floats(0) = SensorOffset.Value
            DM600_config.floats(1) = display_bias.Value 'default display bias 
            DM600_config.floats(2) = 0                  'default low display value 
            DM600_config.floats(3) = 100                'default high display value           
            DM600_config.floats(4) = 0                  'default deadband 
            DM600_config.floats(5) = 0
            DM600_config.floats(6) = 0
            DM600_config.floats(7) = 0

            DM600_config.int(0) = 4
            DM600_config.int(1) = 3
            DM600_config.int(2) = 0
            DM600_config.int(3) = 4
            DM600_config.int(4) = 0
            DM600_config.int(5) = 0
            DM600_config.int(6) = 0
            DM600_config.int(7) = 0
            ToolStripWarning.Visible = True
        End If
        ' Runs whether or not the defaults were applied.
        scale_ranges()
    End Sub

    ''' <summary>
    ''' Switches the input to thermocouple in the same way as cmdRTD, using the Type K file. It
    ''' differs in the int(0) value, in the input byte codes, and in scale_ranges running only
    ''' inside the If.
    ''' </summary>
    Private Sub cmdTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTC.Click
        Dim xmlpath As String
        Dim t As New specialfolder
        xmlpath = t.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        loading = False
        get_DM600_input_xml(xmlpath)
        ' Here both combo boxes are switched whatever the loading flag says.
        cboRTD.Visible = False
        cboTC.Visible = True
        If loading = False Then
            input_units = "°C"
            in_min = DM600_config.config_input_float(2)
            in_max = DM600_config.config_input_float(3)
            DM600_config.floats(0) = SensorOffset.Value 'reset default sensor offset 
            DM600_config.floats(1) = display_bias.Value 'reset default display bias 
            DM600_config.floats(2) = 0                  'default low display value 
            DM600_config.floats(3) = 100                'default high display value           
            DM600_config.floats(4) = 0                  'default deadband 
            DM600_config.floats(5) = 0
            DM600_config.floats(6) = 0
            DM600_config.floats(7) = 0
            DM600_config.int(0) = 3
            DM600_config.int(1) = 3
            DM600_config.int(2) = 0
            DM600_config.int(3) = 4
            DM600_config.int(4) = 0
            DM600_config.int(5) = 0
            DM600_config.int(6) = 0
            DM600_config.int(7) = 0
            ' scale_ranges runs before Mode and config_input_byte are set on the lines below.
            scale_ranges()
            Mode = "TC"
            ' Input type code 2 here, where the RTD path writes 0. Byte 0 is set to 1 on both
            ' paths.
            DM600_config.config_input_byte(3) = 2
            DM600_config.config_input_byte(0) = 1   ' single 
            ToolStripWarning.Visible = True
        End If
    End Sub
End Class
