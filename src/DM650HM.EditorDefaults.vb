' Resets the shared DM600_config settings and smart_display_tag_manifest to editor defaults,
' pushes the stored message settings into the form's text boxes, checkboxes and combo boxes, and
' builds one-column DataTables from those arrays. The loading flag gates most of the UI work. The
' defaults are always written, but scale_ranges, the control refresh and the unit handlers act
' only when loading is False. The unit radio buttons store the temperature unit in
' DM600_config.int(2), call SetAdvancedRangeUnit, and then refresh the message controls through
' Draw_X_Y_Grid1. The clock button sends the PC's date, time and weekday through
' Command_SYNC_DM600_RTC using dserial.
Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the defaults straight into the shared config arrays and the manifest; nothing is read
    ''' back from the device here.
    ''' </summary>
    Public Sub DefaultToEditor()
        Dim specialfolder_ As New specialfolder
        Dim tagnumber As String

        ' With On Error Resume Next, a runtime error in any assignment below, such as an index
        ' past an array's bounds, is skipped and the remaining steps still run.
        On Error Resume Next

        tagnumber = Nothing

        Me.Cursor = Cursors.WaitCursor


        DM600_config.config_input_byte(0) = 1
        ' Sixteen float slots, indices 0 to 15; only 0 through 10 get non-zero defaults and the
        ' rest are cleared.
        DM600_config.floats(0) = 50
        DM600_config.floats(1) = 25
        DM600_config.floats(2) = -1
        DM600_config.floats(3) = 100.1
        DM600_config.floats(4) = 25
        DM600_config.floats(5) = 1
        DM600_config.floats(6) = 20
        DM600_config.floats(7) = 30
        DM600_config.floats(8) = 0
        DM600_config.floats(9) = 1
        DM600_config.floats(10) = 30
        DM600_config.floats(11) = 0
        DM600_config.floats(12) = 0
        DM600_config.floats(13) = 0
        DM600_config.floats(14) = 0
        DM600_config.floats(15) = 0


        DM600_config.int(0) = 0 'high alarm 1
        DM600_config.int(1) = 0 'low alarm 1
        DM600_config.int(2) = 0 ' temp
        DM600_config.int(3) = 10 'smoothing
        DM600_config.int(4) = 0 'high alarm 2
        DM600_config.int(5) = 0 'low alarm 2
        DM600_config.int(6) = 0 'high alarm 3
        DM600_config.int(7) = 0 'low alarm 3
        DM600_config.int(8) = 0 '4-20mA low range
        DM600_config.int(9) = 0 '4-20mA high range
        DM600_config.int(10) = 1 'relay 1 setpoint action
        DM600_config.int(11) = 1 'relay 2 setpoint action
        DM600_config.int(12) = 0 'relay 3 setpoint action
        DM600_config.int(13) = 0
        DM600_config.int(14) = 0
        DM600_config.int(15) = 0

        ' The cursor is restored here, before the display and message defaults are written, so the
        ' remaining assignments run under the normal cursor.
        Me.Cursor = Cursors.Default
        ' The display limits -1 and 101 sit one unit outside the 0 to 100 span of the message
        ' thresholds set below.
        display_min = -1
        display_max = 101
        ' Seven ascending thresholds (0, 10, 30, 50, 70, 90, 100), one per custom message;
        ' X_Y_Table1 turns these into its seven rows.
        DM600_config.display_message_float(0) = 0
        DM600_config.display_message_float(1) = 10
        DM600_config.display_message_float(2) = 30
        DM600_config.display_message_float(3) = 50
        DM600_config.display_message_float(4) = 70
        DM600_config.display_message_float(5) = 90
        DM600_config.display_message_float(6) = 100


        ' Messages are stored padded with trailing spaces; Draw_X_Y_Grid1 strips the padding with
        ' TrimEnd before showing them.
        DM600_config.display_message(0) = "Custom Message 1               "
        DM600_config.display_message(1) = "Custom Message 2               "
        DM600_config.display_message(2) = "Custom Message 3               "
        DM600_config.display_message(3) = "Custom Message 4               "
        DM600_config.display_message(4) = "Custom Message 5               "
        DM600_config.display_message(5) = "Custom Message 6               "
        DM600_config.display_message(6) = "Custom Message 7               "

        ' These per-row flag arrays have eight entries (0 to 7), one more than the seven messages
        ' and thresholds; the selection tables below build eight rows to match.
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


        ' Selects the item whose value is the string "0", matching the zero just stored in each
        ' display_messageA_on and display_messageB_on entry.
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


        ' Only entries 0 and 1 of relay_message_on_A are set here; any other entries keep their
        ' current values.
        DM600_config.relay_message_on_A(0) = 6
        DM600_config.relay_message_on_A(1) = 7

        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_rollover = 0
        smart_display_tag_manifest.Max_Logs = 5000
        smart_display_tag_manifest.delayed_start = 0
        DM600_config.relay_A_title = "RELAY     "

        ' Placeholder text that prompts the user to press Read; it stays in Tag_No and web_address
        ' until something else overwrites it.
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"
        ' scale_ranges is skipped while loading is True, so during form setup only the stored
        ' values change.
        If loading = False Then
            scale_ranges()
        End If

    End Sub
    ''' <summary>
    ''' Copies the stored message texts, alert flags and A/B selections into the form controls, and
    ''' does nothing while loading is True. SelectedIndex takes the stored number directly, so a
    ''' stored 0 selects each combo's first item.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        ' Range message
        If loading = False Then
            TextBoxmessage0.Text = DM600_config.display_message(0).TrimEnd
            TextBoxmessage1.Text = DM600_config.display_message(1).TrimEnd
            TextBoxmessage2.Text = DM600_config.display_message(2).TrimEnd
            TextBoxmessage3.Text = DM600_config.display_message(3).TrimEnd
            TextBoxmessage4.Text = DM600_config.display_message(4).TrimEnd
            TextBoxmessage5.Text = DM600_config.display_message(5).TrimEnd
            TextBoxmessage6.Text = DM600_config.display_message(6).TrimEnd

            CheckBoxAlert0.Checked = DM600_config.display_alert(0)
            CheckBoxAlert1.Checked = DM600_config.display_alert(1)
            CheckBoxAlert2.Checked = DM600_config.display_alert(2)
            CheckBoxAlert3.Checked = DM600_config.display_alert(3)
            CheckBoxAlert4.Checked = DM600_config.display_alert(4)
            CheckBoxAlert5.Checked = DM600_config.display_alert(5)
            CheckBoxAlert6.Checked = DM600_config.display_alert(6)
            CheckBoxAlert7.Checked = DM600_config.display_alert(7)

            ComboBoxMsgA0.SelectedIndex = DM600_config.display_messageA_on(0)
            ComboBoxMsgA1.SelectedIndex = DM600_config.display_messageA_on(1)
            ComboBoxMsgA2.SelectedIndex = DM600_config.display_messageA_on(2)
            ComboBoxMsgA3.SelectedIndex = DM600_config.display_messageA_on(3)
            ComboBoxMsgA4.SelectedIndex = DM600_config.display_messageA_on(4)
            ComboBoxMsgA5.SelectedIndex = DM600_config.display_messageA_on(5)
            ComboBoxMsgA6.SelectedIndex = DM600_config.display_messageA_on(6)
            ComboBoxMsgA7.SelectedIndex = DM600_config.display_messageA_on(7)

            ComboBoxMsgB0.SelectedIndex = DM600_config.display_messageB_on(0)
            ComboBoxMsgB1.SelectedIndex = DM600_config.display_messageB_on(1)
            ComboBoxMsgB2.SelectedIndex = DM600_config.display_messageB_on(2)
            ComboBoxMsgB3.SelectedIndex = DM600_config.display_messageB_on(3)
            ComboBoxMsgB4.SelectedIndex = DM600_config.display_messageB_on(4)
            ComboBoxMsgB5.SelectedIndex = DM600_config.display_messageB_on(5)
            ComboBoxMsgB6.SelectedIndex = DM600_config.display_messageB_on(6)
            ComboBoxMsgB7.SelectedIndex = DM600_config.display_messageB_on(7)

        End If

    End Sub
    ''' <summary>
    ''' Builds one Decimal column named "Range " plus input_units, with seven rows taken from
    ''' display_message_float(0) to (6). Format produces a string such as "10.00" for 10, which the
    ''' DataTable converts back to Decimal when the row is added. The format also rounds to two
    ''' places, so 33.333 becomes 33.33.
    ''' </summary>
    Public Function X_Y_Table1() As DataTable
        Dim row As Byte
        Dim selrow As DataRowCollection
        Dim values() As Object

        X_Y_Table1 = New DataTable()
        X_Y_Table1.Clear()
        X_Y_Table1.Columns.Add("Range " & input_units, GetType(Decimal))

        ' row runs from 1 to 7, so row - 1 addresses array indices 0 to 6.
        For row = 1 To 7

            selrow = X_Y_Table1.Rows()
            ReDim values(0)
            values(0) = Format(DM600_config.display_message_float(row - 1), "##0.00")
            selrow.Add(values)

        Next

    End Function
    ''' <summary>
    ''' Builds an eight-row Boolean table in which row n holds display_temperature_on(n - 1).
    ''' </summary>
    Public Function temperature_selection() As DataTable
        Dim row As Byte
        Dim selrow As DataRowCollection
        Dim values() As Object

        temperature_selection = New DataTable()

        temperature_selection.Columns.Add("temperature_select", System.Type.GetType("System.Boolean"))

        For row = 1 To 8
            selrow = temperature_selection.Rows()
            ReDim values(0)
            values(0) = DM600_config.display_temperature_on(row - 1)
            selrow.Add(values)
        Next

    End Function

    ''' <summary>
    ''' Same shape as temperature_selection, but the eight Boolean rows come from display_alert.
    ''' </summary>
    Public Function alert_selection() As DataTable
        Dim row As Byte
        Dim selrow As DataRowCollection
        Dim values() As Object

        alert_selection = New DataTable()

        alert_selection.Columns.Add("alert_select", System.Type.GetType("System.Boolean"))

        For row = 1 To 8
            selrow = alert_selection.Rows()
            ReDim values(0)
            values(0) = DM600_config.display_alert(row - 1)
            selrow.Add(values)
        Next

    End Function
    ''' <summary>
    ''' Builds eight rows in a Byte column from display_messageA_on; message_selection_B is
    ''' identical except that it reads display_messageB_on.
    ''' </summary>
    Public Function message_selection_A() As DataTable
        Dim row As Byte
        Dim selrow As DataRowCollection
        Dim values() As Object

        message_selection_A = New DataTable()

        message_selection_A.Columns.Add("Message", System.Type.GetType("System.Byte"))

        For row = 1 To 8
            selrow = message_selection_A.Rows()
            ReDim values(0)
            values(0) = DM600_config.display_messageA_on(row - 1)
            selrow.Add(values)
        Next


    End Function
    Public Function message_selection_B() As DataTable
        Dim row As Byte
        Dim selrow As DataRowCollection
        Dim values() As Object

        message_selection_B = New DataTable()

        message_selection_B.Columns.Add("Message", System.Type.GetType("System.Byte"))

        For row = 1 To 8
            selrow = message_selection_B.Rows()
            ReDim values(0)
            values(0) = DM600_config.display_messageB_on(row - 1)
            selrow.Add(values)
        Next


    End Function

    ''' <summary>
    ''' Shows ToolStripWarning for text changes made after loading; the text itself is not written
    ''' into the config.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Skipped during loading, so filling the form does not raise the warning. After the unit is
    ''' stored, SetAdvancedRangeUnit runs before Draw_X_Y_Grid1 refreshes the message controls.
    ''' </summary>
    Private Sub RadioButton_degC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_degC.CheckedChanged
        If loading = False Then
            DM600_config.int(2) = 0 ' 0=celsius 1=fahrenheit
            ToolStripWarning.Visible = True
            SetAdvancedRangeUnit()
            Draw_X_Y_Grid1()

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Celsius handler but stores 1, running the same warning, unit update and refresh
    ''' steps.
    ''' </summary>
    Private Sub RadioButton_degF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_degF.CheckedChanged
        If loading = False Then
            DM600_config.int(2) = 1 ' 0=celsius 1=fahrenheit
            ToolStripWarning.Visible = True
            SetAdvancedRangeUnit()
            Draw_X_Y_Grid1()

        End If

    End Sub

    ''' <summary>
    ''' Timer1 is disabled and the wait cursor is shown for the duration of the device call; both
    ''' exit paths turn the timer back on and reset the cursor.
    ''' </summary>
    Private Sub SyncClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncClock.Click
        Dim ft_status As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' The backslash escapes the slash, so the date always uses a literal "/" instead of the
        ' culture's date separator, with a two-digit day, month and year. The time uses the
        ' 24-hour clock.
        ecodin_date = DateTime.Now.ToString("dd\/MM\/yy")
        ecodin_time = DateTime.Now.ToString("HH:mm:ss")

        ' With vbSunday, Weekday returns 1 for Sunday through 7 for Saturday, so subtracting 1
        ' gives 0 to 6. For example, a Wednesday gives 4 - 1 = 3.
        ecodin_Day = Weekday(Date.Now, vbSunday) - 1

        ' Any status other than FT_OK jumps to exitsub.
        ft_status = Command_SYNC_DM600_RTC(dserial, 1)
        If ft_status = FT_ERRORS.FT_OK Then
        Else : GoTo exitsub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Failure path: shows a message box, then restores the timer and cursor exactly as the success
' path does.
exitsub:
        MsgBox("Clear Max Min did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

End Class
