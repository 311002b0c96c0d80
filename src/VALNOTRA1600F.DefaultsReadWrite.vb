' Reads, edits and writes the configuration of a frequency device for this form, and polls to see
' whether that device is present. Timer1_Tick checks on each interval whether the device answers,
' sets dserial and shows or hides the toolbar actions to match. A read fills VALNOTRA1600F_DATA
' from the device and checks byte_data(1). If the device is in another mode, the user can load
' defaults with DefaultToEditor and send them with the write handler, which rebuilds
' VALNOTRA1600F_DATA from the editor before writing. The process read first reads the
' configuration again, then shows live channel values using its units and byte_data(0), and each
' handler turns Timer1 off while it talks to the device and back on when it finishes.
Imports System.Windows.Forms.DataVisualization

Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the advanced frequency mode defaults into VALNOTRA1600F_DATA and then into the editor
    ''' controls. It does not send anything to the device; the callers follow it with a write.
    ''' </summary>
    Public Sub DefaultToEditor()
        ' Units and tag start empty; rate_units and total_units are the text the process read
        ' appends after rate and total values.
        VALNOTRA1600F_DATA.rate_units = ""
        VALNOTRA1600F_DATA.tag_number = ""
        VALNOTRA1600F_DATA.total_units = ""

        ' The process read shows channel B as frequency, rate and total only when byte_data(0) is
        ' 0; any other value makes it show a Low/High level instead.
        VALNOTRA1600F_DATA.byte_data(0) = 0
        ' byte_data(1) = 1 is the only value ToolStripButtonRead_Click accepts without asking to
        ' change mode, since 0 and every other value bring up the question, so these defaults
        ' carry the mode value this form's read accepts.
        VALNOTRA1600F_DATA.byte_data(1) = 1
        VALNOTRA1600F_DATA.byte_data(2) = 0
        VALNOTRA1600F_DATA.byte_data(3) = 0
        VALNOTRA1600F_DATA.byte_data(4) = 0
        VALNOTRA1600F_DATA.byte_data(5) = 0
        VALNOTRA1600F_DATA.byte_data(6) = 0
        VALNOTRA1600F_DATA.byte_data(7) = 0
        VALNOTRA1600F_DATA.byte_data(8) = 0
        VALNOTRA1600F_DATA.byte_data(9) = 0
        VALNOTRA1600F_DATA.byte_data(10) = 0
        VALNOTRA1600F_DATA.byte_data(11) = 0
        VALNOTRA1600F_DATA.byte_data(12) = 1
        VALNOTRA1600F_DATA.byte_data(13) = 0
        VALNOTRA1600F_DATA.byte_data(14) = 0
        VALNOTRA1600F_DATA.byte_data(15) = 12
        VALNOTRA1600F_DATA.byte_data(16) = 0
        VALNOTRA1600F_DATA.byte_data(17) = 0
        VALNOTRA1600F_DATA.byte_data(18) = 0
        VALNOTRA1600F_DATA.byte_data(19) = 0
        VALNOTRA1600F_DATA.byte_data(20) = 0
        VALNOTRA1600F_DATA.byte_data(21) = 0
        VALNOTRA1600F_DATA.byte_data(22) = 0
        VALNOTRA1600F_DATA.byte_data(23) = 0
        VALNOTRA1600F_DATA.byte_data(24) = 0
        VALNOTRA1600F_DATA.byte_data(25) = 0
        VALNOTRA1600F_DATA.byte_data(26) = 0
        VALNOTRA1600F_DATA.byte_data(27) = 0
        VALNOTRA1600F_DATA.byte_data(28) = 0
        VALNOTRA1600F_DATA.byte_data(29) = 0
        VALNOTRA1600F_DATA.byte_data(30) = 0
        VALNOTRA1600F_DATA.byte_data(31) = 0
        VALNOTRA1600F_DATA.byte_data(32) = 0
        VALNOTRA1600F_DATA.byte_data(33) = 0
        VALNOTRA1600F_DATA.byte_data(33) = 0
        VALNOTRA1600F_DATA.byte_data(34) = 0
        VALNOTRA1600F_DATA.byte_data(35) = 0
        VALNOTRA1600F_DATA.byte_data(36) = 0
        VALNOTRA1600F_DATA.byte_data(37) = 0
        VALNOTRA1600F_DATA.byte_data(38) = 0
        VALNOTRA1600F_DATA.byte_data(39) = 0

        ' Entries 0 to 15 get the same sequence of values as entries 16 to 31 (for example,
        ' indices 1 and 17 are both 1000, and 9 and 25 are both -1000000), so editing a default in
        ' one block alone makes the two blocks differ.
        VALNOTRA1600F_DATA.float_data(0) = 0D
        VALNOTRA1600F_DATA.float_data(1) = 1000D
        VALNOTRA1600F_DATA.float_data(2) = 0.01D
        VALNOTRA1600F_DATA.float_data(3) = 65000D
        VALNOTRA1600F_DATA.float_data(4) = 0D
        VALNOTRA1600F_DATA.float_data(5) = 0D
        VALNOTRA1600F_DATA.float_data(6) = 1000D
        VALNOTRA1600F_DATA.float_data(7) = 0D
        VALNOTRA1600F_DATA.float_data(8) = 1000000D
        VALNOTRA1600F_DATA.float_data(9) = -1000000D
        VALNOTRA1600F_DATA.float_data(10) = 1D
        VALNOTRA1600F_DATA.float_data(11) = 1D
        VALNOTRA1600F_DATA.float_data(12) = 1D
        VALNOTRA1600F_DATA.float_data(13) = 1D
        VALNOTRA1600F_DATA.float_data(14) = 1D
        VALNOTRA1600F_DATA.float_data(15) = 0D
        VALNOTRA1600F_DATA.float_data(16) = 0D
        VALNOTRA1600F_DATA.float_data(17) = 1000D
        VALNOTRA1600F_DATA.float_data(18) = 0.01D
        VALNOTRA1600F_DATA.float_data(19) = 65000D
        VALNOTRA1600F_DATA.float_data(20) = 0D
        VALNOTRA1600F_DATA.float_data(21) = 0D
        VALNOTRA1600F_DATA.float_data(22) = 1000D
        VALNOTRA1600F_DATA.float_data(23) = 0D
        VALNOTRA1600F_DATA.float_data(24) = 1000000D
        VALNOTRA1600F_DATA.float_data(25) = -1000000D
        VALNOTRA1600F_DATA.float_data(26) = 1D
        VALNOTRA1600F_DATA.float_data(27) = 1D
        VALNOTRA1600F_DATA.float_data(28) = 1D
        VALNOTRA1600F_DATA.float_data(29) = 1D
        VALNOTRA1600F_DATA.float_data(30) = 1D
        VALNOTRA1600F_DATA.float_data(31) = 0D
        VALNOTRA1600F_DATA.float_data(32) = 1000D
        VALNOTRA1600F_DATA.float_data(33) = 1D
        VALNOTRA1600F_DATA.float_data(34) = 100D
        VALNOTRA1600F_DATA.float_data(35) = 1D
        VALNOTRA1600F_DATA.float_data(36) = 0D
        VALNOTRA1600F_DATA.float_data(37) = 0D
        VALNOTRA1600F_DATA.float_data(38) = 0D
        VALNOTRA1600F_DATA.float_data(39) = 10000D
        VALNOTRA1600F_DATA.float_data(40) = 4D
        VALNOTRA1600F_DATA.float_data(41) = 20D
        VALNOTRA1600F_DATA.float_data(42) = 0D
        VALNOTRA1600F_DATA.float_data(43) = 0D
        VALNOTRA1600F_DATA.float_data(44) = 0D
        VALNOTRA1600F_DATA.float_data(45) = 0D

        ' Even indices rise by 5000 from 5000 at index 0 to 65000 at index 24, repeat 65000 at
        ' index 26 and end at 65010 at index 28; every odd index is 1.
        VALNOTRA1600F_DATA.Lin_data(0) = 5000D
        VALNOTRA1600F_DATA.Lin_data(1) = 1D
        VALNOTRA1600F_DATA.Lin_data(2) = 10000D
        VALNOTRA1600F_DATA.Lin_data(3) = 1D
        VALNOTRA1600F_DATA.Lin_data(4) = 15000D
        VALNOTRA1600F_DATA.Lin_data(5) = 1D
        VALNOTRA1600F_DATA.Lin_data(6) = 20000D
        VALNOTRA1600F_DATA.Lin_data(7) = 1D
        VALNOTRA1600F_DATA.Lin_data(8) = 25000D
        VALNOTRA1600F_DATA.Lin_data(9) = 1D
        VALNOTRA1600F_DATA.Lin_data(10) = 30000D
        VALNOTRA1600F_DATA.Lin_data(11) = 1D
        VALNOTRA1600F_DATA.Lin_data(12) = 35000D
        VALNOTRA1600F_DATA.Lin_data(13) = 1D
        VALNOTRA1600F_DATA.Lin_data(14) = 40000D
        VALNOTRA1600F_DATA.Lin_data(15) = 1D
        VALNOTRA1600F_DATA.Lin_data(16) = 45000D
        VALNOTRA1600F_DATA.Lin_data(17) = 1D
        VALNOTRA1600F_DATA.Lin_data(18) = 50000D
        VALNOTRA1600F_DATA.Lin_data(19) = 1D
        VALNOTRA1600F_DATA.Lin_data(20) = 55000D
        VALNOTRA1600F_DATA.Lin_data(21) = 1D
        VALNOTRA1600F_DATA.Lin_data(22) = 60000D
        VALNOTRA1600F_DATA.Lin_data(23) = 1D
        VALNOTRA1600F_DATA.Lin_data(24) = 65000D
        VALNOTRA1600F_DATA.Lin_data(25) = 1D
        VALNOTRA1600F_DATA.Lin_data(26) = 65000D
        VALNOTRA1600F_DATA.Lin_data(27) = 1D
        VALNOTRA1600F_DATA.Lin_data(28) = 65010D
        VALNOTRA1600F_DATA.Lin_data(29) = 1D

        ' This must run before a write. ToolStripButtonWrite_Click rebuilds VALNOTRA1600F_DATA from the
        ' editor, so defaults that never reach the editor would be overwritten.
        write_VALNOTRA1600F_config_to_editor()
    End Sub

    ''' <summary>
    ''' The timer is switched off first and back on at the end, so the next interval is counted from
    ''' when this check finishes, including the 200 ms sleep below.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim dwErrorCode As Byte
        Timer1.Enabled = False
        dwErrorCode = IsDeviceConnected("DIN_FRQ")

        ' Every device command in this form passes dserial as the device to talk to, and it is set
        ' here from the result of each poll, becoming "NO_DEVICE" when the check fails.
        If dwErrorCode = FT_ERRORS.FT_OK Then 'VALNOTRA1600F DEVICE DETECTED
            dserial = "DIN_FRQ"
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True

            ' This sleep runs on the UI thread on every successful poll, so the form does not
            ' respond for 200 ms on each tick while a device is connected.
            Threading.Thread.Sleep(200)
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            ' connection records that the device was already seen, so SYNC DEVICE appears only on
            ' the first poll after a disconnected state; the else branch sets it back to False, so
            ' the prompt returns on reconnect.
            If connection = False Then
                ToolStripWarning.Text = "SYNC DEVICE"
                connection = True
                ToolStripWarning.Visible = True
            End If

            ButtonReadHistory.Visible = True
            ButtonresetHistory.Visible = True
        Else 'NO DEVICE CONNECTED
            ' On failure the read and write buttons stay visible but disabled, the process read
            ' and scan buttons are hidden, and the port is closed.
            dserial = "NO_DEVICE"
            clr_update()
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False
            ToolStripWarning.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False

            connection = False
            ToolStripWarning.Visible = True
            ToolStripWarning.Text = "NO DEVICE CONNECTED"
            ButtonReadHistory.Visible = False
            ButtonresetHistory.Visible = False
            Close_Port()
        End If
        Timer1.Enabled = True
    End Sub
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1
        ' A failed configuration read goes to L1 after read_device_into_VALNOTRA1600F_CONFIG has
        ' already shown its own message and closed the port, so the user sees two messages.
        clear_process_data()

        'ReadPort
        If read_device_into_VALNOTRA1600F_CONFIG() Then GoTo L1
        ' The mode byte from the device picks the path: 1 goes straight on to the editor, 0 is
        ' reported as basic frequency mode and any other value as counter mode, and in both of
        ' those cases the user either stops here or has the defaults written.
        Select Case VALNOTRA1600F_DATA.byte_data(1)
            Case 1
            Case 0
                Select Case MsgBox("Device set in basic frequency  mode, do you wish to change to advanced  frequency mode ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "?")
                    Case MsgBoxResult.No
                        MessageBox.Show("Please close this form and select process mode  form")
                        Timer1.Enabled = True
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Case MsgBoxResult.Yes
                        'set overall config to default to change  to advanced frequency
                        Refresh()
                        ' DefaultToEditor fills the editor, and the write handler then rebuilds
                        ' VALNOTRA1600F_DATA from it and sends it. That handler reports its own
                        ' success or failure and turns Timer1 back on before returning, and its
                        ' outcome is not checked here.
                        DefaultToEditor()
                        'write the default configuration of advanced editor
                        ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                End Select
            Case Else
                Select Case MsgBox("Device set in counter mode, do you wish to change to advanced frequency mode ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "?")
                    Case MsgBoxResult.No
                        MessageBox.Show("Please close this form and select process mode  form")
                        Timer1.Enabled = True
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Case MsgBoxResult.Yes
                        'set overall config to default to change  to advanced frequency 
                        Refresh()
                        ' This is the same switch as the basic-mode case: defaults go to the
                        ' editor, then the write handler sends them and reports on its own.
                        DefaultToEditor()
                        'write the default configuration of advanced editor
                        ToolStripButtonWrite_Click(ToolStripButtonWrite, EventArgs.Empty)
                End Select
        End Select

        ' The editor shows the configuration read, or the defaults just written.
        If write_VALNOTRA1600F_config_to_editor() Then GoTo L1
        ' The success path hides the warning, which clears the SYNC DEVICE prompt set by the poll.
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        clr_update()
        ToolStripWarning.Visible = False
        Exit Sub
L1:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()
    End Sub
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click
        ' Moving focus off whichever editor control was being edited lets its Leave and Validating
        ' handling run before the editor is read below.
        RateUnits_A.Focus()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L1

        ' The editor is read into VALNOTRA1600F_DATA right before the write, so what the editor
        ' shows is what is sent, and a True return from either helper goes to L1.
        clear_process_data()

        'update_config_data
        If write_editor_into_VALNOTRA1600F_DATA() Then GoTo L1
        'WritePort
        If write_VALNOTRA1600F_DATA_to_device() Then GoTo L1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        clr_update()
        MessageBox.Show("Configuration Successfully Sent To Device")
        ToolStripWarning.Visible = False
        Exit Sub
L1:
        ' Failure shows this message after any message the helper already showed, and ends with
        ' Set_Update rather than the clr_update used on success.
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The read handler runs first, so rate_units, total_units and byte_data(0) used below come
    ''' from the device. That handler may ask about a mode change, and it turns Timer1 back on
    ''' before this handler continues.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        ToolStripButtonRead_Click(1, Nothing)
        ' PROCESS_DATA indices 0 to 2 are shown for channel A, 3 to 7 for channel B and the
        ' function values, 8 as a whole number, and 9 as the output signal.
        Select Case Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
            Case FT_ERRORS.FT_OK
            Case Else
                GoTo L0
        End Select

        ' Above 65010 every channel A field shows Range, while exactly 65010 still shows numbers.
        ' In range, 12.3456 shows as "12.346  Hz" on screen and as 12.35 in Data_2, which keeps
        ' two decimals where the other Data fields keep three. Data_4 becomes empty rather than
        ' Range.
        If MY_PROCESS_DATA.PROCESS_DATA(0) > 65010 Then
            Frequency_A.Text = "Range"
            Data_2 = "Range"
            rate_A.Text = "Range"
            Data_3 = "Range"
            total_A.Text = "Range"
            Data_4 = ""
        Else
            Frequency_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000") & "  Hz"
            Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.00")
            rate_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
            Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
            total_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
            Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.000")
            ' This field is written only in range, so an out-of-range reading leaves the previous
            ' value on screen.
            TotalFunctionData.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(8), "####0")
        End If

        ' With byte_data(0) = 0, PROCESS_DATA(3) to (7) are shown as channel B values with units;
        ' any other value reads PROCESS_DATA(3) as a level, where 0 means Low and anything else
        ' High.
        Select Case VALNOTRA1600F_DATA.byte_data(0)
            Case 0
                If MY_PROCESS_DATA.PROCESS_DATA(3) > 65010 Then
                    Frequency_B.Text = "Range"
                    Data_5 = "Range"
                    rate_B.Text = "Range"
                    Data_6 = "Range"
                    total_B.Text = "Range"
                    Data_7 = ""
                Else
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.000") & "  Hz"
                    Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                    rate_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                    Data_6 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")
                    total_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                    Data_7 = Format(MY_PROCESS_DATA.PROCESS_DATA(5), "####0.000")
                    RateFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(6), "####0.000") & " " & VALNOTRA1600F_DATA.rate_units
                    Data_8 = Format(MY_PROCESS_DATA.PROCESS_DATA(6), "####0.000")
                    TotalFunction_Data.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0.000") & " " & VALNOTRA1600F_DATA.total_units
                    Data_9 = Format(MY_PROCESS_DATA.PROCESS_DATA(7), "####0.000")
                End If
            Case Else
                If MY_PROCESS_DATA.PROCESS_DATA(3) = 0D Then
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " = Low"
                Else
                    Frequency_B.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") & " = High"
                End If
                Data_5 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0")
                ' Through implicit conversion, the Double 0.0 becomes the text "0" in each of
                ' these fields.
                rate_B.Text = 0.0
                Data_6 = 0.0 'this is general just throw in zero
                total_B.Text = 0.0
                Data_7 = 0.0
                RateFunction_Data.Text = 0.0
                Data_8 = 0.0
                TotalFunction_Data.Text = 0.0
                Data_9 = 0.0
        End Select

        ' The output signal is shown whatever the range or channel B mode, followed by the
        ' outputUnits text.
        OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits
        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox("Error reading process data", vbExclamation)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' This returns True when a runtime error is raised or the status is not FT_OK. A status other
    ''' than FT_OK shows a message and closes the port first, so the caller stops.
    ''' </summary>
    Private Function read_device_into_VALNOTRA1600F_CONFIG() As Boolean
        On Error GoTo L0
        ' The caller checks VALNOTRA1600F_DATA.byte_data(1) right after a False return, so this
        ' call is where the device configuration, including its mode, reaches the form.
        Select Case Command_READ_VALNOTRA1600F_CONFIG(dserial, VALNOTRA1600F_DATA, 1)
            Case FT_ERRORS.FT_OK
                Return False
            Case Else
                On Error GoTo L0
                MsgBox("Error reading Config", vbExclamation)
                read_device_into_VALNOTRA1600F_CONFIG = True
                Close_Port()
                Exit Function
        End Select
        Exit Function
L0:
        MessageBox.Show("Error  reading device")
        Close_Port()
        Return True
    End Function
    ''' <summary>
    ''' This returns True when a runtime error is raised or the status is not FT_OK. A status other
    ''' than FT_OK shows a message and closes the port first, so ToolStripButtonWrite_Click does
    ''' not report success.
    ''' </summary>
    Private Function write_VALNOTRA1600F_DATA_to_device() As Boolean
        On Error GoTo L0
        ' This sends VALNOTRA1600F_DATA as it was last rebuilt from the editor by
        ' ToolStripButtonWrite_Click.
        Select Case Command_WRITE_VALNOTRA1600F_CONFIG(dserial, VALNOTRA1600F_DATA, 1)
            Case FT_ERRORS.FT_OK
                Return False
            Case Else
                On Error GoTo L0
                MsgBox("Error writing config", vbExclamation)
                write_VALNOTRA1600F_DATA_to_device = True
                Close_Port()
                Exit Function
        End Select
        Exit Function
' A runtime error shows the same text as a bad status, then closes the port and returns True.
L0:
        MsgBox("Error writing config", vbExclamation)
        write_VALNOTRA1600F_DATA_to_device = True
        Close_Port()
    End Function
End Class
