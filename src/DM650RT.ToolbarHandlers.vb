' Toolbar, hover and calibration handlers for the DM650RT form. They read process values from the
' device into the readout labels, load and save configuration through XML files, write
' configuration to the device, and run a factory reset and two self-calibrations. Device calls go
' through dserial and return FT_ERRORS codes. The device handlers stop Timer1 and show the wait
' cursor first, then restore both on their exit paths. The calibration and reset routines reuse
' the read handler and config_to_device instead of repeating their steps. Small timers flip a
' Boolean on each tick to swap between two toolbar images, and loads, saves and editor selections
' show ToolStripWarning, whose visibility change starts its own blink timer.
Imports System.Threading
'
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    '*******************************************************************************************
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles READPROCESS.Click
        '
        '
        Me.Timer1.Enabled = False
        ' This handler serves the READPROCESS button despite its name, and the calibration
        ' routines call it directly to refresh the readout. Timer1 stays off for the whole read
        ' and is turned back on at both exits.
        Me.Cursor = Cursors.WaitCursor
        '
        On Error GoTo instru
        '
        Dim state As FT_ERRORS
        Dim device_address As Integer

        Me.Cursor = Cursors.WaitCursor
        '
        device_address = 0
        state = 0
        ' Reads process data from device address 0 into DM600_PROCESS_DATA.DATA, which the
        ' branches below format. A non-OK status skips every update, so the labels and the clock
        ' display keep their previous contents.
        state = Command_READ_SMART_DISPLAY_PROCESS(dserial, device_address)
        If state = FT_ERRORS.FT_OK Then
            '
            mA_Signal.Text = Format$(DM600_PROCESS_DATA.DATA(0), "###0.000") 'mA signal
            V_Signal.Text = Format$(DM600_PROCESS_DATA.DATA(1), "###0.000") 'VOLT

            ' DM600_config.int(2) chooses only the unit suffix: 0 gives " mA" and any other value
            ' gives " V". For example, DATA(3) = 4.2 shows as "4.200 mA".
            If DM600_config.int(2) = 0 Then
                elec_signal.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.000") & " mA"
            Else
                elec_signal.Text = Format$(DM600_PROCESS_DATA.DATA(3), "###0.000") & " V"
            End If
            '*******************************
            'above change to change the number of decimal places

            If DM600_config.int(14) = 5 Then
                ' DM600_config.int(14) sets the number of decimals for the rate, from 1 to 5. Any
                ' other value, including 0 or one out of range, shows a whole number. With int(14)
                ' = 2, a rate of 12.3456 shows as "12.35" because Format rounds to the mask.
                Display_Rate.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0.00000")
            ElseIf DM600_config.int(14) = 4 Then
                Display_Rate.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0.0000")
            ElseIf DM600_config.int(14) = 3 Then
                Display_Rate.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0.000")
            ElseIf DM600_config.int(14) = 2 Then
                Display_Rate.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0.00")
            ElseIf DM600_config.int(14) = 1 Then
                Display_Rate.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0.0")
            Else
                Display_Rate.Text = Format$(DM600_PROCESS_DATA.DATA(5), "###0")
            End If

            ' The total uses total_decimal_place with the same mapping, so the rate and the total
            ' can show different precisions.
            If total_decimal_place = 5 Then
                Total_count.Text = Format$(DM600_PROCESS_DATA.DATA(6), "###0.00000")
            ElseIf total_decimal_place = 4 Then
                Total_count.Text = Format$(DM600_PROCESS_DATA.DATA(6), "###0.0000")
            ElseIf total_decimal_place = 3 Then
                Total_count.Text = Format$(DM600_PROCESS_DATA.DATA(6), "###0.000")
            ElseIf total_decimal_place = 2 Then
                Total_count.Text = Format$(DM600_PROCESS_DATA.DATA(6), "###0.00")
            ElseIf total_decimal_place = 1 Then
                Total_count.Text = Format$(DM600_PROCESS_DATA.DATA(6), "###0.0")
            Else
                Total_count.Text = Format$(DM600_PROCESS_DATA.DATA(6), "###0")
            End If
            '************************
            BatchCount.Text = Format$(DM600_PROCESS_DATA.DATA(10), "###0")

            ' DATA(7) is treated as a flag: exactly 0 shows "Off" and any nonzero value shows
            ' "On".
            If DM600_PROCESS_DATA.DATA(7) = 0 Then

                Me.Relay.Text = "Off"

            Else
                Me.Relay.Text = "On"
            End If

            ' On the normal path read_clock runs only after a successful read, but the error path
            ' below also calls it.
            read_clock()
            '
        End If
        '************************************************************************************
        '
        Me.Cursor = Cursors.Default
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
instru:

        ' A runtime error anywhere in the read lands here with no message. Labels assigned before
        ' the fault keep their new text, so the readout can be partly updated.
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        read_clock()
        Exit Sub
    End Sub

    Private Function config_to_device() As Boolean
        '
        On Error GoTo ErrorHandler
        Dim state As FT_ERRORS
        '
        state = Command_WRITE_DM650RT_DISPLAY_CONFIG(dserial, 0)
        ' A non-OK status takes the same steps as the error handler: the message, a True result
        ' and Close_Port. After a failed write the port has been closed for later commands.
        If state <> FT_ERRORS.FT_OK Then
            On Error GoTo ErrorHandler
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            Close_Port()
            Exit Function
        End If
        Exit Function
' Only a runtime error reaches this label. It and a failed write set the result to True. A
' successful write leaves the result at its default False. ButtonFactoryReset treats True as
' failure.
ErrorHandler:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        Close_Port()
        Exit Function
    End Function
    '*****************************************************************************************************************************************
    '
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.Click
        '
        Me.Timer1.Enabled = False
        ' The working load passes True and DM650LP_MODEL to get_DM650RT_xml, where the file load
        ' button passes False and DM650RT_MODEL. The result goes to the editor and the warning is
        ' shown. Unlike ButtonFactoryReset, this handler ignores the Boolean that
        ' write_DM650RT_config_to_editor returns.
        Me.Cursor = Cursors.WaitCursor
        '
        get_DM650RT_xml(True, DM650LP_MODEL)
        write_DM650RT_config_to_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        '
        Me.Timer1.Enabled = True
        '
    End Sub

    ''' <summary>
    ''' The working save turns the Load button red. The Load hover handlers swap only Black and
    ''' Blue, so the red survives hovering. Timer1 is not touched here.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.Click
        '
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        ' The editor is copied into the config before Save_DM650RT_Xml runs, so the saved file
        ' holds the values currently in the editor.
        write_editor_into_DM650RT_config()
        '
        Save_DM650RT_Xml(True, DM650LP_MODEL)
        'save editor as xml file
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        '
    End Sub

    ''' <summary>
    ''' ButtonFactoryReset uses this to blank the readouts. mA_Signal and V_Signal are not cleared
    ''' and keep their last values.
    ''' </summary>
    Private Sub clear_process_data()
        '*******************************
        elec_signal.Text = ""
        Display_Rate.Text = ""
        Relay.Text = ""
        ReadTime.Text = ""
        ReadDate.Text = ""
        Total_count.Text = ""
        BatchCount.Text = ""
    End Sub
    '
    Private Sub ToolStripButtonHelp_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim appdata As New specialfolder
        ' The help paths are built from the common application data folder plus a fixed subfolder
        ' and file name. Process.Start opens the PDF with the program associated with that file
        ' type.
        Dim Help_File As String = appdata.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\USB Speed Link Data\USB_Link\Help\710_Help.pdf"
        System.Diagnostics.Process.Start(Help_File)
        '
    End Sub


    Private Sub InputSetup()
        '
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' A type or unit change only shows ToolStripWarning, through InputSetup.
    ''' </summary>
    Private Sub cboTypeEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub
    Private Sub cboUnitsEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        InputSetup()
        ToolStripWarning.Visible = True
    End Sub


    Private Sub UserGuideATEXTransmitterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim appdata As New specialfolder
        Dim Help_File As String = appdata.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\USB Speed Link Data\USB_Link\Help\SCH4 Data Sheet.pdf"
        System.Diagnostics.Process.Start(Help_File)
    End Sub

    Private Sub DataSheetStainlessSteelEnclosureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim appdata As New specialfolder
        Dim Help_File As String = appdata.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\USB Speed Link Data\USB_Link\Help\Stainless.pdf"
        System.Diagnostics.Process.Start(Help_File)
    End Sub

    ''' <summary>
    ''' ToolStripButton1 is the power button, and clicking it closes the form. The read handler is
    ''' the method named ToolStripButton1_Click.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        '
        Me.Close()
    End Sub
    '
    '***************************************************************************************************************
    'sub for processing calibration
    '******************************
    Private Sub Calibration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    Private Sub ButtonFactoryReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFactoryReset.Click
        ' The factory reset loads the defaults into the editor and clears the readouts. It then
        ' checks the editor flag before anything is written to the device.
        Me.Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '
        Call DefaultToEditor()

        'writes the  edit(default config in this case) to device
        Me.Cursor = Cursors.WaitCursor
        '
        'check for errors below
        On Error GoTo anyerror
        '
        'clear process data
        clear_process_data()
        '
        Dim config_error As Boolean
        ' The Boolean from write_DM650RT_config_to_editor serves as an error flag. True skips the
        ' device write and falls through to anyerror.
        config_error = write_DM650RT_config_to_editor()
        '
        If config_error = True Then
            '

        Else
            'config_error <> True
            config_error = config_to_device()
            'write config to device
            If config_error = True Then
                ' By this point config_to_device has already shown its own message and closed the
                ' port, so the user sees a second message from anyerror.
                GoTo anyerror
                '
            Else
                ' Only a fully successful write leaves here with the timer and cursor restored.
                ' Every other path ends at anyerror.
                Me.Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
                '
            End If
            '
        End If
        '
anyerror:
        ' Three things lead here: a runtime error after the On Error line, a True editor flag or a
        ' failed device write. DefaultToEditor runs before On Error is set, so its errors do not
        ' come here.
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub ButtonCal0mV_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The calibration config is built from fixed values: tc_code 7, up_scale 1, units 2, a
        ' range of 0 to 50 and zero trims. ButtonCal50mV_Click writes the same values, and only
        ' the self-cal command differs.
        Dim DEVICE_CONFIG As CONFIG_DATA = Nothing

        On Error GoTo ErrorHandler2
        On Error GoTo ErrorHandler2
        Me.Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        '
        DEVICE_CONFIG.tc_code = 7
        DEVICE_CONFIG.up_scale = 1
        DEVICE_CONFIG.units = 2
        DEVICE_CONFIG.spare = 0
        DEVICE_CONFIG.low_range = 0
        DEVICE_CONFIG.high_range = 50
        DEVICE_CONFIG.low_trim = 0
        DEVICE_CONFIG.high_trim = 0

        Dim state As FT_ERRORS
        ' The steps must run in order: the config write has to succeed, then comes the
        ' Sleep(10000) pause, then the 0mV self-cal command. A failed write returns before any
        ' calibration is attempted.
        state = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, DEVICE_CONFIG)
        If state <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(10000)
        state = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)
        If state <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        Else
            ' On success the read handler refreshes the readout. It switches Timer1 off and back
            ' on itself, and the lines after the call enable it again. The read handler has its
            ' own On Error handler, so errors inside the read do not reach ErrorHandler2.
            Call ToolStripButton1_Click(1, Nothing)
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
ErrorHandler2:
        MsgBox("0mV  Cal did not work")
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The routine ends here, so no later step runs after the message.
        Exit Sub
    End Sub

    ''' <summary>
    ''' This runs the same sequence as ButtonCal0mV_Click, with the same fixed config and pause, but
    ''' ends with the 50mV self-cal command.
    ''' </summary>
    Private Sub ButtonCal50mV_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim DEVICE_CONFIG As CONFIG_DATA = Nothing

        On Error GoTo ErrorHandler2
        On Error GoTo ErrorHandler2
        Me.Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        '
        DEVICE_CONFIG.tc_code = 7
        DEVICE_CONFIG.up_scale = 1
        DEVICE_CONFIG.units = 2
        DEVICE_CONFIG.spare = 0
        DEVICE_CONFIG.low_range = 0
        DEVICE_CONFIG.high_range = 50
        DEVICE_CONFIG.low_trim = 0
        DEVICE_CONFIG.high_trim = 0

        Dim state As FT_ERRORS
        state = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, DEVICE_CONFIG)
        If state <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Sleep(10000)
        state = Command_SELF_CAL_VALNOTRA16xx_50mV(dserial)
        If state <> FT_ERRORS.FT_OK Then
            MsgBox("50mV  Cal did not work due to communication error")
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub

        Else
            Call ToolStripButton1_Click(1, Nothing)
            Me.Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

        Exit Sub
ErrorHandler2:
        MsgBox("50mV  Cal did not work")
        Me.Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' As in ButtonCal0mV_Click, the routine ends after the message.
        Exit Sub
    End Sub
    Private Sub Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.MouseEnter
        ' Hovering shows the red power icon, and MouseLeave puts the plain one back.
        Me.ToolStripButton1.Image = My.Resources.power26_red

    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.MouseLeave
        Me.ToolStripButton1.Image = My.Resources.power26

    End Sub
    ''' <summary>
    ''' Timer2 makes the Write icon blink. Each tick shows the image for the current writeicon
    ''' value, then flips it. writeicon = writeicon = False assigns the result of comparing
    ''' writeicon with False, which is its negation, so the two images alternate on every tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        '
        If writeicon = True Then
            Me.ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            Me.ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        '
        writeicon = writeicon = False
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' Timer2 starts on hover and stops on leave, so the blink happens only while hovering.
        ' MouseLeave then sets the plain image, so the icon never stays on a blink frame.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        '
        Me.ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    '
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick
        '
        If readicon = True Then
            ' This uses the same toggle as Timer2_Tick, driven by readicon. upload36 is both one
            ' of the blink frames and the resting image that MouseLeave sets.
            Me.ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            Me.ToolStripButtonRead.Image = My.Resources.upload36
        End If
        '
        readicon = readicon = False
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        '
        Me.ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    '
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub
    '
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        Me.ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only Black becomes Blue, so a Load button turned red by the working save stays red while
        ' hovered.
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue

        Else

        End If
        '
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Likewise, only Blue goes back to Black, which leaves a red Load button unchanged.
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black

        Else

        End If
    End Sub
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Help.MouseEnter
        Me.Help.Image = My.Resources.question3blue

    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Help.MouseLeave

        Me.Help.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles READPROCESS.MouseEnter
        '
        Me.READPROCESS.Image = My.Resources.teacherreading_red
        '
    End Sub
    '
    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles READPROCESS.MouseLeave
        Me.READPROCESS.Image = My.Resources.teacherreading
    End Sub
    '
    '
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        '
        If sync = True Then
            ' Timer5 alternates the two sync images in the same way, flipping sync on each tick.
            Me.ToolStripWarning.Image = My.Resources.synchronization5_red

        Else
            Me.ToolStripWarning.Image = My.Resources.synchronization5_red_90

        End If

        sync = sync = False
    End Sub

    ''' <summary>
    ''' VisibleChanged fires only when Visible actually changes, so repeated Visible = True
    ''' assignments start the blink only once. The handler does not look at the new value, so hiding
    ''' the warning also enables Timer5.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        '
        Timer5.Interval = 200
        Timer5.Enabled = True
        '
    End Sub
    '
    '
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFileLoad.Click
        '
        Me.Timer1.Enabled = False
        ' The file load takes the same steps as the working load but passes False and
        ' DM650RT_MODEL.
        Me.Cursor = Cursors.WaitCursor
        '
        get_DM650RT_xml(False, DM650RT_MODEL)
        write_DM650RT_config_to_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        '
        Me.Timer1.Enabled = True
        '
    End Sub
    '
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.Click
        '
        Me.Cursor = Cursors.WaitCursor
        ' The file save keeps the same order as the working save but does not recolour the Load
        ' button.
        write_editor_into_DM650RT_config()
        '
        Save_DM650RT_Xml(False, DM650RT_MODEL)
        'save editor as xml file
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
        '
    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.MouseEnter

        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFileSave.MouseLeave

        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
