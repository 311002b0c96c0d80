' Six calibration handlers load a fixed preset into VALNOTRA1700_CONFIG, copy it into the editor
' with ConfigToEditor and write it to the device through ToolStripButtonWrite_Click. Each then
' waits, sends a self-calibration command over dserial and reads back twice through
' ToolStripButton1_Click. Timer1 is disabled and the wait cursor shown for the whole sequence. The
' other handlers swap toolbar images or text colours on mouse enter and leave, and Timer2 to
' Timer5 blink icons by flipping the shared flags writeicon, readicon, recordicon and sync on each
' tick. File load and save use get_VALNOTRA1700_xml and Save_VALNOTRA1700_Xml with
' Customise.VALNOTRA1700_MODEL, then show ToolStripWarning, which starts Timer5.
Option Explicit On
Imports System.Xml.Serialization

Partial Public Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    '       CALIBRATION
    '
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ButtonCAL200mV_Click(sender As Object, e As EventArgs) Handles ButtonCAL200mV.Click

        ' Any runtime error from here on jumps to there_is_a_problem, which re-enables Timer1 and
        ' restores the cursor. Without it, a failure in the write, the sleeps or the reads would
        ' leave Timer1 disabled and the wait cursor showing.
        On Error GoTo there_is_a_problem

        ' loading SET up with default 
        Timer1.Enabled = False
        ' The wait cursor is set again after the write call, so it stays up even if that handler
        ' changes the cursor.
        Cursor = Cursors.WaitCursor

        ' The loading flag is True only while the preset fields are assigned, and it is cleared
        ' again before ConfigToEditor runs.
        loading = True


        ' input_type and range_code always get the same code, and that code picks the range. The
        ' values are 31 for 200 mV, 32 for 1 V, 33 for 10 V, 34 for both mA handlers and 35 for W.
        input_type = 31
        VALNOTRA1700_CONFIG.range_code = 31
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1
        VALNOTRA1700_CONFIG.display_lo_in = 0
        ' The display input span equals the scale span, so for this preset 0..200 in maps to
        ' 0..200 shown. Both trips sit mid-span at 100 with 0.1 hysteresis, and the output range
        ' is also 0..200.
        VALNOTRA1700_CONFIG.display_hi_in = 200
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 200
        VALNOTRA1700_CONFIG.trip1_setpoint = 100
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0
        VALNOTRA1700_CONFIG.trip2_setpoint = 100
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 200
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        ' The load, the 4 and 20 user output limits, the 21.5 fault signal and lock_trim 0 are the
        ' same in every calibration preset; only the span, trips and tag differ.
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        ' device_tag names which calibration this configuration was written for. The leading and
        ' trailing spaces are part of the stored string.
        VALNOTRA1700_CONFIG.device_tag = " 200 mV Calibration "
        loading = False

        ' The preset reaches the editor controls before the write handler is called, so the editor
        ' shows what is being sent.
        ConfigToEditor()

        ' Refresh repaints the form now, because the rest of the handler blocks the UI thread with
        ' Sleep for about six seconds.
        Refresh()

        ' First put in the range if different than fomrat reqested.
        ToolStripButtonWrite_Click(1, Nothing)


        ' we are going to cal the device
        Cursor = Cursors.WaitCursor

        ' give some time for the device to figure out what range it is ! 
        Sleep(4000)

        ' The command returns an FT_ERRORS value, and only FT_OK counts as success.
        Dim return_code As FT_ERRORS

        ' The self-calibration is sent only after the 4 second wait that follows the write, so the
        ' device has switched to range 31 first.
        return_code = Command_SELF_CAL_VALNOTRA16xx_200mV(dserial)

        ' On failure the handler restores Timer1 and the cursor and leaves without doing either
        ' read-back.
        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("200mV Cal did not work")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' give some Time
        Sleep(1000)

        ' link1 perfom a READ 
        ToolStripButton1_Click(1, Nothing)
        ' just to make sure SM8000 sets of selg test
        Sleep(1000)
        ' The second read comes one second after the first, so the form ends up showing device
        ' state read about two seconds after the calibration command.
        ToolStripButton1_Click(1, Nothing)

        ' Success path: both reads have completed, so Timer1 resumes and the cursor returns to
        ' default.
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


' The error path shows its own message text, which differs from the non-OK message only by
' spacing. Timer1 and the cursor are restored the same way.
there_is_a_problem:
        MsgBox("200mV  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as the 200 mV handler, but with code 32 and a 0..1 span. The trips are at 0.5,
    ''' the output range is 0..1, and the command is Command_SELF_CAL_VALNOTRA16xx_1V.
    ''' </summary>
    Private Sub ButtonCal1V_Click(sender As Object, e As EventArgs) Handles ButtonCal1V.Click

        On Error GoTo there_is_a_problem

        ' loading SET up with default 
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        loading = True


        ' Code 32 is written to both input_type and range_code, as in every calibration handler.
        input_type = 32
        VALNOTRA1700_CONFIG.range_code = 32
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1
        VALNOTRA1700_CONFIG.display_lo_in = 0
        VALNOTRA1700_CONFIG.display_hi_in = 1
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 1
        ' The trip points are mid-span, 1 / 2 = 0.5, with the same 0.1 hysteresis as the other
        ' presets, which here is a tenth of the full span.
        VALNOTRA1700_CONFIG.trip1_setpoint = 0.5
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0
        VALNOTRA1700_CONFIG.trip2_setpoint = 0.5
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 1
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.device_tag = " 1V Calibration "
        loading = False

        ConfigToEditor()

        Refresh()

        ' First put in the range if different than fomrat reqested.
        ToolStripButtonWrite_Click(1, Nothing)


        ' we are going to cal the device
        Cursor = Cursors.WaitCursor

        ' give some time for the device to figure out what range it is ! 
        Sleep(4000)

        Dim return_code As FT_ERRORS

        ' The 1 V calibration command is sent to dserial only after the 4 second wait that follows
        ' the write.
        return_code = Command_SELF_CAL_VALNOTRA16xx_1V(dserial)

        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("1V Cal did not work")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' give some Time
        Sleep(1000)

        ' link1 perfom a READ 
        ToolStripButton1_Click(1, Nothing)
        ' just to make sure SM8000 sets of selg test
        Sleep(1000)
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


' Error path for the 1 V calibration: shows a message, then restores Timer1 and the cursor.
there_is_a_problem:
        MsgBox("1V  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence with code 33 and a 0..10 span. The trips are at 5, the output range is 0..10,
    ''' and the command is Command_SELF_CAL_VALNOTRA16xx_10V.
    ''' </summary>
    Private Sub ButtonCal10V_Click(sender As Object, e As EventArgs) Handles ButtonCal10V.Click

        On Error GoTo there_is_a_problem

        ' loading SET up with default 
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        loading = True


        input_type = 33
        VALNOTRA1700_CONFIG.range_code = 33
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1
        VALNOTRA1700_CONFIG.display_lo_in = 0
        VALNOTRA1700_CONFIG.display_hi_in = 10
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 10
        ' Both trips are mid-span, 10 / 2 = 5.
        VALNOTRA1700_CONFIG.trip1_setpoint = 5
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0
        VALNOTRA1700_CONFIG.trip2_setpoint = 5
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 10
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.device_tag = " 10V Calibration "
        loading = False

        ConfigToEditor()

        Refresh()

        ' First put in the range if different than fomrat reqested.
        ToolStripButtonWrite_Click(1, Nothing)


        ' we are going to cal the device
        Cursor = Cursors.WaitCursor

        ' give some time for the device to figure out what range it is ! 
        Sleep(4000)

        Dim return_code As FT_ERRORS

        ' Sends the 10 V calibration command; a non-OK result skips both read-backs.
        return_code = Command_SELF_CAL_VALNOTRA16xx_10V(dserial)

        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("10V Cal did not work")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' give some Time
        Sleep(1000)

        ' link1 perfom a READ 
        ToolStripButton1_Click(1, Nothing)
        ' just to make sure SM8000 sets of selg test
        Sleep(1000)
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


there_is_a_problem:
        MsgBox("10 V  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Uses code 34 and a 0..20 span with trips at 10. The preset is identical to the 20 mA
    ''' handler's, so only the calibration command sent differs between them.
    ''' </summary>
    Private Sub ButtonCal0mA_Click(sender As Object, e As EventArgs) Handles ButtonCal0mA.Click

        On Error GoTo there_is_a_problem

        ' loading SET up with default 
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        loading = True


        input_type = 34
        VALNOTRA1700_CONFIG.range_code = 34
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1
        VALNOTRA1700_CONFIG.display_lo_in = 0
        VALNOTRA1700_CONFIG.display_hi_in = 20
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 20

        ' Both trips sit mid-span at 10, half of the 0..20 span.
        VALNOTRA1700_CONFIG.trip1_setpoint = 10
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0
        VALNOTRA1700_CONFIG.trip2_setpoint = 10
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 20
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.device_tag = " 0mA Calibration "
        loading = False

        ConfigToEditor()


        Refresh()

        ' First put in the range if different than fomrat reqested.
        ToolStripButtonWrite_Click(1, Nothing)


        ' we are going to cal the device
        Cursor = Cursors.WaitCursor

        ' give some time for the device to figure out what range it is ! 
        Sleep(4000)

        Dim return_code As FT_ERRORS


        ' Sends the 0 mA calibration command after the same 4 second settling wait used by every
        ' handler.
        return_code = Command_SELF_CAL_VALNOTRA16xx_0mA(dserial)

        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("0mA Cal did not work")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' give some Time
        Sleep(1000)

        ' link1 perfom a READ 
        ToolStripButton1_Click(1, Nothing)
        ' just to make sure SM8000 sets of selg test
        Sleep(1000)
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


' Error path for the 0 mA calibration; it restores Timer1 and the cursor like the other handlers.
there_is_a_problem:
        MsgBox("0mA  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Writes the same code 34 preset as the 0 mA handler, then sends
    ''' Command_SELF_CAL_VALNOTRA16xx_20mA. Running 0 mA and then 20 mA rewrites the same
    ''' configuration each time.
    ''' </summary>
    Private Sub ButtonCal20mA_Click(sender As Object, e As EventArgs) Handles ButtonCal20mA.Click

        On Error GoTo there_is_a_problem

        ' loading SET up with default 
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        loading = True


        input_type = 34
        VALNOTRA1700_CONFIG.range_code = 34
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1
        VALNOTRA1700_CONFIG.display_lo_in = 0
        VALNOTRA1700_CONFIG.display_hi_in = 20
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 20
        VALNOTRA1700_CONFIG.trip1_setpoint = 10
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0
        VALNOTRA1700_CONFIG.trip2_setpoint = 10
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 20
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        ' Only the tag text separates this written preset from the 0 mA one.
        VALNOTRA1700_CONFIG.device_tag = " 20mA Calibration "
        loading = False

        ConfigToEditor()

        Refresh()

        ' First put in the range if different than fomrat reqested.
        ToolStripButtonWrite_Click(1, Nothing)


        ' we are going to cal the device
        Cursor = Cursors.WaitCursor

        ' give some time for the device to figure out what range it is ! 
        Sleep(4000)

        Dim return_code As FT_ERRORS


        ' The 20 mA command is sent on dserial, and the FT_OK check decides whether the reads
        ' follow.
        return_code = Command_SELF_CAL_VALNOTRA16xx_20mA(dserial)

        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("20mA Cal did not work")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' give some Time
        Sleep(1000)

        ' link1 perfom a READ 
        ToolStripButton1_Click(1, Nothing)
        ' just to make sure SM8000 sets of selg test
        Sleep(1000)
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


there_is_a_problem:
        MsgBox("20mA  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' Uses code 35 and a 0..100 span with trips at 50, and sends
    ''' Command_SELF_CAL_VALNOTRA16xx_slide_wire.
    ''' </summary>
    Private Sub ButtonCalW_Click(sender As Object, e As EventArgs) Handles ButtonCalW.Click

        On Error GoTo there_is_a_problem

        ' loading SET up with default 
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        loading = True


        input_type = 35
        VALNOTRA1700_CONFIG.range_code = 35
        VALNOTRA1700_CONFIG.units = 0
        VALNOTRA1700_CONFIG.resolution = 1
        VALNOTRA1700_CONFIG.display_lo_in = 0
        VALNOTRA1700_CONFIG.display_hi_in = 100
        VALNOTRA1700_CONFIG.display_lo_scale = 0
        VALNOTRA1700_CONFIG.display_hi_scale = 100
        ' The trips are at 50, mid-way through the 0..100 span.
        VALNOTRA1700_CONFIG.trip1_setpoint = 50
        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0
        VALNOTRA1700_CONFIG.trip2_setpoint = 50
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.output_lo_range = 0.0
        VALNOTRA1700_CONFIG.output_hi_range = 100
        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0
        VALNOTRA1700_CONFIG.Damp_raise = 0
        VALNOTRA1700_CONFIG.Damp_lower = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.User_voltage_load = 100000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.device_tag = " W Calibration "
        loading = False

        ConfigToEditor()

        Refresh()

        ' First put in the range if different than fomrat reqested.
        ToolStripButtonWrite_Click(1, Nothing)


        ' we are going to cal the device
        Cursor = Cursors.WaitCursor

        ' give some time for the device to figure out what range it is ! 
        Sleep(4000)

        Dim return_code As FT_ERRORS


        ' The slide-wire command returns an FT_ERRORS value, which is checked against FT_OK like
        ' the others.
        return_code = Command_SELF_CAL_VALNOTRA16xx_slide_wire(dserial)

        If return_code <> FT_ERRORS.FT_OK Then
            MsgBox("W Cal did not work")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' give some Time
        Sleep(1000)

        ' link1 perfom a READ 
        ToolStripButton1_Click(1, Nothing)
        ' just to make sure SM8000 sets of selg test
        Sleep(1000)
        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


' Error path for the W calibration: shows a message, then restores Timer1 and the cursor.
there_is_a_problem:
        MsgBox("W  Cal did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
        Resume Next

    End Sub

    ''' <summary>
    ''' This handler only hides the calibration panel. Nothing here restores the configuration that
    ''' a calibration preset replaced.
    ''' </summary>
    Private Sub ExitCal_Click(sender As Object, e As EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

	''' <summary>
	''' The Handles clause binds this handler to ToolStripButtonHome, whatever its name says, and it
	''' swaps in the red power image on hover.
	''' </summary>
	Private Sub ToolStripButton1_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonHome.MouseEnter
		'Change the icon when mouse enter
		ToolStripButtonHome.Image = My.Resources.power26_red
	End Sub

	''' <summary>
	''' Puts back the plain power image when the pointer leaves the Home button.
	''' </summary>
	Private Sub ToolStripButton1_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonHome.MouseLeave
		'Change the icon when mouse leave
		ToolStripButtonHome.Image = My.Resources.power26
	End Sub

	''' <summary>
	''' Each tick shows one of two write images and flips writeicon, so the image alternates. At the
	''' 200 ms interval set on hover, one full blink takes 400 ms.
	''' </summary>
	Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
		If writeicon = True Then
			ToolStripButtonWrite.Image = My.Resources.download61_blue
		Else
			ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
		End If
		writeicon = Not writeicon

	End Sub

	''' <summary>
	''' Blinking runs only while the pointer is over the Write button.
	''' </summary>
	Private Sub ToolStripButtonWrite_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
		Timer2.Enabled = True
		Timer2.Interval = 200
	End Sub

	''' <summary>
	''' Stops the blink and sets the plain image whatever phase it was in. writeicon keeps its last
	''' value, so the next hover may start on either image.
	''' </summary>
	Private Sub ToolStripButtonWrite_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
		Timer2.Enabled = False
		ToolStripButtonWrite.Image = My.Resources.download61
	End Sub

	''' <summary>
	''' Same two-image blink as Timer2, driven by readicon, for the Read button.
	''' </summary>
	Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
		If readicon = True Then
			ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
		Else
			ToolStripButtonRead.Image = My.Resources.upload36
		End If
		readicon = Not readicon
	End Sub

	''' <summary>
	''' The 200 ms read-icon blink runs only while the pointer is over the Read button.
	''' </summary>
	Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseEnter
		Timer3.Enabled = True
		Timer3.Interval = 200
	End Sub

	''' <summary>
	''' Stops the blink and forces the plain upload image; readicon is left as it was.
	''' </summary>
	Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseLeave
		Timer3.Enabled = False
		ToolStripButtonRead.Image = My.Resources.upload36
	End Sub

	''' <summary>
	''' Flips recordicon on each tick, alternating the scan button between the red record image and
	''' the one without a circle.
	''' </summary>
	Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
		If recordicon = True Then
			ToolStripButtonScan.Image = My.Resources.record8red
		Else
			ToolStripButtonScan.Image = My.Resources.record8withoutcircle
		End If
		recordicon = Not recordicon
	End Sub

	''' <summary>
	''' The Scan button's hover image is set directly, with no timer involved.
	''' </summary>
	Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonScan.MouseEnter
		ToolStripButtonScan.Image = My.Resources.record8red
	End Sub

	Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonScan.MouseLeave
		ToolStripButtonScan.Image = My.Resources.record8
	End Sub

	''' <summary>
	''' Shows the green player image on hover and restores the plain one on leave.
	''' </summary>
	Private Sub ButtonScreen_MouseEnter(sender As Object, e As EventArgs) Handles ButtonScreen.MouseEnter
		ButtonScreen.Image = My.Resources.player4_green
	End Sub

	Private Sub ButtonScreen_MouseLeave(sender As Object, e As EventArgs) Handles ButtonScreen.MouseLeave
		ButtonScreen.Image = My.Resources.player4
	End Sub

	''' <summary>
	''' The working-save button marks hover with blue text rather than an image.
	''' </summary>
	Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonWorkingSave.MouseEnter
		ToolStripButtonWorkingSave.ForeColor = Color.Blue
	End Sub

	Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonWorkingSave.MouseLeave
		ToolStripButtonWorkingSave.ForeColor = Color.Black
	End Sub

	''' <summary>
	''' Changes the text to blue only when it is currently black, so any other colour is left as it
	''' is on hover.
	''' </summary>
	Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonWorkingLoad.MouseEnter
		If ToolStripButtonWorkingLoad.ForeColor = Color.Black Then
			ToolStripButtonWorkingLoad.ForeColor = Color.Blue
		End If
	End Sub

	''' <summary>
	''' Reverts only blue text to black, so a colour set elsewhere survives the pointer leaving.
	''' </summary>
	Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonWorkingLoad.MouseLeave
		If ToolStripButtonWorkingLoad.ForeColor = Color.Blue Then
			ToolStripButtonWorkingLoad.ForeColor = Color.Black
		End If
	End Sub

	''' <summary>
	''' Swaps the help icon to its blue version while the pointer is over it.
	''' </summary>
	Private Sub Help_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonHelp.MouseEnter
		ToolStripButtonHelp.Image = My.Resources.question3blue
	End Sub

	Private Sub Help_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonHelp.MouseLeave
		ToolStripButtonHelp.Image = My.Resources.question3
	End Sub

	''' <summary>
	''' Shows the red reading image while the pointer is over the process-read button.
	''' </summary>
	Private Sub READPROCESS_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonReadProcess.MouseEnter
		ToolStripButtonReadProcess.Image = My.Resources.teacherreading_red
	End Sub

	Private Sub READPROCESS_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonReadProcess.MouseLeave
		ToolStripButtonReadProcess.Image = My.Resources.teacherreading
	End Sub

	''' <summary>
	''' Alternates the warning icon between its normal and rotated images by flipping sync on each
	''' tick, giving a spinning effect.
	''' </summary>
	Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
		If sync = True Then
			ToolStripWarning.Image = My.Resources.synchronization5_red
		Else
			ToolStripWarning.Image = My.Resources.synchronization5_red_90
		End If
		sync = Not sync
	End Sub

	''' <summary>
	''' This runs on every visibility change, including hiding. It only ever enables Timer5 and
	''' never stops it.
	''' </summary>
	Private Sub ToolStripWarning_VisibleChanged(sender As Object, e As EventArgs) Handles ToolStripWarning.VisibleChanged
		Timer5.Interval = 200
		Timer5.Enabled = True
	End Sub

	Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseEnter
		ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
	End Sub

	Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseLeave
		ToolStripButtonFileSave.Image = My.Resources.floppy1
	End Sub

	''' <summary>
	''' Loads the configuration from XML for the current model, shows it in the editor, then makes
	''' the warning visible, which starts its blinking.
	''' </summary>
	Private Sub ToolStripButtonFileLoad_Click(sender As Object, e As EventArgs) Handles ToolStripButtonFileLoad.Click
		Cursor = Cursors.WaitCursor

		get_VALNOTRA1700_xml(False, Customise.VALNOTRA1700_MODEL)
		ConfigToEditor()
		Cursor = Cursors.Default
        ToolStripWarning.Visible = True

	End Sub

	''' <summary>
	''' Focus moves to TextBoxTag before the configuration is saved to XML for the current model.
	''' The warning is then shown, as it is after a load.
	''' </summary>
	Private Sub ToolStripButtonFileSave_Click(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.Click
		Cursor = Cursors.WaitCursor
		TextBoxTag.Focus()
		Save_VALNOTRA1700_Xml(False, Customise.VALNOTRA1700_MODEL)
        Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub


End Class
