' Fills the shared DM600_config and smart_display_tag_manifest records with a fixed default
' configuration and then refreshes the editor from them. It also builds single-column DataTables
' from the per-message arrays and handles clock synchronisation with the device. DefaultToEditor
' has to finish setting every field before it calls the range, grid and editor routines at its
' end, because those calls come after the assignments and so see only the new defaults. The table
' builders read the same arrays that DefaultToEditor sets, so after a reset they return the
' default values.
Option Strict Off
Imports System
Imports System.Math
Imports System.Convert

Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Units text used only as the suffix of the column header in X_Y_Table_sections; it is not set
    ''' in this routine.
    ''' </summary>
    Dim input_units$
    ''' <summary>
    ''' Decimal lower input bound; DefaultToEditor sets it to -9999.9 together with in_max.
    ''' </summary>
    Dim in_min@

    Sub DefaultToEditor()
        'set UP A TYPICAL CONFIGURATION

        Dim myspecialfolder As specialfolder = New specialfolder
        ' Any error from here on is skipped and execution carries on with the next statement, so a
        ' failing assignment or helper call does not stop the later defaults or the final editor
        ' write.
        On Error Resume Next
        Dim ErrMsg$ = vbNullString
        Me.Cursor = Cursors.WaitCursor

        ' Cleared first so that the If Not loading test at the end passes and the editor is
        ' written, unless one of the called routines sets it again.
        loading = False
        DM600_config.fp(0) = -1
        DM600_config.fp(1) = -5

        DM600_config.fp(2) = 0
        DM600_config.fp(3) = 0
        DM600_config.fp(4) = 20
        DM600_config.fp(5) = 100
        DM600_config.fp(6) = 21
        DM600_config.fp(7) = 105
        ' Step 2 with two writes per pass clears fp(8) through fp(43); the last pass has i = 42
        ' and writes fp(42) and fp(43), so i + 1 never goes past 43.
        For i As Byte = 8 To 42 Step 2
            DM600_config.fp(i) = 0
            DM600_config.fp(i + 1) = 0
        Next


        DM600_config.title = "mA"
        DM600_config.units = "   "
        DM600_config.config_input_float(0) = 0
        DM600_config.config_input_float(1) = 20
        DM600_config.config_input_float(2) = 0
        DM600_config.config_input_float(3) = 100
        DM600_config.config_input_byte(0) = 0
        DM600_config.config_input_byte(1) = 0
        DM600_config.config_input_byte(2) = 4
        DM600_config.config_input_byte(3) = 4

        'these are ranges for the signals high and low, display ranges
        'and range for the Alarm trip

        DM600_config.floats(0) = 0
        ' With these values the signal range later read from floats(8) and floats(9) is 0 to 20,
        ' and the display range from floats(2) and floats(3) is 0 to 100.
        DM600_config.floats(1) = 0
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100
        DM600_config.floats(4) = 50
        DM600_config.floats(5) = 1
        DM600_config.floats(6) = 40
        DM600_config.floats(7) = 60
        DM600_config.floats(8) = 0
        DM600_config.floats(9) = 20
        DM600_config.floats(10) = 0
        DM600_config.floats(11) = 0
        DM600_config.floats(12) = 0
        DM600_config.floats(13) = 0
        DM600_config.floats(14) = 5
        DM600_config.floats(15) = 0

        'floats(0) = Signal min
        'floats(1) = Signal Max
        'floats(2) = display_min
        'floats(3) = display_max
        'floats(4) = alarmtrip(0)
        'floats(5) = Graph Scale
        'floats(6) = alarmtrip(1)
        'floats(7) = alarm time
        'floats(8) = sensor_min 
        'floats(9) = sensor_max
        'floats(10) = Tag min range
        'floats(11) = Tag max range
        'floats(12) = Tag min range
        'floats(13) = tag Max Range
        'floats(14) = tag cal period days
        'floats(15) = tag cal due date

        DM600_config.int(0) = 0 'SND Sound on (degC default)
        DM600_config.int(1) = 0 'DEL Delayed recording start 
        DM600_config.int(2) = 0 'AVG Averaging period
        DM600_config.int(3) = 1  'w_p_sample Sampling period seconds
        DM600_config.int(4) = 0 'startdelay Delayed Start 
        DM600_config.int(5) = 0 'decimalpoint number of decimal places
        DM600_config.int(7) = 0 'sensor connection 0 is normal, 1 is reverse
        DM600_config.int(8) = 0 'Communications switch
        DM600_config.int(9) = 0 'output select
        DM600_config.int(10) = 0 'Display # Relay A message ID
        DM600_config.int(11) = 0 'Display # Relay B message ID
        DM600_config.int(12) = 0 'Calculation switch
        DM600_config.int(13) = 0 'Display in bar graph format
        DM600_config.int(14) = 0 'Average window length
        DM600_config.int(15) = 0 'Average type selected

        ' These form a wide fixed window of -9999.9 to 9999.9; the signal and display limits below
        ' are copied from the floats just set, so they must follow those assignments.
        in_min = -9999.9D
        in_max = 9999.9D
        signal_min = DM600_config.floats(8)
        signal_max = DM600_config.floats(9)
        display_min = DM600_config.floats(2)
        display_max = DM600_config.floats(3)
        ' The wait cursor ends here, before the message defaults and the redraw calls that follow.
        Me.Cursor = Cursors.Default
        '#############################################################
        'Customize display message

        DM600_config.display_message_float(0) = 0
        ' Eight ascending thresholds from 0 to 100 that line up with the default display range of
        ' 0 to 100; X_Y_Table_sections shows only the first seven.
        DM600_config.display_message_float(1) = 10
        DM600_config.display_message_float(2) = 20
        DM600_config.display_message_float(3) = 40
        DM600_config.display_message_float(4) = 60
        DM600_config.display_message_float(5) = 80
        DM600_config.display_message_float(6) = 90
        DM600_config.display_message_float(7) = 100

        ' Each default message is padded with trailing spaces so that all seven strings have the
        ' same length.
        DM600_config.display_message(0) = "Custom Message 1               "
        DM600_config.display_message(1) = "Custom Message 2               "
        DM600_config.display_message(2) = "Custom Message 3               "
        DM600_config.display_message(3) = "Custom Message 4               "
        DM600_config.display_message(4) = "Custom Message 5               "
        DM600_config.display_message(5) = "Custom Message 6               "
        DM600_config.display_message(6) = "Custom Message 7               "

        DM600_config.display_temperature_on(0) = True
        DM600_config.display_temperature_on(1) = True
        DM600_config.display_temperature_on(2) = True
        DM600_config.display_temperature_on(3) = True
        DM600_config.display_temperature_on(4) = True
        DM600_config.display_temperature_on(5) = True
        DM600_config.display_temperature_on(6) = True
        DM600_config.display_temperature_on(7) = True

        DM600_config.display_alert(0) = False
        DM600_config.display_alert(1) = False
        DM600_config.display_alert(2) = False
        DM600_config.display_alert(3) = False
        DM600_config.display_alert(4) = False
        DM600_config.display_alert(5) = False
        DM600_config.display_alert(6) = False
        DM600_config.display_alert(7) = False

        DM600_config.display_messageA_on(0) = 0
        DM600_config.display_messageA_on(1) = 0
        DM600_config.display_messageA_on(2) = 0
        DM600_config.display_messageA_on(3) = 0
        DM600_config.display_messageA_on(4) = 0
        DM600_config.display_messageA_on(5) = 0
        DM600_config.display_messageA_on(6) = 0
        DM600_config.display_messageA_on(7) = 0

        DM600_config.display_messageB_on(0) = 0
        DM600_config.display_messageB_on(1) = 0
        DM600_config.display_messageB_on(2) = 0
        DM600_config.display_messageB_on(3) = 0
        DM600_config.display_messageB_on(4) = 0
        DM600_config.display_messageB_on(5) = 0
        DM600_config.display_messageB_on(6) = 0
        DM600_config.display_messageB_on(7) = 0

        ' Each combo box is set to "0" so the editor matches the display_messageA_on and
        ' display_messageB_on values of 0 set above.
        ComboBoxMsgA0.SelectedItem = "0"
        ComboBoxMsgA1.SelectedItem = "0"
        ComboBoxMsgA2.SelectedItem = "0"
        ComboBoxMsgA3.SelectedItem = "0"
        ComboBoxMsgA4.SelectedItem = "0"
        ComboBoxMsgA5.SelectedItem = "0"
        ComboBoxMsgA6.SelectedItem = "0"
        ComboBoxMsgA7.SelectedItem = "0"

        ComboBoxMsgB0.SelectedItem = "0"
        ComboBoxMsgB1.SelectedItem = "0"
        ComboBoxMsgB2.SelectedItem = "0"
        ComboBoxMsgB3.SelectedItem = "0"
        ComboBoxMsgB4.SelectedItem = "0"
        ComboBoxMsgB5.SelectedItem = "0"
        ComboBoxMsgB6.SelectedItem = "0"
        ComboBoxMsgB7.SelectedItem = "0"

        'defines Relay triggers ie do we trigger off temperature change and what

        DM600_config.relay_message_on_A(0) = 6
        DM600_config.relay_message_on_A(1) = 7

        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_rollover = 0
        smart_display_tag_manifest.Max_Logs = 5000
        smart_display_tag_manifest.delayed_start = 0
        DM600_config.relay_A_title = "RELAY     "
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"
        ' These calls run only once the configuration fields above are filled in, so they work
        ' from the default values.
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Profile()
        set_display_range(1)
        scale_ranges()
        If Not loading Then
            write_DM650VI_config_to_editor()
        End If

    End Sub

    ''' <summary>
    ''' Builds a seven-row table from display_message_float(0) to (6); each value is formatted to
    ''' two decimals, so 40 becomes "40.00", and the Decimal column converts it back when the row is
    ''' added.
    ''' </summary>
    Function X_Y_Table_sections() As DataTable
        Dim table As New DataTable, i As Byte
        Dim Rows As DataRowCollection
        table.Columns.Add("Range " & input_units, GetType(Decimal))
        For i = 1 To 7
            Rows = table.Rows()
            Rows.Add(Format(DM600_config.display_message_float(i - 1), "##0.00"))
        Next
        Return table
    End Function

    ''' <summary>
    ''' Returns eight Boolean rows, row n holding display_temperature_on(n - 1), so the row order
    ''' follows the array index 0 to 7.
    ''' </summary>
    Function temperature_selection() As DataTable
        Dim table As New DataTable, i As Byte
        Dim Rows As DataRowCollection
        table.Columns.Add("temperature_select", System.Type.GetType("System.Boolean"))
        For i = 1 To 8
            Rows = table.Rows()
            Rows.Add(DM600_config.display_temperature_on(i - 1))
        Next
        Return table
    End Function

    ''' <summary>
    ''' Same shape as temperature_selection but reads display_alert, giving eight Boolean rows in
    ''' index order.
    ''' </summary>
    Function alert_selection() As DataTable
        Dim table As New DataTable, i As Byte
        Dim Rows As DataRowCollection
        table.Columns.Add("alert_select", System.Type.GetType("System.Boolean"))
        For i = 1 To 8
            Rows = table.Rows()
            Rows.Add(DM600_config.display_alert(i - 1))
        Next
        Return table
    End Function

    ''' <summary>
    ''' Eight Byte rows from display_messageA_on in index order; the column is named "Message", the
    ''' same name message_selection_B uses.
    ''' </summary>
    Function message_selection_A() As DataTable
        Dim table As New DataTable, i As Byte
        Dim Rows As DataRowCollection
        table.Columns.Add("Message", System.Type.GetType("System.Byte"))
        For i = 1 To 8
            Rows = table.Rows()
            Rows.Add(DM600_config.display_messageA_on(i - 1))
        Next
        Return table
    End Function

    ''' <summary>
    ''' Mirror of message_selection_A over display_messageB_on, with the same column name and row
    ''' order.
    ''' </summary>
    Function message_selection_B() As DataTable
        Dim table As New DataTable, i As Byte
        Dim Rows As DataRowCollection
        table.Columns.Add("Message", System.Type.GetType("System.Byte"))
        For i = 1 To 8
            Rows = table.Rows()
            Rows.Add(DM600_config.display_messageB_on(i - 1))
        Next
        Return table
    End Function

    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Edits made while loading is True do not show the warning, so filling the editor from
        ' code does not mark the data as changed.
        If Not loading Then ToolStripWarning.Visible = True
    End Sub

    Private Sub SyncClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncClock.Click
        ' Timer1 is stopped for the length of the sync command and restarted on both the failure
        ' path and the success path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' The backslash makes the slash literal, so the result is always day/month/two-digit year
        ' whatever the culture's date separator is.
        ecodin_date = Date.Now.ToString("dd\/MM\/yy")
        ecodin_time = Date.Now.ToString("HH:mm:ss")
        ' Weekday returns 1 for Sunday up to 7 for Saturday by default, so subtracting 1 gives 0
        ' to 6 with Sunday as 0.
        ecodin_Day = Weekday(Date.Now) - 1

        ' Only FT_OK counts as success; any other status shows a message, restores the timer and
        ' cursor, and leaves the routine early.
        Select Case Command_SYNC_DM600_RTC(dserial, 1)

            Case FT_ERRORS.FT_OK

            Case Else
                MsgBox("Clear Max Min did not work")
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub

        End Select
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub


End Class
