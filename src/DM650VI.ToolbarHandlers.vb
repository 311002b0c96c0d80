' Drives a device-configuration form from its toolbar, its calibration panel and its hover
' effects. Each device exchange passes dserial to a Command_ function, checks the returned
' FT_ERRORS against FT_OK, and only then copies the shared DM600_PROCESS_DATA, DM600_CAL or
' smart_display_tag_manifest values into controls. Timer1 is switched off before each exchange and
' switched back on at every exit, so its tick never overlaps a command. Configuration moves from
' XML or defaults to the editor controls to the device, and the Save handlers copy it back from
' the controls to smart_display_tag_manifest and XML. Setting ToolStripWarning visible starts
' Timer5, which animates it, while Timer2 and Timer3 blink the Write and Read icons only during
' hover.
Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calibration text boxes declared WithEvents; cmdReadCal_Click fills them from
    ''' DM600_CAL.in_cal with three decimals.
    ''' </summary>
    Public WithEvents txtCal_10V As System.Windows.Forms.TextBox
    Public WithEvents txtCal_0mA As System.Windows.Forms.TextBox
    Public WithEvents txtCal_0V As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Reads live process values and then the device clock. If the status is not FT_OK, the labels
    ''' keep their old text and no message is shown; a raised error jumps to ERROR_CATCH.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim returnval As FT_ERRORS

        On Error GoTo ERROR_CATCH
        ' Never assigned, so the read goes to address 0, the Int32 default.
        Dim device_address As Int32

        Me.Cursor = Cursors.WaitCursor
        returnval = Command_READ_SMART_DISPLAY_PROCESS(dserial, device_address)

        If returnval = FT_ERRORS.FT_OK Then       'now verify data

            ' DATA indices 0, 8, 9 and 1 feed the four signal labels; all use three decimals, so
            ' 4.5 shows as "4.500".
            RawSignal.Text = Format$(DM600_PROCESS_DATA.DATA(0), "###0.000")
            mA_Signal.Text = Format$(DM600_PROCESS_DATA.DATA(8), "###0.000")
            V_Signal.Text = Format$(DM600_PROCESS_DATA.DATA(9), "###0.000")
            mA_In.Text = Format$(DM600_PROCESS_DATA.DATA(1), "###0.000")

            ' Display precision comes from config slot 14: 6 gives 5 decimals, 5 gives 4, 4 gives
            ' 3 and 3 gives 2, and any other value falls to 1. For example, 12.3456 with setting 4
            ' shows "12.346", and with setting 2 it shows "12.3".
            If DM600_config.int(DM600_element.decimal_point) = 6 Then
                Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.00000")
            ElseIf DM600_config.int(DM600_element.decimal_point) = 5 Then
                Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.0000")
            ElseIf DM600_config.int(DM600_element.decimal_point) = 4 Then
                Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.000")
            ElseIf DM600_config.int(DM600_element.decimal_point) = 3 Then
                Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.00")
            Else
                Display_PV.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.0")
            End If

            ' Only an exact zero reads Off; any nonzero value, negative included, reads On.
            If DM600_PROCESS_DATA.DATA(7) = 0 Then
                Relay.Text = "Off"
            Else
                Relay.Text = "On"
            End If

            ' read_clock is called only after a good process read; it has its own error handler
            ' and re-enables Timer1 itself before this handler does.
            read_clock()

        End If

        'if we a talking to another device port then dont expect this to work
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

        'here because if both windows are open and one is resetting  time out this may through an event in another window
        'so better put a catch here!!
        Me.Cursor = Cursors.Default

        Exit Sub

ERROR_CATCH:                'this can catch an device comms timeout over another USB

        Timer1.Enabled = True
        'if we a talking to another device port then dont expect this to work
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Reads the device clock into smart_display_tag_manifest.log_time_now and shows it as
    ''' zero-padded time and date strings in ReadTime and ReadDate; the strings are also kept in
    ''' ecodin_time and ecodin_date.
    ''' </summary>
    Private Sub read_clock()

        Dim seconds As String
        Dim hours As String
        Dim minutes As String
        Dim days As String
        Dim month As String

        Dim device_address As Int32

        ' Clearing ActiveControl takes focus off any control before the read.
        Me.ActiveControl = Nothing
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_CATCH
        Dim returnval As FT_ERRORS
        returnval = Command_READ_DM600_TIME(dserial, device_address)


        ' A non-OK status is routed to the same handler as a raised error, so the labels are left
        ' unchanged and Timer1 is re-enabled.
        If returnval <> FT_ERRORS.FT_OK Then GoTo ERROR_CATCH

        'hours here in range 0 - 23
        If smart_display_tag_manifest.log_time_now.hours > 9 Then
            hours = smart_display_tag_manifest.log_time_now.hours
        Else
            hours = "0" & CStr(smart_display_tag_manifest.log_time_now.hours)
        End If

        If smart_display_tag_manifest.log_time_now.minutes > 9 Then
            minutes = smart_display_tag_manifest.log_time_now.minutes
        Else
            minutes = "0" & CStr(smart_display_tag_manifest.log_time_now.minutes)
        End If

        'seconds here in range 0 - 60
        If smart_display_tag_manifest.log_time_now.seconds > 9 Then
            seconds = smart_display_tag_manifest.log_time_now.seconds
        Else
            seconds = "0" & CStr(smart_display_tag_manifest.log_time_now.seconds)
        End If

        If smart_display_tag_manifest.log_time_now.day > 9 Then
            days = smart_display_tag_manifest.log_time_now.day
        Else
            days = "0" & CStr(smart_display_tag_manifest.log_time_now.day)
        End If

        If smart_display_tag_manifest.log_time_now.month > 9 Then
            month = smart_display_tag_manifest.log_time_now.month
        Else
            month = "0" & CStr(smart_display_tag_manifest.log_time_now.month)
        End If

        ' For example, hours 9, minutes 5 and seconds 30 give "09:05:30".
        ecodin_time = hours & ":" & minutes & ":" & seconds

        ' Day 3 and month 11 give "03/11/" and then the year; the year is converted with CStr and
        ' not padded.
        ecodin_date = days & "/" & month & "/" & CStr(smart_display_tag_manifest.log_time_now.year)

        ReadTime.Text = ecodin_time
        ReadDate.Text = ecodin_date
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub
ERROR_CATCH:                'this can catch an device comms timeout over another USB

        Timer1.Enabled = True
        'if we a talking to another device port then dont expect this to work
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes the editor configuration to the device at address 0. It returns True on failure and
    ''' False on success, the Boolean default, because the success path exits without assigning the
    ''' result.
    ''' </summary>
    Private Function config_to_device() As Boolean
        On Error GoTo ERROR_CATCH
        Dim returnval As FT_ERRORS
        returnval = Command_WRITE_SMART_DISPLAY_CONFIG(dserial, 0)
        If returnval <> FT_ERRORS.FT_OK Then GoTo ERROR_CATCH
        Exit Function


' Both a non-OK status and a raised error land here: a message is shown, the result is set to True
' and Close_Port is called.
ERROR_CATCH:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()


    End Function


    ''' <summary>
    ''' Loads a configuration through get_DM650VI_xml with True as the first argument, then pushes
    ''' it and the tag manifest into the editor controls. There is no error handler, so an exception
    ''' leaves Timer1 off and the wait cursor showing.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        get_DM650VI_xml(True, DM650VI_MODEL)

        write_DM650VI_config_to_editor()

        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

        ' NumericUpDown.Value throws ArgumentOutOfRangeException if a stored byte lies outside the
        ' control's Minimum to Maximum range.
        NumericUpDownPassword1.Value = CInt(smart_display_tag_manifest.password_byte_0)
        NumericUpDownPassword2.Value = CInt(smart_display_tag_manifest.password_byte_1)
        NumericUpDownPassword3.Value = CInt(smart_display_tag_manifest.password_byte_2)
        NumericUpDownPassword4.Value = CInt(smart_display_tag_manifest.password_byte_3)
        TextBoxLatitude.Text = CStr(smart_display_tag_manifest.latitude)
        TextBoxLongitude.Text = CStr(smart_display_tag_manifest.longitude)
        Me.Cursor = Cursors.Default

        ' Showing the warning triggers ToolStripWarning_VisibleChanged, which starts the Timer5
        ' animation.
        ToolStripWarning.Visible = True
        Timer1.Enabled = True
        Exit Sub

    End Sub

    ''' <summary>
    ''' Copies the editor and form fields back into smart_display_tag_manifest, then saves with True
    ''' as the first argument, matching the Working Load handler.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ' Red marks the Load button after a save; the Load hover handlers only swap Black and
        ' Blue, so the red stays through later hovers.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        write_editor_into_DM650VI_config()

        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text
        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value
        ' CDec throws on text that does not parse as a decimal. With no handler here, the
        ' exception leaves before Save_DM650VI_Xml runs and the cursor stays on WaitCursor.
        smart_display_tag_manifest.latitude = CDec(TextBoxLatitude.Text)
        smart_display_tag_manifest.longitude = CDec(TextBoxLongitude.Text)

        Save_DM650VI_Xml(True, DM650VI_MODEL)

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Blanks every label that the process and clock reads fill, so stale readings are not shown
    ''' after a factory reset.
    ''' </summary>
    Private Sub clear_process_data()
        RawSignal.Text = ""
        mA_Signal.Text = ""
        V_Signal.Text = ""
        mA_In.Text = ""
        Display_PV.Text = ""
        Relay.Text = ""
        ReadTime.Text = ""
        ReadDate.Text = ""

    End Sub



    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim helppath As String
        Dim p As New specialfolder
        ' The PDF path is built under the common application-data folder, and Process.Start opens
        ' it with whatever program the system associates with .pdf files.
        helppath = p.GetSpecialFolderLocation(p.CSIDL.COMMON_APPDATA) + "\USB Speed Link Data\USB_Link\Help\710_Help.pdf"
        System.Diagnostics.Process.Start(helppath)
    End Sub

    Private Sub InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' InputSetup only shows ToolStripWarning, so both lines here have the same effect.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub

    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim helppath As String
        Dim p As New specialfolder
        helppath = p.GetSpecialFolderLocation(p.CSIDL.COMMON_APPDATA) + "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf"
        System.Diagnostics.Process.Start(helppath)
    End Sub

    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim helppath As String
        Dim p As New specialfolder
        helppath = p.GetSpecialFolderLocation(p.CSIDL.COMMON_APPDATA) + "\USB Speed Link Data\USB_Link\Help\Stainless.pdf"
        System.Diagnostics.Process.Start(helppath)
    End Sub


    ''' <summary>
    ''' The power button closes the form.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click


        Me.Close()

    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click

        PanelCal.Visible = False

    End Sub

    ''' <summary>
    ''' Reads the six input calibration values and shows each with three decimals. Both the success
    ''' path and the error path end at GET_OUT, which re-enables Timer1 and restores the cursor.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click

        On Error GoTo ERROR_CATCH

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        Dim returnval As FT_ERRORS

        Dim device_address As Int32

        returnval = Command_READ_SMART_DISPLAY_CAL(dserial, device_address, &H1980)

        If returnval <> FT_ERRORS.FT_OK Then GoTo ERROR_CATCH

        txtCal_0mA.Text = Format$(DM600_CAL.in_cal(DM600_cal_element.cal_0mA), "###0.000")
        txtCal20mA.Text = Format$(DM600_CAL.in_cal(DM600_cal_element.cal_20mA), "###0.000")
        txtCal50mA.Text = Format$(DM600_CAL.in_cal(DM600_cal_element.cal_50mA), "###0.000")
        txtCal_10V.Text = Format$(DM600_CAL.in_cal(DM600_cal_element.cal_10V), "###0.000")
        txtCal50V.Text = Format$(DM600_CAL.in_cal(DM600_cal_element.cal_50V), "###0.000")
        txtCal_0V.Text = Format$(DM600_CAL.in_cal(DM600_cal_element.cal_0V), "###0.000")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' Skips the error message on success while still running the shared cleanup at GET_OUT.
        GoTo GET_OUT

ERROR_CATCH:
        MsgBox("Error reading calibration")
GET_OUT:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Clears the error handler before the Sub returns.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Loads defaults into the editor, blanks the readings, then writes the editor configuration to
    ''' the device. Either helper returning True is treated as a failure.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Runs before On Error is set, so an error raised inside DefaultToEditor is not caught by
        ' this handler's ERROR_CATCH.
        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ERROR_CATCH
        clear_process_data()
        Dim error_found As Boolean
        error_found = write_DM650VI_config_to_editor()
        If error_found = True Then GoTo ERROR_CATCH

        ' config_to_device has already shown its own message and closed the port on failure, so a
        ' failure here also produces "error loading data" as a second message.
        error_found = config_to_device()
        If error_found = True Then GoTo ERROR_CATCH

        GoTo EXIT_CLEAN

ERROR_CATCH:
        MsgBox("error loading data")

EXIT_CLEAN:
        Me.Cursor = Cursors.Default

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes a fixed configuration, waits, then sends the 0mV self-cal command and re-reads the
    ''' process values. It uses the same configuration as ButtonCal50mV_Click and differs from it
    ''' only in the self-cal command and the messages.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ssconfig As CONFIG_DATA
        Dim returnval As FT_ERRORS


        On Error GoTo ERROR_CATCH
        On Error GoTo ERROR_CATCH
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' These field values are the same as in the 50mV handler; the configuration must be
        ' accepted before the self-cal command is sent.
        ssconfig.tc_code = 7
        ssconfig.up_scale = 1 'upscale
        ssconfig.units = 2 'units
        ssconfig.spare = 0
        ssconfig.high_range = 50
        ssconfig.high_trim = 0
        ssconfig.low_range = 0
        ssconfig.low_trim = 0

        returnval = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, ssconfig)

        If returnval <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Sleep runs on the UI thread, so the form does not repaint or respond until it returns.
        Sleep(10000)


        returnval = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)

        If returnval <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Reuses the READPROCESS handler to refresh the readings. That handler disables and
        ' re-enables Timer1 itself, and the lines after it enable Timer1 once more.
        ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

ERROR_CATCH:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler ends here, so no further calibration steps run after this message.
        Exit Sub


    End Sub

    ''' <summary>
    ''' Same sequence as the 0mV handler, but it ends with the 50mV self-cal command.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ssconfig As CONFIG_DATA
        Dim returnval As FT_ERRORS


        On Error GoTo ERROR_CATCH
        On Error GoTo ERROR_CATCH
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ssconfig.tc_code = 7
        ssconfig.up_scale = 1 'upscale
        ssconfig.units = 2 'units
        ssconfig.spare = 0
        ssconfig.high_range = 50
        ssconfig.high_trim = 0
        ssconfig.low_range = 0
        ssconfig.low_trim = 0

        returnval = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, ssconfig)

        If returnval <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Sleep(10000)


        ' Runs only after the configuration write returned FT_OK and the Sleep has finished.
        returnval = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)

        If returnval <> FT_ERRORS.FT_OK Then
            MsgBox("50mV  Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Passes 1 as sender, boxed to Object; the READPROCESS handler does not read sender.
        ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

ERROR_CATCH:
        MsgBox("50mV  Cal did not work")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The handler ends here after the message, as in the 0mV handler.
        Exit Sub


    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26

    End Sub

    ''' <summary>
    ''' Fires every 200 ms while the mouse is over the Write button, switching between two images;
    ''' writeicon flips each tick to keep them alternating.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If (writeicon) Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow

        End If
        writeicon = Not (writeicon)
    End Sub

    ''' <summary>
    ''' Enables Timer2 and sets a 200 ms interval; MouseLeave stops it and puts back the plain
    ''' download61 image.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' The Read button blinks the same way with Timer3 and readicon.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If (readicon) Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36

        End If
        readicon = Not (readicon)
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Only Black turns Blue, so a button marked Red by WorkingSave keeps its colour while the
    ''' mouse is over it.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter

        If (ToolStripButton1WorkingLoad.ForeColor = Color.Black) Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If

    End Sub

    ''' <summary>
    ''' Only Blue goes back to Black, so the Red marker survives when the mouse leaves.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If (ToolStripButton1WorkingLoad.ForeColor = Color.Blue) Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If

    End Sub
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red

    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Alternates the warning image every tick, with sync flipped each time, so the icon appears to
    ''' rotate.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If (sync) Then
            ToolStripWarning.Image = My.Resources.synchronization5_red

        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not (sync)


    End Sub

    ''' <summary>
    ''' VisibleChanged fires only when Visible actually changes, in either direction. Setting it
    ''' True again while it is already shown does not reach this handler.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True

    End Sub
    ''' <summary>
    ''' Same flow as the Working Load handler, but with False as the first argument to
    ''' get_DM650VI_xml.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        get_DM650VI_xml(False, DM650VI_MODEL)

        write_DM650VI_config_to_editor()

        Tag_No.Text = smart_display_tag_manifest.Tag_No
        Contact.Text = smart_display_tag_manifest.web_address

        NumericUpDownPassword1.Value = CInt(smart_display_tag_manifest.password_byte_0)
        NumericUpDownPassword2.Value = CInt(smart_display_tag_manifest.password_byte_1)
        NumericUpDownPassword3.Value = CInt(smart_display_tag_manifest.password_byte_2)
        NumericUpDownPassword4.Value = CInt(smart_display_tag_manifest.password_byte_3)
        TextBoxLatitude.Text = CStr(smart_display_tag_manifest.latitude)
        TextBoxLongitude.Text = CStr(smart_display_tag_manifest.longitude)
        Me.Cursor = Cursors.Default

        ToolStripWarning.Visible = True

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Same flow as the Working Save handler, but with False as the first argument to
    ''' Save_DM650VI_Xml. It does not colour the Load button and has no error handler, so an
    ''' unparsable latitude or longitude stops it before the save.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor

        write_editor_into_DM650VI_config()

        smart_display_tag_manifest.Tag_No = Tag_No.Text
        smart_display_tag_manifest.web_address = Contact.Text
        smart_display_tag_manifest.password_byte_0 = NumericUpDownPassword1.Value
        smart_display_tag_manifest.password_byte_1 = NumericUpDownPassword2.Value
        smart_display_tag_manifest.password_byte_2 = NumericUpDownPassword3.Value
        smart_display_tag_manifest.password_byte_3 = NumericUpDownPassword4.Value
        smart_display_tag_manifest.latitude = CDec(TextBoxLatitude.Text)
        smart_display_tag_manifest.longitude = CDec(TextBoxLongitude.Text)

        Save_DM650VI_Xml(False, DM650VI_MODEL)

        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue

    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub

    ''' <summary>Index of a setting in DM600_config.int.</summary>
    Enum DM600_element
        ''' <summary>
        ''' Slot 14 of DM600_config.int, read by the READPROCESS handler to choose Display_PV's
        ''' number of decimals.
        ''' </summary>
        decimal_point = 14
    End Enum

    ''' <summary>Index of an input calibration point in DM600_CAL.in_cal, the same number the self-cal
    ''' buttons send as the cal point.</summary>
    Enum DM600_cal_element
        ''' <summary>
        ''' Indices into DM600_CAL.in_cal; cmdReadCal_Click maps each one to its own text box.
        ''' </summary>
        cal_0mA = 0
        cal_20mA = 1
        cal_50mA = 2
        cal_10V = 3
        cal_50V = 4
        cal_0V = 5
    End Enum

End Class
