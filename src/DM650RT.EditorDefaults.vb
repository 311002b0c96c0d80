' Loads a fixed set of factory defaults into the shared DM600_config structure, the
' smart_display_tag_manifest fields and the editor controls, and copies parts of that
' configuration back onto the form. DefaultToEditor writes every default first and then calls the
' range, scaling and drawing routines, so they work from the new values. Draw_X_Y_Grid1 and
' Draw_X_Y_Grid_Sections push stored messages and selections into the controls, and the four
' selection functions expose the same arrays as one-column DataTables. SyncClock_Click sends the
' PC's current date, time and weekday to the device, pausing Timer1 while it does.
Imports System.Runtime.InteropServices.Marshal
Imports System.Math

Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the editor and DM600_config to defaults; controls are filled only when the loading
    ''' flag is clear.
    ''' </summary>
    Public Sub DefaultToEditor()
        Dim sd As New specialfolder
        Dim tempstring As String
        Dim b As Byte
        Dim filedialogdefault As String

        ' With Resume Next, a failing line is skipped and the rest still run, so a bad control
        ' index or array slot leaves that one value unset without raising an error.
        On Error Resume Next
        tempstring = Nothing
        Me.Cursor = Cursors.WaitCursor
        ' The value is fixed at 3 just above the If chain, so only the final Else branch runs
        ' here, giving three decimal places and a 0.001 step on the three total spinners.
        total_decimal_place = 3
        cboTotalDP.SelectedIndex = total_decimal_place
        If total_decimal_place = 0 Then
            total_display_range.Text = "Display Full range (-999999999 to 9999999999)"
            min_total_display_value = -900000
            max_total_display_value = 900000
            total_display_default = 1000
            totalstart_A.Increment = 1
            totalstart_A.DecimalPlaces = 0
            TotalReset_A.Increment = 1
            TotalReset_A.DecimalPlaces = 0
            TotalReset_A_count_down.Increment = 1
            TotalReset_A_count_down.DecimalPlaces = 0
        ElseIf total_decimal_place = 1 Then

            total_display_range.Text = "Display Full range (-99999999.9 to 999999999.9)"
            min_total_display_value = -90000
            max_total_display_value = 90000
            total_display_default = 1000
            totalstart_A.Increment = 0.1D
            totalstart_A.DecimalPlaces = 1
            TotalReset_A.Increment = 0.1D
            TotalReset_A.DecimalPlaces = 1
            TotalReset_A_count_down.Increment = 0.1D
            TotalReset_A_count_down.DecimalPlaces = 1
        ElseIf total_decimal_place = 2 Then

            total_display_range.Text = "Display Full range (-9999999.99 to 99999999.99)"
            min_total_display_value = -999999999D / 100
            max_total_display_value = 9999999999D / 100
            total_display_default = 1000
            totalstart_A.Increment = 2
            totalstart_A.DecimalPlaces = 0
            TotalReset_A.Increment = 2
            TotalReset_A.DecimalPlaces = 0
            TotalReset_A_count_down.Increment = 2
            TotalReset_A_count_down.DecimalPlaces = 0
        Else
            total_display_range.Text = "Display Full range (-999999.999 to 9999999.999)"
            ' The limits are integer strings scaled by the decimal places: -999999999 / 1000 =
            ' -999999.999 and 9999999999 / 1000 = 9999999.999, which match the range text set on
            ' the label.
            min_total_display_value = -999999999D / 1000
            max_total_display_value = 9999999999D / 1000
            total_display_default = 1000
            totalstart_A.Increment = 0.001D
            totalstart_A.DecimalPlaces = 3
            TotalReset_A.Increment = 0.001D
            TotalReset_A.DecimalPlaces = 3
            TotalReset_A_count_down.Increment = 0.001D
            TotalReset_A_count_down.DecimalPlaces = 3
        End If

        ' The fp values reappear below: fp(0), fp(6), fp(1) and fp(7) match config_input_float(0)
        ' to (3), and the pairs in fp(2) to fp(5) match floats(0) to (3).
        DM600_config.fp(0) = -1
        DM600_config.fp(1) = -5
        DM600_config.fp(2) = 0
        DM600_config.fp(3) = 0
        DM600_config.fp(4) = 20
        DM600_config.fp(5) = 100
        DM600_config.fp(6) = 21
        DM600_config.fp(7) = 105
        ' The even indices 8, 10 up to 42 get 4 and the odd ones after them 0.
        For b = 8 To 42 Step 2
            DM600_config.fp(b) = 4
            DM600_config.fp(b + 1) = 0
        Next

        DM600_config.title = "mA"
        ' The units field holds three spaces rather than an empty string.
        DM600_config.units = "   "

        DM600_config.config_input_float(0) = -1
        DM600_config.config_input_float(1) = 21
        DM600_config.config_input_float(2) = -5
        DM600_config.config_input_float(3) = 105
        DM600_config.config_input_byte(0) = 0
        DM600_config.config_input_byte(1) = 0
        DM600_config.config_input_byte(2) = 4
        DM600_config.config_input_byte(3) = 4
        DM600_config.floats(0) = 0
        DM600_config.floats(1) = 20
        DM600_config.floats(2) = 0
        DM600_config.floats(3) = 100
        DM600_config.floats(4) = 10
        DM600_config.floats(5) = 1
        DM600_config.floats(6) = 5
        DM600_config.floats(7) = 15
        DM600_config.floats(8) = 1
        DM600_config.floats(9) = 1
        DM600_config.floats(10) = 1
        DM600_config.floats(11) = 0
        DM600_config.floats(12) = 1000
        DM600_config.floats(13) = -1000
        DM600_config.floats(14) = 100
        DM600_config.floats(15) = 10
        DM600_config.int(0) = 0
        DM600_config.int(1) = 0
        DM600_config.int(2) = 1
        DM600_config.int(3) = 0
        DM600_config.int(4) = 0
        DM600_config.int(5) = 0
        DM600_config.int(6) = 1
        DM600_config.int(7) = 0
        DM600_config.int(8) = 3600
        DM600_config.int(9) = 0
        DM600_config.int(10) = 0
        DM600_config.int(11) = 3
        DM600_config.int(12) = 0
        DM600_config.int(13) = 0
        DM600_config.int(14) = 3
        DM600_config.int(15) = 0
        ' in_min, in_max and display_default are form fields, separate from DM600_config, and they
        ' are read by the range routines called at the end.
        in_min = 0
        in_max = 100
        display_default = 100
        Me.Cursor = Cursors.Default
        ' Each message is padded with spaces to 31 characters, e.g. "MSG 2 EXAMPLE CALL SERVICE
        ' DEPT" fills all 31 exactly; Draw_X_Y_Grid1 trims this padding for display, while
        ' Draw_X_Y_Grid_Sections shows it as stored.
        DM600_config.display_message(0) = "MSG 0 ENTER YOUR TEXT HERE     "
        DM600_config.display_message(1) = "MSG 1 UPTO 32 CHARACTERS       "
        DM600_config.display_message(2) = "MSG 2 EXAMPLE CALL SERVICE DEPT"
        DM600_config.display_message(3) = "MSG 3                          "
        DM600_config.display_message(4) = "MSG 4                          "
        DM600_config.display_message(5) = "MSG 5 RELAY ON                 "
        DM600_config.display_message(6) = "MSG 6 RELAY OFF                "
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
        ' Slots 0 and 7 of both the A and B message tables get 8, and the rest get 0; the combo
        ' boxes below show the same values.
        DM600_config.display_messageA_on(0) = 8
        DM600_config.display_messageA_on(1) = 0
        DM600_config.display_messageA_on(2) = 0
        DM600_config.display_messageA_on(3) = 0
        DM600_config.display_messageA_on(4) = 0
        DM600_config.display_messageA_on(5) = 0
        DM600_config.display_messageA_on(6) = 0
        DM600_config.display_messageA_on(7) = 8
        DM600_config.display_messageB_on(0) = 8
        DM600_config.display_messageB_on(1) = 0
        DM600_config.display_messageB_on(2) = 0
        DM600_config.display_messageB_on(3) = 0
        DM600_config.display_messageB_on(4) = 0
        DM600_config.display_messageB_on(5) = 0
        DM600_config.display_messageB_on(6) = 0
        DM600_config.display_messageB_on(7) = 8

        ' These combos are matched by item text ("8", "0"), whereas Draw_X_Y_Grid1 sets
        ' SelectedIndex from the same stored numbers.
        ComboBoxMsgA0.SelectedItem = "8"
        ComboBoxMsgA1.SelectedItem = "0"
        ComboBoxMsgA2.SelectedItem = "0"
        ComboBoxMsgA3.SelectedItem = "0"
        ComboBoxMsgA4.SelectedItem = "0"
        ComboBoxMsgA5.SelectedItem = "0"
        ComboBoxMsgA6.SelectedItem = "0"
        ComboBoxMsgA7.SelectedItem = "8"
        ComboBoxMsgB0.SelectedItem = "8"
        ComboBoxMsgB1.SelectedItem = "0"
        ComboBoxMsgB2.SelectedItem = "0"
        ComboBoxMsgB3.SelectedItem = "0"
        ComboBoxMsgB4.SelectedItem = "0"
        ComboBoxMsgB5.SelectedItem = "0"
        ComboBoxMsgB6.SelectedItem = "0"
        ComboBoxMsgB7.SelectedItem = "8"

        DM600_config.relay_message_on_A(0) = 6
        DM600_config.relay_message_on_A(1) = 7

        smart_display_tag_manifest.Log_Rate = 0
        smart_display_tag_manifest.Log_rollover = 0
        ' Max_Logs gets 5000 while rate, rollover and delayed start are zeroed.
        smart_display_tag_manifest.Max_Logs = 5000
        smart_display_tag_manifest.delayed_start = 0
        ' The relay title is space-padded to 10 characters.
        DM600_config.relay_A_title = "RELAY     "

        ' Tag number and web address are filled with a prompt text rather than real values.
        smart_display_tag_manifest.Tag_No = "Click 'Read' to download"
        smart_display_tag_manifest.web_address = "Click 'Read' to download"

        ' These calls come after all the assignments above, so the range, scaling and profile
        ' routines see the defaults rather than earlier values.
        set_display_range()
        scale_ranges()
        InputRangedValuesFromSensor()
        Draw_X_Y_Grid_Profile()
        ' While loading is set, the config is left in memory and not written to the editor
        ' controls.
        If Not loading Then
            write_DM650RT_config_to_editor()
        End If
    End Sub

    ''' <summary>
    ''' Copies the stored messages (trailing spaces trimmed), the eight alert flags and the sixteen
    ''' A/B message selections into their controls; nothing happens while loading is set.
    ''' </summary>
    Public Sub Draw_X_Y_Grid1()
        If Not loading Then
            TextBoxmessage0.Text = DM600_config.display_message(0).TrimEnd()
            TextBoxmessage1.Text = DM600_config.display_message(1).TrimEnd()
            TextBoxmessage2.Text = DM600_config.display_message(2).TrimEnd()
            TextBoxmessage3.Text = DM600_config.display_message(3).TrimEnd()
            TextBoxmessage4.Text = DM600_config.display_message(4).TrimEnd()
            TextBoxmessage5.Text = DM600_config.display_message(5).TrimEnd()
            TextBoxmessage6.Text = DM600_config.display_message(6).TrimEnd()


            CheckBoxAlert0.Checked = DM600_config.display_alert(0)
            CheckBoxAlert1.Checked = DM600_config.display_alert(1)
            CheckBoxAlert2.Checked = DM600_config.display_alert(2)
            CheckBoxAlert3.Checked = DM600_config.display_alert(3)
            CheckBoxAlert4.Checked = DM600_config.display_alert(4)
            CheckBoxAlert5.Checked = DM600_config.display_alert(5)
            CheckBoxAlert6.Checked = DM600_config.display_alert(6)
            CheckBoxAlert7.Checked = DM600_config.display_alert(7)

            ' Each stored byte is used directly as a list position, so it must lie within the
            ' combo's item count.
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
    ''' Same message copy as in Draw_X_Y_Grid1 but without TrimEnd, so the boxes keep the space
    ''' padding.
    ''' </summary>
    Public Sub Draw_X_Y_Grid_Sections()
        If Not loading Then
            TextBoxmessage0.Text = DM600_config.display_message(0)
            TextBoxmessage1.Text = DM600_config.display_message(1)
            TextBoxmessage2.Text = DM600_config.display_message(2)
            TextBoxmessage3.Text = DM600_config.display_message(3)
            TextBoxmessage4.Text = DM600_config.display_message(4)
            TextBoxmessage5.Text = DM600_config.display_message(5)
            TextBoxmessage6.Text = DM600_config.display_message(6)
        End If
    End Sub


    ''' <summary>
    ''' Returns one Boolean column with eight rows; num runs 1 to 8 and row num holds
    ''' display_temperature_on(num - 1), so rows map to indices 0 to 7.
    ''' </summary>
    Public Function temperature_selection() As DataTable
        Dim dtTable1 As DataTable
        Dim num As Byte
        dtTable1 = New DataTable
        dtTable1.Columns.Add("temperature_select", Type.GetType("System.Boolean"))
        For num = 1 To 8
            dtTable1.Rows.Add(New Object() {DM600_config.display_temperature_on(num - 1)})
        Next
        Return dtTable1
    End Function

    ''' <summary>
    ''' Same eight-row layout as temperature_selection, taken from display_alert.
    ''' </summary>
    Public Function alert_selection() As DataTable
        Dim dtTable1 As DataTable
        Dim num As Byte
        dtTable1 = New DataTable
        dtTable1.Columns.Add("alert_select", Type.GetType("System.Boolean"))
        For num = 1 To 8
            dtTable1.Rows.Add(New Object() {DM600_config.display_alert(num - 1)})
        Next
        Return dtTable1
    End Function

    ''' <summary>
    ''' One Byte column with eight rows from display_messageA_on(0) to (7); each stored value must
    ''' fit a Byte.
    ''' </summary>
    Public Function message_selection_A() As DataTable
        Dim dtTable1 As DataTable
        Dim num As Byte
        dtTable1 = New DataTable
        dtTable1.Columns.Add("Message", Type.GetType("System.Byte"))
        For num = 1 To 8
            dtTable1.Rows.Add(New Object() {DM600_config.display_messageA_on(num - 1)})
        Next
        Return dtTable1
    End Function

    ''' <summary>
    ''' Same as message_selection_A, but read from display_messageB_on.
    ''' </summary>
    Public Function message_selection_B() As DataTable
        Dim dtTable1 As DataTable
        Dim num As Byte
        dtTable1 = New DataTable
        dtTable1.Columns.Add("Message", Type.GetType("System.Byte"))
        For num = 1 To 8
            dtTable1.Rows.Add(New Object() {DM600_config.display_messageB_on(num - 1)})
        Next
        Return dtTable1
    End Function

    ''' <summary>
    ''' Shows ToolStripWarning on any text change, except while loading is set, so filling the field
    ''' during a load does not show it.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not loading Then
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Timer1 is stopped for the length of the sync and is re-enabled on both the success and the
    ''' failure path.
    ''' </summary>
    Private Sub SyncClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncClock.Click
        Dim error_status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The escaped slash gives a literal "/" whatever the culture's date separator is: day 5,
        ' month 3 gives "05/03" and then a two-digit year; HH gives a 24-hour time.
        ecodin_date = DateTime.Now.ToString("dd\/MM\/yy")
        ecodin_time = DateTime.Now.ToString("HH:mm:ss")
        ' Weekday with its default Sunday start returns 1 to 7, so subtracting 1 gives 0 for
        ' Sunday up to 6 for Saturday.
        ecodin_Day = Weekday(Date.Now) - 1
        ' The three ecodin fields are filled just before this call, so they hold the moment the
        ' command is sent.
        error_status = Command_SYNC_DM600_RTC(dserial, 1)
        ' The success branch is empty and falls through to the same timer and cursor restore
        ' below; only a failure shows the message and exits early.
        If (error_status = FT_ERRORS.FT_OK) Then
        Else
            MsgBox("sync clock did not work")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

End Class
