' Moves configuration between the editor controls and the shared VALNOTRA1600F_DATA record, and
' runs a monitor that polls the device and logs readings. write_editor_into_VALNOTRA1600F_DATA
' first resets the record's fields to fixed defaults and then overwrites the ones the form
' exposes. The save buttons pass the record to XML_file_Handler only when that method reports no
' error, while the load buttons read XML and then call write_VALNOTRA1600F_config_to_editor. Most
' change handlers check the shared loading flag and only show ToolStripWarning when it is False.
' Monitoring starts in start_scan, which logs a header row and a first reading, and continues in
' Timerscan_Tick; both read channel 1 through Command_READ_CHANNEL_PROCESS, fill labels and Data_1
' to Data_3, log a row and advance EventCount.
Imports System.IO.Ports
Imports System
Imports System.Management
Imports System.ComponentModel
Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.FileIO

Partial Public Class VALNOTRA1600F_BASIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False on success and True when the error handler ran, so callers treat True as
    ''' "abort". Every listed field is reset before the form values are copied in, so fields with no
    ''' control always leave with the fixed defaults below.
    ''' </summary>
    Public Function write_editor_into_VALNOTRA1600F_DATA() As Boolean

        ' Any runtime error in the copy, such as a control value that does not fit its slot, jumps
        ' to MyError.
        On Error GoTo MyError

        ' rate_units and total_units stay empty because no control sets them here; tag_number is
        ' refilled from TagNumber further down.
        VALNOTRA1600F_DATA.rate_units = ""
        VALNOTRA1600F_DATA.tag_number = ""
        VALNOTRA1600F_DATA.total_units = ""
        '*******************************TEST DATA MAPS TO FORM VALUES
        VALNOTRA1600F_DATA.byte_data(0) = 1
        ' Default block. Control values later overwrite byte_data 2, 7, 8, 9, 10, 17, 30 and 32
        ' and float_data 2, 3, 4, 32, 33 and 38 to 41, so the defaults for those slots never reach
        ' a save.
        VALNOTRA1600F_DATA.byte_data(1) = 0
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
        VALNOTRA1600F_DATA.byte_data(16) = 10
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
        VALNOTRA1600F_DATA.byte_data(38) = 1
        VALNOTRA1600F_DATA.byte_data(39) = 0
        ' float_data(4) gets no default here; it is filled from PresetA.Value below.
        VALNOTRA1600F_DATA.float_data(0) = 0
        VALNOTRA1600F_DATA.float_data(1) = 65000
        VALNOTRA1600F_DATA.float_data(2) = 0.01
        VALNOTRA1600F_DATA.float_data(3) = 65000
        VALNOTRA1600F_DATA.float_data(5) = 0
        VALNOTRA1600F_DATA.float_data(6) = 65000
        VALNOTRA1600F_DATA.float_data(7) = 0
        VALNOTRA1600F_DATA.float_data(8) = 1000000
        VALNOTRA1600F_DATA.float_data(9) = -1000000
        VALNOTRA1600F_DATA.float_data(10) = 1
        VALNOTRA1600F_DATA.float_data(11) = 1
        VALNOTRA1600F_DATA.float_data(12) = 1
        VALNOTRA1600F_DATA.float_data(13) = 1
        VALNOTRA1600F_DATA.float_data(14) = 1
        VALNOTRA1600F_DATA.float_data(15) = 0
        VALNOTRA1600F_DATA.float_data(16) = 0
        VALNOTRA1600F_DATA.float_data(17) = 1000
        VALNOTRA1600F_DATA.float_data(18) = 0.01
        VALNOTRA1600F_DATA.float_data(19) = 65000
        VALNOTRA1600F_DATA.float_data(20) = 0
        VALNOTRA1600F_DATA.float_data(21) = 0
        VALNOTRA1600F_DATA.float_data(22) = 1000
        VALNOTRA1600F_DATA.float_data(23) = 0

        ' Indexes 24 to 31 repeat the default values of indexes 8 to 15 one for one.
        VALNOTRA1600F_DATA.float_data(24) = 1000000
        VALNOTRA1600F_DATA.float_data(25) = -1000000
        VALNOTRA1600F_DATA.float_data(26) = 1
        VALNOTRA1600F_DATA.float_data(27) = 1
        VALNOTRA1600F_DATA.float_data(28) = 1
        VALNOTRA1600F_DATA.float_data(29) = 1
        VALNOTRA1600F_DATA.float_data(30) = 1
        VALNOTRA1600F_DATA.float_data(31) = 0

        VALNOTRA1600F_DATA.float_data(32) = 1000 'Relay setpoiint
        VALNOTRA1600F_DATA.float_data(33) = 1
        VALNOTRA1600F_DATA.float_data(34) = 100
        VALNOTRA1600F_DATA.float_data(35) = 1
        VALNOTRA1600F_DATA.float_data(36) = 0 ' PreSet
        VALNOTRA1600F_DATA.float_data(37) = 0  'display override
        VALNOTRA1600F_DATA.float_data(38) = 0  'display zero
        VALNOTRA1600F_DATA.float_data(39) = 10000  'target out high
        VALNOTRA1600F_DATA.float_data(40) = 4.0  'target out low
        VALNOTRA1600F_DATA.float_data(41) = 20  'signal out high
        VALNOTRA1600F_DATA.float_data(42) = 0  'signal out low
        VALNOTRA1600F_DATA.float_data(43) = 0
        VALNOTRA1600F_DATA.float_data(44) = 0
        VALNOTRA1600F_DATA.float_data(45) = 0


        ' Lin_data is filled in pairs: each even index holds a rising point and the odd index
        ' after it holds 1. The last three points are 65000, 65000 and 65010.
        VALNOTRA1600F_DATA.Lin_data(0) = 5000 'linear table
        VALNOTRA1600F_DATA.Lin_data(1) = 1
        VALNOTRA1600F_DATA.Lin_data(2) = 10000 'linear table
        VALNOTRA1600F_DATA.Lin_data(3) = 1
        VALNOTRA1600F_DATA.Lin_data(4) = 15000 'linear table
        VALNOTRA1600F_DATA.Lin_data(5) = 1
        VALNOTRA1600F_DATA.Lin_data(6) = 20000 'linear table
        VALNOTRA1600F_DATA.Lin_data(7) = 1
        VALNOTRA1600F_DATA.Lin_data(8) = 25000 'linear table
        VALNOTRA1600F_DATA.Lin_data(9) = 1
        VALNOTRA1600F_DATA.Lin_data(10) = 30000 'linear table
        VALNOTRA1600F_DATA.Lin_data(11) = 1
        VALNOTRA1600F_DATA.Lin_data(12) = 35000 'linear table
        VALNOTRA1600F_DATA.Lin_data(13) = 1
        VALNOTRA1600F_DATA.Lin_data(14) = 40000 'linear table
        VALNOTRA1600F_DATA.Lin_data(15) = 1
        VALNOTRA1600F_DATA.Lin_data(16) = 45000 'linear table
        VALNOTRA1600F_DATA.Lin_data(17) = 1
        VALNOTRA1600F_DATA.Lin_data(18) = 50000 'linear table
        VALNOTRA1600F_DATA.Lin_data(19) = 1
        VALNOTRA1600F_DATA.Lin_data(20) = 55000 'linear table
        VALNOTRA1600F_DATA.Lin_data(21) = 1
        VALNOTRA1600F_DATA.Lin_data(22) = 60000 'linear table
        VALNOTRA1600F_DATA.Lin_data(23) = 1
        VALNOTRA1600F_DATA.Lin_data(24) = 65000 'linear table
        VALNOTRA1600F_DATA.Lin_data(25) = 1
        VALNOTRA1600F_DATA.Lin_data(26) = 65000 'linear table
        VALNOTRA1600F_DATA.Lin_data(27) = 1
        VALNOTRA1600F_DATA.Lin_data(28) = 65010 'linear table
        VALNOTRA1600F_DATA.Lin_data(29) = 1

        ' loading stays True while the record is filled and is reset to False on both the success
        ' and the error exit.
        loading = True
        ' Checkbox state is stored as 1 when checked and 0 otherwise.
        If SetPresetA.Checked Then
            VALNOTRA1600F_DATA.byte_data(10) = 1
        Else
            VALNOTRA1600F_DATA.byte_data(10) = 0
        End If
        VALNOTRA1600F_DATA.float_data(4) = PresetA.Value
        loading = True
        ' Uses the same CleanString call as TagNumber_TextChanged, so both paths store the tag in
        ' the same form.
        VALNOTRA1600F_DATA.tag_number = XML_file_Handler.CleanString(TagNumber.Text)
        '**************************************************************************************************************************
        VALNOTRA1600F_DATA.byte_data(7) = SignalType_A.SelectedIndex
        VALNOTRA1600F_DATA.byte_data(8) = Excitation_A.SelectedIndex

        ' Collapses the sample time choice to two codes. Index 0 stores 0, and any other index
        ' (for example 3) stores 1.
        If (SampleTime_A.SelectedIndex = 0) Then
            VALNOTRA1600F_DATA.byte_data(9) = 0
        Else
            VALNOTRA1600F_DATA.byte_data(9) = 1
        End If
        VALNOTRA1600F_DATA.byte_data(17) = SignalType_B.SelectedIndex

        VALNOTRA1600F_DATA.byte_data(2) = ControlActiveAction.SelectedIndex
        VALNOTRA1600F_DATA.float_data(2) = CutLow_A.Value
        VALNOTRA1600F_DATA.float_data(3) = CutHigh_A.Value
        VALNOTRA1600F_DATA.float_data(32) = RelaySetpoint.Value
        VALNOTRA1600F_DATA.byte_data(30) = RelayActions.SelectedIndex
        VALNOTRA1600F_DATA.float_data(33) = RelayHyst.Value
        ' Three-way output choice: mA gives 0, volts gives 1, and neither checked gives 2.
        If mAOut.Checked Then
            VALNOTRA1600F_DATA.byte_data(32) = 0
        Else
            If VoltsOut.Checked Then
                VALNOTRA1600F_DATA.byte_data(32) = 1
            Else
                VALNOTRA1600F_DATA.byte_data(32) = 2
            End If
        End If
        ' Replaces the defaults in float_data 38 to 41 with the four output scaling controls.
        VALNOTRA1600F_DATA.float_data(38) = ProcessOutLow.Value
        VALNOTRA1600F_DATA.float_data(39) = ProcessOutHigh.Value
        VALNOTRA1600F_DATA.float_data(40) = SignalOutLow.Value
        VALNOTRA1600F_DATA.float_data(41) = SignalOutHigh.Value

        '*************************************************************************************************************************
        write_editor_into_VALNOTRA1600F_DATA = False

        loading = False
        Exit Function
' Error path: shows a message, closes the USB port and returns True, so the save handlers stop
' before writing any XML.
MyError:
        MessageBox.Show("Error  writing editor into config")
        USB_FTDI.Close_Port()

        write_editor_into_VALNOTRA1600F_DATA = True
        loading = False
        Exit Function


    End Function


    ''' <summary>
    ''' Loads the XML with True as the first argument, copies the record into the controls, restores
    ''' the cursor and shows ToolStripWarning.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Dim myCursor As System.Windows.Forms.Cursor
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor

        XML_file_Handler.get_VALNOTRA1600F_xml(True, VALNOTRA1600F_MODEL)
        write_VALNOTRA1600F_config_to_editor()

        Cursor = Cursors.Default
        Set_Update()
    End Sub

    ''' <summary>
    ''' Scheduled scan. It pauses Timer1 during the read and enables it again on both exits.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim myCursor As System.Windows.Forms.Cursor
        Timer1.Enabled = False
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor
        ' A runtime error from here on goes to mytimerError2, which skips logging and does not
        ' advance EventCount.
        On Error GoTo mytimerError2

        Dim read_status As FT_ERRORS
        read_status = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        ' A non-OK read skips the display updates but still reaches the log call, so that row
        ' carries whatever Data_1 to Data_3 held from the previous read.
        If read_status <> FT_ERRORS.FT_OK Then
            GoTo mytimerError
        End If
        ' Frequencies above 65010 show "Range" in the label and in the log column. For example,
        ' 70000 gives "Range", while 1500.25 gives "1500.250  Hz" on screen and "1500.25" in the
        ' log.
        If (MY_PROCESS_DATA.PROCESS_DATA(0) > 65010D) Then
            Frequency_A.Text = "Range"
            Data_2 = "Range"
        Else
            Frequency_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000") + "  Hz"
            Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.00")
        End If
        ' Exactly 0 reads as Low and any other value as High; for example, 1 gives "1 = High".
        If MY_PROCESS_DATA.PROCESS_DATA(3) = 0D Then
            Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") + " = Low"
        Else
            Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") + " = High"
        End If
     
        ' "####0.000" forces at least one integer digit and three decimals; for example, 4.2 gives
        ' "4.200" followed by outputUnits.
        OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits

        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")
      
        Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0")
    

' Writes a data row (False flag) with the current event number, then counts it, so the first tick
' after start_scan logs event 1.
mytimerError:
        Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600F_MODEL, Supplier_Name)
        EventCount = 1 + EventCount
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

mytimerError2:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only arms the monitor panel and shows the START button. Recording itself begins in
    ''' ButtonScreen_Click.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Starts a recording session by logging the header row, taking one reading, and enabling
    ''' Timerscan only if no runtime error occurred.
    ''' </summary>
    Private Sub start_scan()

        Dim myCursor As System.Windows.Forms.Cursor
        Timer1.Enabled = False
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor
        On Error GoTo mytimerError2

        ' The header row is passed True, and its column titles follow the data order used below:
        ' Data_1 output, Data_2 frequency and Data_3 discrete input.
        Logger.log("Event", "Signal Out (" & outputUnits & ")", "Sensor  (Hz)", "Discrete Input", "", "", "", "", "", "", "", True, VALNOTRA1600F_MODEL, Supplier_Name)

        Dim read_status As FT_ERRORS
        read_status = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If read_status <> FT_ERRORS.FT_OK Then
            GoTo mytimerError
        End If
        ' Same formatting rules as Timerscan_Tick, so the first row matches the timed rows.
        If (MY_PROCESS_DATA.PROCESS_DATA(0) > 65010D) Then  ' 65010 decimal
            Frequency_A.Text = "Range"
            Data_2 = "Range"
        Else
            Frequency_A.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.000") + "  Hz"
            Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(0), "####0.00")
        End If

        If MY_PROCESS_DATA.PROCESS_DATA(3) = 0D Then
            Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") + " = Low"
        Else
            Discrete_state.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0") + " = High"
        End If

        Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0")

        OutSignal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000") & " " & outputUnits

        Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(9), "####0.000")


' A successful read or a non-OK status both reach here and enable Timerscan, so the first row is
' logged as event 0.
mytimerError:
        Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1600F_MODEL, Supplier_Name)
        EventCount = 1 + EventCount
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

' A runtime error leaves Timerscan disabled, and ButtonScreen_Click checks that to decide whether
' to switch the panel into recording mode.
mytimerError2:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = False
    End Sub

    ''' <summary>
    ''' TrapKey's result becomes e.Handled; when it is True, the control drops the key. The same
    ''' filter is used by each of these KeyPress handlers.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    ''' <summary>
    ''' Leaving the field only marks the configuration as changed; nothing is copied into the record
    ''' here.
    ''' </summary>
    Private Sub txtIn1ProcessHigh_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Set_Update()

    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub


    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Moving focus to TagNumber lets the control being edited commit its text before values are
    ''' read. The record is then refreshed and saved with False as the first argument.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        TagNumber.Focus()
        write_editor_into_VALNOTRA1600F_DATA()
        Dim myCursor As System.Windows.Forms.Cursor
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor

        ' True from the copy means it failed and already showed a message, so the save is skipped.
        If write_editor_into_VALNOTRA1600F_DATA() Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        XML_file_Handler.Save_VALNOTRA1600F_Xml(False, VALNOTRA1600F_MODEL)
        Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click

        Dim myCursor As System.Windows.Forms.Cursor
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor

        XML_file_Handler.get_VALNOTRA1600F_xml(False, VALNOTRA1600F_MODEL)
        write_VALNOTRA1600F_config_to_editor()

        Cursor = Cursors.Default
        Set_Update()
    End Sub

    ''' <summary>
    ''' Same as the file save except that it passes True and colours the WorkingLoad button red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        TagNumber.Focus()
        Dim myCursor As System.Windows.Forms.Cursor
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor

        If write_editor_into_VALNOTRA1600F_DATA() Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        XML_file_Handler.Save_VALNOTRA1600F_Xml(True, VALNOTRA1600F_MODEL)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Copies the editor into the record whenever this field gains focus; the return value is
    ''' ignored.
    ''' </summary>
    Private Sub ProcessOutLow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessOutLow.GotFocus

        write_editor_into_VALNOTRA1600F_DATA()
    End Sub

    Private Sub ProcessOutHigh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessOutHigh.GotFocus

        write_editor_into_VALNOTRA1600F_DATA()
    End Sub

    Private Sub txtIn1ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Set_Update()

    End Sub

    Private Sub Tare_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        write_editor_into_VALNOTRA1600F_DATA()
    End Sub





    ''' <summary>
    ''' Handlers of this shape only show ToolStripWarning for user edits, staying silent while
    ''' loading is True.
    ''' </summary>
    Private Sub Divisor_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Reads channel 1 and takes PROCESS_DATA(2) as the new ProcessOutLow value. The bounds are
    ''' strict: with Minimum 0 and Maximum 100, a reading of 4.2 is accepted, while 100 or 0
    ''' triggers the message.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim myCursor As System.Windows.Forms.Cursor
        Timer1.Enabled = False
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor
        ' Both a failed read and a runtime error skip the update and just restore Timer1 and the
        ' cursor.
        On Error GoTo mytimerError

        Dim read_status As FT_ERRORS
        read_status = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If read_status <> FT_ERRORS.FT_OK Then
            GoTo mytimerError
        End If

        If (MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutLow.Minimum) Then
            ProcessOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside signal range!")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

mytimerError:
        Timer1.Enabled = True
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Mirror of cmdCal4mA_Click for ProcessOutHigh, with the same strict bounds.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim myCursor As System.Windows.Forms.Cursor
        Timer1.Enabled = False
        myCursor = Cursor.Current
        Cursor = Cursors.WaitCursor
        On Error GoTo mytimerError

        Dim read_status As FT_ERRORS
        read_status = Command_READ_CHANNEL_PROCESS(dserial, MY_PROCESS_DATA, 1)
        If read_status <> FT_ERRORS.FT_OK Then
            GoTo mytimerError
        End If

        If (MY_PROCESS_DATA.PROCESS_DATA(2) < ProcessOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > ProcessOutHigh.Minimum) Then
            ProcessOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("Value outside signal range!")
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub

mytimerError:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub


    End Sub

    ''' <summary>
    ''' Blanks the three live readout labels.
    ''' </summary>
    Private Sub clear_process_data()

        Frequency_A.Text = ""
        Discrete_state.Text = ""
        OutSignal.Text = ""

    End Sub
    ''' <summary>
    ''' Set_Update and clr_update are the only helpers here that toggle ToolStripWarning.
    ''' </summary>
    Private Sub Set_Update()

        ToolStripWarning.Visible = True


    End Sub
    Private Sub clr_update()

        ToolStripWarning.Visible = False


    End Sub
    ''' <summary>
    ''' Resets the event counter so the header's first data row is numbered 0, then switches the
    ''' panel to recording only if start_scan left Timerscan enabled.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        EventCount = 0
        start_scan()
        If Not Timerscan.Enabled Then Exit Sub

        ToolStripButtonScan.ForeColor = Color.Black
        ' Already enabled by start_scan on success; setting it again has no further effect.
        Timerscan.Enabled = True
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()

    End Sub
    ''' <summary>
    ''' Stops the timer and hides the whole panel, including the START button, so a new session must
    ''' be armed again through ToolStripButtonScan.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        ButtonScreen.Text = "START"

    End Sub

    ''' <summary>
    ''' ScanRate is in minutes and Interval is in milliseconds; for example, 2 gives 120000 and 0.5
    ''' gives 30000.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timerscan.Interval = ScanRate.Value * 60000D
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the guide path under the common application data folder and the supplier's subfolder,
    ''' then opens it with Process.Start, which uses the file's associated program.
    ''' </summary>
    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        Dim MyFile As String

        Dim myspecial As New specialfolder
        MyFile = myspecial.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA1600F basic frequency Software guide.pdf"



        Process.Start(MyFile)

    End Sub


    Private Sub SampleTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the new signal type at once and reloads the editor from the record, so controls that
    ''' depend on the signal type refresh before the user saves.
    ''' </summary>
    Private Sub SignalIn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalType_A.SelectedIndexChanged
        If (loading = False) Then
            VALNOTRA1600F_DATA.byte_data(7) = SignalType_A.SelectedIndex
            ToolStripWarning.Visible = True
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for excitation, stored in byte_data(8).
    ''' </summary>
    Private Sub Excitation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excitation_A.SelectedIndexChanged
        If (loading = False) Then
            VALNOTRA1600F_DATA.byte_data(8) = Excitation_A.SelectedIndex
            ToolStripWarning.Visible = True
            write_VALNOTRA1600F_config_to_editor()
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Keeps tag_number current while the user types, cleaned the same way as in the full copy.
    ''' </summary>
    Private Sub TagNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            VALNOTRA1600F_DATA.tag_number = XML_file_Handler.CleanString(TagNumber.Text)
            Set_Update()
        End If
    End Sub

    ''' <summary>
    ''' Count direction changes only raise the warning; their values are not copied into the record
    ''' in this file.
    ''' </summary>
    Private Sub CountUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub CountDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub ProcessLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If

    End Sub

    Private Sub CutLow_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub CutHigh_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub ProcessHigh_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If

    End Sub


    Private Sub TimeBase_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub Factor_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub totalstart_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub TotalReset_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub excitation_b_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only raises the warning here; the index reaches byte_data(17) on the next full copy.
    ''' </summary>
    Private Sub SignalType_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignalType_B.SelectedIndexChanged
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

   
    Private Sub sampletime_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Raises the warning only; the full copy always leaves rate_units empty.
    ''' </summary>
    Private Sub RateUnits_b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub cutlow_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (loading = False) Then
            ToolStripWarning.Visible = True
        End If
    End Sub

End Class
