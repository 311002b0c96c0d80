' Resets connected devices to fixed default configurations over a USB configurator link, with one
' button per device model. The VALNOTRA buttons fill the form's CON record and write it at once
' through config_to_device. The TTC200, TTR200 and HTR200V buttons first load a curve XML into the
' shared TX_CONFIG and overwrite its output settings, then write it only if the load raised no
' error. Timer1 polls for the configurator and sets the shared dserial that both write commands
' address. When the user closes the form it is hidden rather than disposed, which stops the poll
' and closes the port.
Imports System.Threading
Public Class recovery
    ''' <summary>
    ''' Working record for the VALNOTRA defaults, held for the form's lifetime and passed by
    ''' config_to_device to Command_WRITE_VALNOTRA2XX_CONFIG.
    ''' </summary>
    Dim CON As CONFIG_DATA
    ''' <summary>
    ''' Form to show again when a user close hides this one; it is cleared after use.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' Set by each TX default method from Err right after its curve load, and read by the matching
    ''' click handler straight afterwards to decide whether to write.
    ''' </summary>
    Private curve_load_failed As Boolean
    ''' <summary>
    ''' User closes are cancelled in FormClosing, so this runs only for closes the user did not
    ''' start. It stops polling and releases the port as the form goes away.
    ''' </summary>
    Private Sub recovery_loop_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        USB_FTDI.Close_Port()

    End Sub
    Private Sub recovery_loop_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the user closes the form, closing is cancelled, so the form is only hidden and the
        ' same instance can be shown again. The timer stops and the port is closed because nothing
        ' polls the configurator while the form is hidden.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then

            CallingForm.Show()
        End If
        ' Cleared after showing, so a later close of the same instance does not show the caller
        ' again.
        CallingForm = Nothing
    End Sub

    Private Sub recovery_loop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    ''' <summary>
    ''' This sets the same CON fields as the other VALNOTRA defaults and sends them at once, so none of
    ''' these fields keeps a value from an earlier button.
    ''' </summary>
    Sub VALNOTRA203W_DefaultToEditor()
        ' tc_code is 1 here, while the other three VALNOTRA defaults use 0.
        CON.tc_code = 1
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 71
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1

        CON.spare = 0

        CON.low_range = 0
        CON.high_range = 100
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 0
        CON.hyst_A = 0
        CON.setpoint_B = 0
        CON.hyst_B = 0
        config_to_device()
    End Sub
    ''' <summary>
    ''' Sets the same fields as the 203W defaults, but with setpoints of 100 and hysteresis of 0.1
    ''' on both channels.
    ''' </summary>
    Sub VALNOTRA203TH_DefaultToEditor()
        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 0
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1
        ' model_type is assigned twice. Only this later value, 76, reaches the device, because
        ' config_to_device runs after both assignments.
        CON.model_type = 76


        CON.spare = 0

        CON.low_range = 0
        CON.high_range = 100
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 100
        CON.hyst_A = 0.1
        CON.setpoint_B = 100
        CON.hyst_B = 0.1
        config_to_device()
    End Sub
    ''' <summary>
    ''' Differs from 203TH only in model_type 26 and a high range of 1000 instead of 100.
    ''' </summary>
    Sub VALNOTRA206TC_DefaultToEditor()

        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 26
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1

        CON.spare = 0

        CON.low_range = 0
        CON.high_range = 1000
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 100
        CON.hyst_A = 0.1
        CON.setpoint_B = 100
        CON.hyst_B = 0.1
        config_to_device()
    End Sub
    Sub VALNOTRA206P_DefaultToEditor()
        CON.tc_code = 0
        CON.up_scale = 1
        CON.units = 0
        CON.model_type = 0
        CON.vout_range = 0
        CON.action_A = 1
        CON.action_B = 1
        ' As in 203TH, the earlier 0 is overwritten, so 16 is the value sent.
        CON.model_type = 16

        CON.spare = 0

        CON.low_range = 0
        CON.high_range = 100
        CON.low_trim = 0
        CON.high_trim = 0
        CON.setpoint_A = 0
        CON.hyst_A = 0
        CON.setpoint_B = 0
        CON.hyst_B = 0
        config_to_device()
    End Sub
    ''' <summary>
    ''' Every caller ignores the return value. The error-code path and the exception path return
    ''' True, and success returns the default False. Both failure paths show the same
    ''' message and close the port.
    ''' </summary>
    Private Function config_to_device() As Boolean


        ' Any runtime error raised by the write command jumps to problem instead of escaping, so
        ' the caller's cursor reset still runs.
        On Error GoTo problem
        Dim retcode As FT_ERRORS
        retcode = Command_WRITE_VALNOTRA2XX_CONFIG(dserial, CON)
        If retcode <> FT_ERRORS.FT_OK Then
            On Error GoTo problem
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If

        ' The success path leaves before the label, so the result keeps its default of False.
        Exit Function
problem:



        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function



    ''' <summary>
    ''' The wait cursor covers the blocking USB write. config_to_device traps its own errors, so the
    ''' cursor is restored even when the write fails.
    ''' </summary>
    Private Sub VALNOTRA206P_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VALNOTRA206P_Default.Click
        Me.Cursor = Cursors.WaitCursor
        VALNOTRA206P_DefaultToEditor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub VALNOTRA206TC_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VALNOTRA206TC_Default.Click
        Me.Cursor = Cursors.WaitCursor
        VALNOTRA206TC_DefaultToEditor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub VALNOTRA203TH_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VALNOTRA203TH_Default.Click
        Me.Cursor = Cursors.WaitCursor
        VALNOTRA203TH_DefaultToEditor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        ' Ticks are paused during the probe and restarted at the end, so the next interval only
        ' begins after this probe finishes, including the 200 ms sleep.
        Timer1.Enabled = False
        ' The probe result is converted to a number and compared with FT_OK; any other code is
        ' treated as not connected.
        Dim connection_status As Byte = CInt(IsDeviceConnected("USBCON"))
        If connection_status = FT_ERRORS.FT_OK Then
            ' dserial is the shared target name used by both write commands; while no configurator
            ' is found it holds NO_DEVICE.
            dserial = "USBCON"

            LblConfigurator.Text = "Configurator connected to USB"
            LblConfigurator.ForeColor = Color.Green
            ' This blocks the UI thread for 200 ms on every tick that finds the configurator.
            Thread.Sleep(200)
        Else
            dserial = "NO_DEVICE"
            LblConfigurator.Text = "Configurator not connected to USB"
            ' The port is closed on every tick that finds no configurator.
            USB_FTDI.Close_Port()
            LblConfigurator.ForeColor = Color.Red
        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Failures are reported the same way as in config_to_device, for the TX_CONFIG held in Globals.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean

        On Error GoTo problem
        Dim retcode As FT_ERRORS
        retcode = Command_SET_TTx200_CONFIG(Globals.dserial, Globals.TX_CONFIG)
        If retcode <> FT_ERRORS.FT_OK Then
            On Error GoTo problem
            MsgBox("Error writing config", MsgBoxStyle.Exclamation)
            write_TX_config_to_device = True
            USB_FTDI.Close_Port()
            Exit Function
        End If

        Exit Function
problem:

        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        write_TX_config_to_device = True
        USB_FTDI.Close_Port()
        Exit Function
    End Function
    Public Sub TTC200_DefaultToEditor()
        Dim appdatadir As New specialfolder
        Dim full_path_name As String
        ' Errors in the path lookup or the XML load are skipped. The fixed output settings below
        ' are still applied, and the click handler writes to the device only if neither failed.
        On Error Resume Next
        full_path_name = Nothing

        ' The curve file sits under the common application data folder, in a folder named by
        ' Customise.Supplier_Name. If the folder lookup fails, full_path_name stays Nothing and
        ' the load is still attempted.
        full_path_name = appdatadir.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"


        get_input_xml(full_path_name)
        ' Any On Error statement resets Err, so this check sees only an error raised by the path
        ' lookup or by the XML load.
        curve_load_failed = (Err.Number <> 0)

        ' These assignments run after the load, so they replace any values the load put in the
        ' same slots. They are applied even when the load failed.
        TX_CONFIG.config_output_floats(0) = 0 'Output low
        TX_CONFIG.config_output_floats(1) = 1000 'Output high
        TX_CONFIG.config_output_floats(2) = 20.5
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0 'Sensor
        TX_CONFIG.config_output_int(1) = 24 'output
        ' The curve slot is set to 1 in all three TX default methods.
        TX_CONFIG.config_output_int(2) = 1 'Curve
        TX_CONFIG.config_output_int(3) = 0 'Reverse

        TX_CONFIG.units = "PV"



    End Sub
    ''' <summary>
    ''' Uses the PT100_3851_C curve with output span 0 to 100, float 2 set to 21 and output int 19,
    ''' where TTC200 uses 1000, 20.5 and 24.
    ''' </summary>
    Public Sub TTR200_DefaultToEditor()

        Dim appdatadir As New specialfolder
        Dim full_path_name As String
        On Error Resume Next
        full_path_name = Nothing

        ' The TTR200V defaults load this same curve file.
        full_path_name = appdatadir.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"

        get_input_xml(full_path_name)
        curve_load_failed = (Err.Number <> 0)
        TX_CONFIG.config_output_floats(0) = 0 'Output low
        TX_CONFIG.config_output_floats(1) = 100 'Output high
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0 'Sensor
        TX_CONFIG.config_output_int(1) = 19 'output
        TX_CONFIG.config_output_int(2) = 1 'Curve
        TX_CONFIG.config_output_int(3) = 0 'Reverse

        TX_CONFIG.units = "PV"




    End Sub
    ''' <summary>
    ''' Uses the same curve file and output int as TTR200. It differs in float 2 (10.1 against 21),
    ''' floats 4 and 5 (0 and 10 instead of 4 and 20), and sensor int 1 instead of 0.
    ''' </summary>
    Public Sub TTR200V_DefaultToEditor()
        Dim appdatadir As New specialfolder
        Dim full_path_name As String
        On Error Resume Next
        full_path_name = Nothing
        full_path_name = appdatadir.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"


        get_input_xml(full_path_name)
        curve_load_failed = (Err.Number <> 0)

        TX_CONFIG.config_output_floats(0) = 0 'Output low
        TX_CONFIG.config_output_floats(1) = 100 'Output high
        TX_CONFIG.config_output_floats(2) = 10.1
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 0
        TX_CONFIG.config_output_floats(5) = 10
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 1 'Sensor
        TX_CONFIG.config_output_int(1) = 19 'output
        TX_CONFIG.config_output_int(2) = 1 'Curve
        TX_CONFIG.config_output_int(3) = 0 'Reverse

        TX_CONFIG.units = "PV"



    End Sub

    ''' <summary>
    ''' The defaults and the write run in sequence on the UI thread. curve_load_failed is assigned
    ''' unconditionally inside TTR200_DefaultToEditor, so the check below always reflects this
    ''' button's own load.
    ''' </summary>
    Private Sub TTR200_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTR200_Default.Click
        Me.Cursor = Cursors.WaitCursor

        TTR200_DefaultToEditor()
        If curve_load_failed Then
            MsgBox("Error loading curve", MsgBoxStyle.Exclamation)
        Else
            ' The return value is ignored, because write_TX_config_to_device already reports
            ' failures itself.
            write_TX_config_to_device()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The HTR200V button applies the TTR200V defaults.
    ''' </summary>
    Private Sub HTR200V_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTR200V_Default.Click
        Me.Cursor = Cursors.WaitCursor
        TTR200V_DefaultToEditor()
        If curve_load_failed Then
            MsgBox("Error loading curve", MsgBoxStyle.Exclamation)
        Else
            write_TX_config_to_device()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' As with TTR200, nothing is sent to the device when the Type_K_C curve load fails.
    ''' </summary>
    Private Sub TTC200_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTC200_Default.Click
        Me.Cursor = Cursors.WaitCursor
        TTC200_DefaultToEditor()
        If curve_load_failed Then
            MsgBox("Error loading curve", MsgBoxStyle.Exclamation)
        Else
            write_TX_config_to_device()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Button1 is the VALNOTRA203W Default button.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        VALNOTRA203W_DefaultToEditor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub VALNOTRA206P_Default_CursorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VALNOTRA206P_Default.CursorChanged

    End Sub
End Class
