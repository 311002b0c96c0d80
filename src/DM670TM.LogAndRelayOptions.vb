' Handles the log and relay option pages of the DM670TM form. It exports the logged readings held
' in the shared log arrays to a semicolon-separated CSV file, clears the device log over the
' serial link, and copies option controls into slots of DM600_config. Most handlers first check
' the shared loading flag, so that filling the controls from a loaded configuration does not count
' as a user edit. They then set ToolStripWarning visible to flag unsaved changes, and a few send
' their value to the device at once through dserial. The relay combo boxes drive a set of diagram
' images, and the key pictures depend on the choices of both relays.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Math
Imports System.Runtime.InteropServices
Imports SysaRex.Globals
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.DataVisualization.Charting.DataPoint
Imports System.Windows.Forms.DataVisualization.Charting.Series
Imports System.Windows.Forms.DataVisualization.Charting.StripLine
Imports SysaRex.smart_display_comms
Imports System.Management

Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the log to CSV after asking the user first. The header comes from
    ''' smart_display_tag_manifest and the rows from the per-log arrays (log_PV, log_hours,
    ''' log_alarm_flag and the others), indexed from 0 to no_logs - 1.
    ''' </summary>
    Private Sub write_text()
        Dim specialfolder As New specialfolder
        Dim message As String

        message = "Save log Data to file?"
        ' Any answer but Yes restores the default cursor and leaves without touching the disk.
        If MsgBox(message, vbYesNo + vbQuestion) = vbYes Then

        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim Path As String = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP) 'gets the desktop path
        Dim year, Month, min_string, hour_string, sec_string, day_string As String
        Dim log_filename
        Me.Cursor = Cursors.WaitCursor

        ' The default folder sits on the desktop, named from Customise.DM670_MODEL and
        ' Customise.Supplier_Name, with a fixed Diagnostics Log subfolder below it.
        ' CreateDirectory also builds any missing parent levels.
        Dim destination_folder_path As String = System.IO.Path.Combine(Path, Customise.DM670_MODEL & " " & Customise.Supplier_Name & "\Diagnostics Log (.csv format)")
        '*  Check folder exists, if not then create it
        If Not System.IO.Directory.Exists(destination_folder_path) Then
            System.IO.Directory.CreateDirectory(destination_folder_path) 'make work directory if it does not exist
        Else
            '* if it exists do nothing.
        End If
        ' The suggested file name is the literal " Log1.csv", leading space included.
        Dim destinationfilepath As String = System.IO.Path.Combine(destination_folder_path, " Log1.csv") 'give the destination a filename
        If File.Exists(destinationfilepath) Then
            'delete log file
            message = "Log file already exists, do you wish to start a new log file?"
            Dim Answer_log As MsgBoxResult = MsgBox(message, vbYesNo + vbQuestion)
            If Answer_log = vbYes Then
                ' Keeps retrying the delete until it succeeds. Each IOException (file held open
                ' elsewhere) shows a prompt, and DoEvents lets the UI process messages before the
                ' next attempt, so the loop ends only once the file can be removed.
                Do
                    Try
                        File.Delete(destinationfilepath)
                        Exit Do
                    Catch err As IO.IOException
                        MessageBox.Show("File is open within another application, please close before continuing")
                    End Try

                    Application.DoEvents()
                Loop

            End If
        Else
            'do nothing 
        End If

        ' The dialog is preloaded with the suggested path, but the user may still pick any other
        ' file; the delete above only ever applied to the suggested one.
        Welcome.SaveFileDialog.Title = "Save File"
        ' Both filter entries are the same CSV filter, so FilterIndex 2 selects a CSV filter
        ' either way.
        Welcome.SaveFileDialog.Filter = "All files (*.csv)|*.csv|All files (*.csv)|*.csv"
        Welcome.SaveFileDialog.FileName = destinationfilepath
        Welcome.SaveFileDialog.FilterIndex = 2
        Welcome.SaveFileDialog.RestoreDirectory = True 'this will enable the default path to save to
        Welcome.SaveFileDialog.InitialDirectory = destination_folder_path

        If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The chosen path is stored in both my_filename and config_apppath, fields shared with
            ' the rest of the form.
            my_filename = Welcome.SaveFileDialog.FileName 'sets the filename
            config_apppath = Welcome.SaveFileDialog.FileName
        Else
            MessageBox.Show("File save abandoned")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' chart_log_No counts the rows written and supplies the 1-based Log No column.
        chart_log_No = 0
        ' The file is opened in append mode. If the chosen file still exists (for example when the
        ' user declined a new log), the header and rows are added after its current content.
        Dim sw As New IO.StreamWriter(my_filename, True)
        Try

            'write to file
            If smart_display_tag_manifest.log_time_now.hours <= 9 Then
                hour_string = "0" & smart_display_tag_manifest.log_time_now.hours
            Else
                hour_string = smart_display_tag_manifest.log_time_now.hours
            End If
            If smart_display_tag_manifest.log_time_now.minutes <= 9 Then
                min_string = "0" & smart_display_tag_manifest.log_time_now.minutes
            Else
                min_string = smart_display_tag_manifest.log_time_now.minutes
            End If

            If smart_display_tag_manifest.log_time_now.seconds <= 9 Then
                sec_string = "0" & smart_display_tag_manifest.log_time_now.seconds
            Else
                sec_string = smart_display_tag_manifest.log_time_now.seconds
            End If
            If smart_display_tag_manifest.log_time_now.day <= 9 Then
                day_string = "0" & smart_display_tag_manifest.log_time_now.day
            Else
                day_string = smart_display_tag_manifest.log_time_now.day
            End If
            If smart_display_tag_manifest.log_time_now.month <= 9 Then
                Month = "0" & smart_display_tag_manifest.log_time_now.month
            Else
                Month = smart_display_tag_manifest.log_time_now.month
            End If
            If smart_display_tag_manifest.log_time_now.year <= 9 Then
                year = "0" & smart_display_tag_manifest.log_time_now.year
            Else
                year = smart_display_tag_manifest.log_time_now.year
            End If


            'write the header for the file
            sw.WriteLine("ID ;" & smart_display_tag_manifest.ID & ";;;")
            ' Header rows use ; as the separator with trailing empty cells. The read time and date
            ' come from log_time_now in the manifest, not from the PC clock.
            sw.WriteLine("Tag Number ;" & smart_display_tag_manifest.Tag_No & ";;;")
            sw.WriteLine("Contact ;" & smart_display_tag_manifest.web_address & ";;")
            sw.WriteLine("Read Time ;" & hour_string & ":" & min_string & ":" & sec_string & ";;;")
            sw.WriteLine("Read Date ;" & day_string & "/" & Month & "/" & year & ";;;")
            sw.WriteLine("Log Rate ;" & smart_display_tag_manifest.Log_Rate & " Seconds ;;;")
            ' Column header row; each data row below writes the same seven fields in this order.
            sw.WriteLine("Log No ;Date ;Time ;°C ;(°F );RLY A ;RLY B ")
            sw.WriteLine("")
            Dim bit_relay_A_state, bit_relay_B_state As String
            Dim temp_log_date, temp_log_PV, temp_log_time As String
            ' Writes one row per stored log; when no_logs is 0, only the header is written.
            For i = 0 To smart_display_tag_manifest.no_logs - 1
                ' log_alarm_flag packs both relay states: bit value 1 is relay A and bit value 2
                ' is relay B. For example, a flag of 3 gives On/On and a flag of 2 gives Off/On.
                If (log_alarm_flag(i) And 1) Then
                    bit_relay_A_state = "On"
                Else
                    bit_relay_A_state = "Off"
                End If
                If (log_alarm_flag(i) And 2) Then
                    bit_relay_B_state = "On"
                Else
                    bit_relay_B_state = "Off"
                End If

                'now write actual temperature data
                temp_log_PV = ""
                temp_log_PV = log_PV(i)

                ' Per-row time and date use the same two-digit padding, while log_year(i) is
                ' written as stored with no padding.
                If log_hours(i) <= 9 Then
                    hour_string = "0" & log_hours(i)
                Else
                    hour_string = log_hours(i)
                End If
                If log_minutes(i) <= 9 Then
                    min_string = "0" & log_minutes(i)
                Else
                    min_string = log_minutes(i)
                End If
                If log_Seconds(i) <= 9 Then
                    sec_string = "0" & log_Seconds(i)
                Else
                    sec_string = log_Seconds(i)
                End If
                If log_day(i) <= 9 Then
                    day_string = "0" & log_day(i)
                Else
                    day_string = log_day(i)
                End If
                If log_month(i) <= 9 Then
                    Month = "0" & log_month(i)
                Else
                    Month = log_month(i)
                End If

                temp_log_time = ""
                temp_log_time = hour_string & ":" & min_string & ":" & sec_string
                temp_log_date = day_string & "/" & Month & "/" & log_year(i)

                ' The Fahrenheit column is computed here from the Celsius reading, e.g. 25 gives
                ' (77). Log No is chart_log_No + 1, so the first row is numbered 1.
                sw.WriteLine(chart_log_No + 1 & ";" & temp_log_date & ";" & temp_log_time & ";" & log_PV(i) & ";" & "(" & log_PV(i) * 1.8 + 32 & ");" & bit_relay_A_state & ";" & bit_relay_B_state) 'write log data  

                chart_log_No = chart_log_No + 1

            Next


            sw.Close()

        Finally
            ' Disposes the writer on every exit from the Try, including when a write throws.
            If Not sw Is Nothing Then sw.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sends the clear-log command over dserial and reports failure with a message box. Timer1 is
    ''' stopped while the command runs and restarted on both the success and the error path, and the
    ''' cursor returns to default on each.
    ''' </summary>
    Private Sub ClearLogData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLogData.Click
        Dim i As Integer
        Dim ftStatus As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Any status other than FT_OK jumps to error_handler.
        ftStatus = Command_CLR_DM600_log(dserial, 0)

        If (ftStatus <> FT_ERRORS.FT_OK) Then
            GoTo error_handler
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
error_handler:
        MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Maps the combo's position to a number stored in DM600_config.int(13). Positions 0 to 8 give
    ''' 10, 20, 30, 60, 120, 300, 600, 1800 and 3600, and any other position, including -1 when
    ''' nothing is selected, gives 7200. For example, choosing index 3 stores 60. The handler is
    ''' skipped while loading, so populating the combo does not mark the config as changed.
    ''' </summary>
    Private Sub cboAvgLogUpdateRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAvgLogUpdateRate.SelectedIndexChanged

        If loading = False Then
            ToolStripWarning.Visible = True

            If cboAvgLogUpdateRate.SelectedIndex = 0 Then
                DM600_config.int(13) = 10
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 1 Then
                DM600_config.int(13) = 20
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 2 Then
                DM600_config.int(13) = 30
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 3 Then
                DM600_config.int(13) = 60
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 4 Then
                DM600_config.int(13) = 120
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 5 Then
                DM600_config.int(13) = 300
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 6 Then
                DM600_config.int(13) = 600
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 7 Then
                DM600_config.int(13) = 1800
            ElseIf cboAvgLogUpdateRate.SelectedIndex = 8 Then
                DM600_config.int(13) = 3600
            Else
                DM600_config.int(13) = 7200
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the spinner's value into DM600_config.int(12). It is only stored and flagged as
    ''' unsaved here, not sent to the device.
    ''' </summary>
    Private Sub NoAvgReadings_ValueChanged( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoAvgReadings.ValueChanged

        If loading = False Then
            ToolStripWarning.Visible = True
            DM600_config.int(12) = NoAvgReadings.Value

        End If
    End Sub

    ''' <summary>
    ''' Derives seven evenly spaced display points from the input range limits in
    ''' config_input_float(2) (low) and config_input_float(3) (high), plus display limits 10 beyond
    ''' each end. Example: low 0 and high 60 give a range of 60 and steps of 10, so
    ''' display_message_float becomes 0, 10, 20, 30, 40, 50, 60, with display_min -10 and
    ''' display_max 70.
    ''' </summary>
    Private Sub scale_ranges()
        Dim range As Decimal

        range = DM600_config.config_input_float(3) - DM600_config.config_input_float(2)
        display_min = DM600_config.config_input_float(2) - 10 'set limits values for display
        display_max = DM600_config.config_input_float(3) + 10
        DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
        ' Each point adds range / 6 to the previous one, so six steps span the range. The last
        ' point is set directly to the high limit rather than accumulated.
        DM600_config.display_message_float(1) = DM600_config.config_input_float(2) + range / 6
        DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + range / 6
        DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + range / 6
        DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + range / 6
        DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + range / 6
        DM600_config.display_message_float(6) = DM600_config.config_input_float(3)
        ' The editor is refreshed with the new points first, then SortRangedValues(1) runs on
        ' them.
        Call write_DM600_config_to_editor()
        Call SortRangedValues(1)
    End Sub


    ''' <summary>
    ''' Stores the checkbox state as 1 or 0 in DM600_config.int(15) and flags the change as unsaved.
    ''' </summary>
    Private Sub TripAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TripAlert.CheckedChanged
        If loading = False Then

            If TripAlert.Checked Then
                DM600_config.int(15) = 1
            Else
                DM600_config.int(15) = 0

            End If
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same 1/0 pattern as TripAlert, writing DM600_config.int(9).
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then

            If AlertMessageCheckBox.Checked Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0

            End If
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Unlike most handlers here, it does not check loading, so it also runs when the combo is
    ''' filled. Index 0 hides relay A's settings panel and any other index shows it. Both diagram
    ''' routines are called because the shared key picture depends on the choice of both relays.
    ''' </summary>
    Private Sub cboRelay_A_Action_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelay_A_Action.SelectedIndexChanged
        If (cboRelay_A_Action.SelectedIndex = 0) Then
            PanelrelayA.Visible = False
        Else
            PanelrelayA.Visible = True
        End If
        Call check_range_config()
        ToolStripWarning.Visible = True
        Call changediagramsrlya()
        Call changediagramsrlyb()

    End Sub

    ''' <summary>
    ''' Shows the key, then picks relay A's diagram from its action index. Index 0 hides relay A's
    ''' diagram, and hides the shared key too only when relay B is also at 0. Indexes 1 to 6 are the
    ''' plain high, low and band actions, and 7 to 12 their latched counterparts. Indexes outside 0
    ''' to 12 leave the current image unchanged.
    ''' </summary>
    Private Sub changediagramsrlya()
        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.rly_dia_key

        If cboRelay_A_Action.SelectedIndex = 0 Then

            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing

            If cboRelay_B_Action.SelectedIndex = 0 Then
                LabelRlyKeyDia.Visible = False
                PictureBoxRlyKeyDia.Image = Nothing
            End If
        ElseIf cboRelay_A_Action.SelectedIndex = 1 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_alarm

        ElseIf cboRelay_A_Action.SelectedIndex = 2 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_control
        ElseIf cboRelay_A_Action.SelectedIndex = 3 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_alarm
        ElseIf cboRelay_A_Action.SelectedIndex = 4 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_control
        ElseIf cboRelay_A_Action.SelectedIndex = 5 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_inside
        ElseIf cboRelay_A_Action.SelectedIndex = 6 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_outside
        ElseIf cboRelay_A_Action.SelectedIndex = 7 Then    'latched - switched on
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_high_alarm
        ElseIf cboRelay_A_Action.SelectedIndex = 8 Then  ' latched - switched on
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_high_control
        ElseIf cboRelay_A_Action.SelectedIndex = 9 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_low_alarm
        ElseIf cboRelay_A_Action.SelectedIndex = 10 Then   'latched - switched on
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_low_control
        ElseIf cboRelay_A_Action.SelectedIndex = 11 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_band_inside
        ElseIf cboRelay_A_Action.SelectedIndex = 12 Then    'latched - switched on
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_latched_band_outside
        End If

        ' The latched key is recalculated last because it depends on both relays' indexes.
        Call changedigramlatchekey()

    End Sub

    ''' <summary>
    ''' Shows the latched-action key when either relay is at an index from 7 to 12 and clears it
    ''' otherwise. For example, relay A at 2 and relay B at 9 shows it.
    ''' </summary>
    Private Sub changedigramlatchekey()
        If (cboRelay_A_Action.SelectedIndex = 7 Or cboRelay_A_Action.SelectedIndex = 8 Or cboRelay_A_Action.SelectedIndex = 9 Or _
            cboRelay_A_Action.SelectedIndex = 10 Or cboRelay_A_Action.SelectedIndex = 11 Or cboRelay_A_Action.SelectedIndex = 12 _
            Or cboRelay_B_Action.SelectedIndex = 7 Or cboRelay_B_Action.SelectedIndex = 8 Or cboRelay_B_Action.SelectedIndex = 9 Or _
            cboRelay_B_Action.SelectedIndex = 10 Or cboRelay_B_Action.SelectedIndex = 11 Or cboRelay_B_Action.SelectedIndex = 12) Then
            PictureBoxRlyKeyDiaLatched.Image = My.Resources.rly_dia_lat_key
        Else
            PictureBoxRlyKeyDiaLatched.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Mirror of changediagramsrlya for relay B, with one extra case. Index 13 is handled like 0:
    ''' it hides relay B's diagram and, if relay A is at 0, also the shared key.
    ''' </summary>
    Private Sub changediagramsrlyb()
        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.rly_dia_key

        If cboRelay_B_Action.SelectedIndex = 0 Then

            LabelRly2Dia.Visible = False
            PictureBoxRly2Dia.Image = Nothing

            If cboRelay_A_Action.SelectedIndex = 0 Then
                LabelRlyKeyDia.Visible = False
                PictureBoxRlyKeyDia.Image = Nothing
            End If
        ElseIf cboRelay_B_Action.SelectedIndex = 1 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_high_alarm

        ElseIf cboRelay_B_Action.SelectedIndex = 2 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_high_control
        ElseIf cboRelay_B_Action.SelectedIndex = 3 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_low_alarm
        ElseIf cboRelay_B_Action.SelectedIndex = 4 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_low_control
        ElseIf cboRelay_B_Action.SelectedIndex = 5 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_band_inside
        ElseIf cboRelay_B_Action.SelectedIndex = 6 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_band_outside
        ElseIf cboRelay_B_Action.SelectedIndex = 7 Then    'latched - switched on
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_high_alarm
        ElseIf cboRelay_B_Action.SelectedIndex = 8 Then  ' latched - switched on
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_high_control
        ElseIf cboRelay_B_Action.SelectedIndex = 9 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_low_alarm
        ElseIf cboRelay_B_Action.SelectedIndex = 10 Then   'latched - switched on
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_low_control
        ElseIf cboRelay_B_Action.SelectedIndex = 11 Then
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_band_inside
        ElseIf cboRelay_B_Action.SelectedIndex = 12 Then    'latched - switched on
            LabelRly2Dia.Visible = True
            PictureBoxRly2Dia.Image = My.Resources.rly_dia_latched_band_outside
        ElseIf cboRelay_B_Action.SelectedIndex = 13 Then
            LabelRly2Dia.Visible = False
            PictureBoxRly2Dia.Image = Nothing

            If cboRelay_A_Action.SelectedIndex = 0 Then
                LabelRlyKeyDia.Visible = False
                PictureBoxRlyKeyDia.Image = Nothing
            End If
        End If
        Call changedigramlatchekey()
    End Sub

    ''' <summary>
    ''' Keeps the Celsius and Fahrenheit spinners in step, e.g. 20 °C sets the Fahrenheit spinner to
    ''' 68. The Celsius value is then stored in DM600_config.floats(15) and written to the device
    ''' straight away through Command_WRITE_DM6x0PM_FLOAT.
    ''' </summary>
    Private Sub presetSensorC_ValueChanged( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presetSensorC.ValueChanged

        If loading = False Then
            ' Raising loading while setting the other spinner makes its ValueChanged handler
            ' return at once, instead of converting back and firing this handler again.
            loading = True
            PresetSensorF.Value = presetSensorC.Value * 1.8 + 32
            loading = False
            DM600_config.floats(15) = presetSensorC.Value 'this is where it sets the value in the array upon changing the value in the editor

            Me.Cursor = Cursors.WaitCursor
            Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 53544, presetSensorC.Value) 'write value immediately
            Me.Cursor = Cursors.Default

        End If
    End Sub


    ''' <summary>
    ''' Reverse conversion using 0.55556 as an approximation of 5/9, e.g. 68 °F computes (68 - 32) ×
    ''' 0.55556 = 20.00016 °C. As in the Celsius handler, the Celsius value is what gets stored and
    ''' sent. This one also shows the unsaved-change warning.
    ''' </summary>
    Private Sub PresetSensorF_ValueChanged( _
 ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetSensorF.ValueChanged

        If loading = False Then
            loading = True
            presetSensorC.Value = (PresetSensorF.Value - 32) * 0.55556
            loading = False
            DM600_config.floats(15) = presetSensorC.Value 'this is where it sets the value in the array upon changing the value in the editor
            Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 53544, presetSensorC.Value) 'write value immediately
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checked stores 1 in DM600_config.int(1) and swaps the sensor configuration panel for the
    ''' preset panel; unchecked stores 0 and swaps back. The new value is sent to the device
    ''' immediately, not only at the next save.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If loading = False Then
            If PresetInput.Checked Then
                DM600_config.int(1) = 1
                PanelSensorConfig.Visible = False
                PanelPreset.Visible = True
            Else
                DM600_config.int(1) = 0
                PanelSensorConfig.Visible = True
                PanelPreset.Visible = False
            End If
            Me.ToolStripWarning.Visible = True
            Me.Cursor = Cursors.WaitCursor
            Command_WRITE_DM6x0PM_INT(dserial, 0, 53550, DM600_config.int(1)) 'write value immediately
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' The three display-button radio handlers each write a fixed code to DM600_config.int(5):
    ''' MaxMin writes 1, MaxMinAvgDate writes 0 and max_buttons_off writes 2. None of them reads its
    ''' own Checked state; each writes its code whenever its CheckedChanged event fires.
    ''' </summary>
    Private Sub MaxMin_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxMin.CheckedChanged
        If loading = False Then
            DM600_config.int(5) = 1
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub MaxMinAvgDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxMinAvgDate.CheckedChanged

        If loading = False Then
            DM600_config.int(5) = 0
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub max_buttons_off_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles max_buttons_off.CheckedChanged

        If loading = False Then
            DM600_config.int(5) = 2
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same scheme for DM600_config.int(14): Relay_button writes 1, Relay_on_timestamp writes 0 and
    ''' Relay_button_off writes 2, each whenever its CheckedChanged event fires.
    ''' </summary>
    Private Sub Relay_button_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relay_button.CheckedChanged

        If loading = False Then
            DM600_config.int(14) = 1
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Relay_on_timestamp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relay_on_timestamp.CheckedChanged

        If loading = False Then
            DM600_config.int(14) = 0
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Relay_button_off_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relay_button_off.CheckedChanged

        If loading = False Then
            DM600_config.int(14) = 2
            ToolStripWarning.Visible = True
        End If
    End Sub


    Private Sub Sensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sensor.Click


    End Sub
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick



    End Sub


    ''' <summary>
    ''' Shows one generic prompt whatever error e carries.
    ''' </summary>
    Private Sub DataGridRange_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        MessageBox.Show("Please ensure you have entered a valid value")
    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    ''' <summary>
    ''' The four range spinners share SortRangedValues, each passing its own number from 1 to 4.
    ''' They are skipped during loading, so filling the spinners does not trigger a sort.
    ''' </summary>
    Private Sub NumericUpDownRange1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange1.ValueChanged

        If loading = False Then
            Call SortRangedValues(1)
        End If
    End Sub

    Private Sub NumericUpDownRange2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange2.ValueChanged
        If loading = False Then
            Call SortRangedValues(2)
        End If
    End Sub

    Private Sub NumericUpDownRange3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange3.ValueChanged
        If loading = False Then
            Call SortRangedValues(3)
        End If
    End Sub

    Private Sub NumericUpDownRange4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange4.ValueChanged
        If loading = False Then
            Call SortRangedValues(4)
        End If
    End Sub
End Class
