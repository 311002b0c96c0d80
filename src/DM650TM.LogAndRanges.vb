' Exports the device's recorded readings to a semicolon-separated CSV file and handles the
' configuration controls of the DM650TM form: the battery and relay alert flags, the preset input
' mode, the preset sensor temperature, the advanced-mode flag and the seven display range
' breakpoints. Configuration lives in the shared DM600_config arrays (int, floats,
' display_message_float). The shared loading flag makes the change handlers return early while
' controls are being filled from code. Some handlers write to the device at once through dserial,
' while others only set ToolStripWarning visible. For the ranges, scale_ranges computes the seven
' breakpoints from the input span, refreshes the editor, then calls SortRangedValues(1), which
' orders the range controls and copies their Celsius values back into display_message_float.
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, builds a folder path on the desktop and offers a default file through
    ''' the shared Welcome.SaveFileDialog, then writes a header block and one row per log entry.
    ''' Declining the first prompt or cancelling the dialog restores the cursor and returns without
    ''' writing anything.
    ''' </summary>
    Private Sub write_text()
        Dim new_folder As specialfolder = New specialfolder
        Dim Question As String = "Save log Data to file?"
        Dim read_hours, read_minutes, read_seconds, read_day, read_month, read_year As String
        If MsgBox(Question, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Dim DesktopFolder As String
            Dim FolderName As String
            Dim LogFile As String
            DesktopFolder = new_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            Me.Cursor = Cursors.WaitCursor
            ' The second argument contains a backslash, so Path.Combine yields two nested levels
            ' ("<model> <supplier>" then "Diagnostics Log (.csv format)"). CreateDirectory creates
            ' every missing level in one call.
            FolderName = System.IO.Path.Combine(DesktopFolder, DM650_MODEL + " " + Supplier_Name + "\Diagnostics Log (.csv format)")

            If Not System.IO.Directory.Exists(FolderName) Then

                System.IO.Directory.CreateDirectory(FolderName)
            Else

            End If

            ' As written, the default file name begins with a space.
            LogFile = System.IO.Path.Combine(FolderName, " Log1.csv")

            ' If the user declines to start a new file, the existing file is kept, and because the
            ' writer below opens in append mode the new export is added after its current
            ' contents.
            If System.IO.File.Exists(LogFile) Then
                Question = "Log file already exists, do you wish to start a new log file?"
                If MsgBox(Question, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ' Retries the delete until it succeeds. An IOException, such as the file being
                    ' locked by another application, shows a modal message so the user can close
                    ' it first, and DoEvents keeps the form responsive between attempts. Other
                    ' exception types are not caught here.
                    Do
                        Try
                            System.IO.File.Delete(LogFile)
                            Exit Do
                        Catch ex As System.IO.IOException
                            MessageBox.Show("File is open within another application, please close before continuing")
                        End Try
                        Application.DoEvents()
                    Loop
                End If
            Else
            End If

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.csv)|*.csv|All files (*.csv)|*.csv"

            ' Presetting FileName to the full path makes the dialog open with the suggested file
            ' already filled in.
            Welcome.SaveFileDialog.FileName = LogFile

            ' FilterIndex is 1-based, so 2 selects the second entry of the filter string.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = FolderName

            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen path is stored in both fields. The writer below opens my_filename.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Reset so that the row numbers written in the export start at 1.
        chart_log_No = 0

        ' Opened with append = True: a new file is created if needed, otherwise the header and
        ' rows are added after the existing content.
        Using outputFile As New System.IO.StreamWriter(my_filename, True)

            ' Each header time and date field is padded to two digits when it is 9 or less, for
            ' example hour 7 becomes "07" and 14 stays "14". The year gets the same treatment, so
            ' only a year value of 0–9 gains a leading zero.
            If smart_display_tag_manifest.log_time_now.hours <= 9 Then
                read_hours = "0" & CStr(smart_display_tag_manifest.log_time_now.hours)
            Else
                read_hours = CStr(smart_display_tag_manifest.log_time_now.hours)
            End If

            If smart_display_tag_manifest.log_time_now.minutes <= 9 Then
                read_minutes = "0" & CStr(smart_display_tag_manifest.log_time_now.minutes)
            Else
                read_minutes = CStr(smart_display_tag_manifest.log_time_now.minutes)
            End If

            If smart_display_tag_manifest.log_time_now.seconds <= 9 Then
                read_seconds = "0" & CStr(smart_display_tag_manifest.log_time_now.seconds)
            Else
                read_seconds = CStr(smart_display_tag_manifest.log_time_now.seconds)
            End If


            If smart_display_tag_manifest.log_time_now.day <= 9 Then
                read_day = "0" & CStr(smart_display_tag_manifest.log_time_now.day)
            Else
                read_day = CStr(smart_display_tag_manifest.log_time_now.day)
            End If

            If smart_display_tag_manifest.log_time_now.month <= 9 Then
                read_month = "0" & CStr(smart_display_tag_manifest.log_time_now.month)
            Else
                read_month = CStr(smart_display_tag_manifest.log_time_now.month)
            End If

            If smart_display_tag_manifest.log_time_now.year <= 9 Then
                read_year = "0" & CStr(smart_display_tag_manifest.log_time_now.year)
            Else
                read_year = CStr(smart_display_tag_manifest.log_time_now.year)
            End If

            ' Header lines are "label ;value" followed by extra semicolons, so in a
            ' semicolon-delimited viewer the label and value fill the first two columns.
            outputFile.WriteLine("ID ;" & smart_display_tag_manifest.ID & ";;;")
            outputFile.WriteLine("Tag Number ;" & smart_display_tag_manifest.Tag_No & ";;;")
            outputFile.WriteLine("Contact ;" & smart_display_tag_manifest.web_address & ";;")
            outputFile.WriteLine("Read Time ;" & read_hours & ":" & read_minutes & ":" & read_seconds & ";;;")
            outputFile.WriteLine("Read Date ;" & read_day & "/" & read_month & "/" & read_year & ";;;")
            outputFile.WriteLine("Log Rate ;" & CStr(smart_display_tag_manifest.Log_Rate) & " Seconds ;;;")
            ' Column titles for the data rows: row number, date, time, Celsius value, Fahrenheit
            ' in parentheses, relay A state and relay B state.
            outputFile.WriteLine("Log No ;Date ;Time ;°C ;(°F );RLY A ;RLY B ")
            outputFile.WriteLine("")


            Dim ALM_A_Text, ALM_B_text As String

            ' Walks the parallel arrays (log_PV, log_hours, log_minutes, log_Seconds, log_day,
            ' log_month, log_year, log_alarm_flag) by the same index, so each must hold at least
            ' no_logs entries. A no_logs of 0 writes only the header.
            For i As Integer = 0 To smart_display_tag_manifest.no_logs - 1
                ' Bit 0 of the alarm flag gives relay A and bit 1 gives relay B, using VB's
                ' nonzero-is-True conversion. For example, flag 3 gives On/On, flag 2 gives Off/On
                ' and flag 0 gives Off/Off.
                If (log_alarm_flag(i) And 1) Then
                    ALM_A_Text = "On"
                Else
                    ALM_A_Text = "Off"
                End If
                If (log_alarm_flag(i) And 2) Then
                    ALM_B_text = "On"
                Else
                    ALM_B_text = "Off"
                End If

                Dim log As String = ""
                Dim time_text As String = ""
                Dim date_text As String = ""
                log = CStr(log_PV(i))

                If log_hours(i) <= 9 Then
                    read_hours = "0" & CStr(log_hours(i))
                Else
                    read_hours = CStr(log_hours(i))
                End If

                If log_minutes(i) <= 9 Then
                    read_minutes = "0" & CStr(log_minutes(i))
                Else
                    read_minutes = CStr(log_minutes(i))
                End If

                If log_Seconds(i) <= 9 Then
                    read_seconds = "0" & CStr(log_Seconds(i))
                Else
                    read_seconds = CStr(log_Seconds(i))
                End If

                If log_day(i) <= 9 Then
                    read_day = "0" & CStr(log_day(i))
                Else
                    read_day = CStr(log_day(i))
                End If

                If log_month(i) <= 9 Then
                    read_month = "0" & CStr(log_month(i))
                Else
                    read_month = CStr(log_month(i))
                End If

                time_text = read_hours & ":" & read_minutes & ":" & read_seconds
                ' Unlike the other fields, the row year is written exactly as stored, with no
                ' padding.
                date_text = read_day & "/" & read_month & "/" & log_year(i)


                ' Because & binds looser than +, chart_log_No + 1 is summed before concatenation,
                ' giving row numbers 1, 2, 3 and so on. Fahrenheit is C × 1.8 + 32, for example 25
                ' gives 77 and -40 gives -40.
                outputFile.WriteLine(chart_log_No + 1 & ";" & date_text & ";" & time_text & ";" & log_PV(i) & ";(" & (log_PV(i) * 1.8) + 32 & ");" & ALM_A_Text & ";" & ALM_B_text)
                chart_log_No = chart_log_No + 1

            Next
            outputFile.Close()
        End Using
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Stops Timer1 and shows the wait cursor while the clear command runs. Both the normal path
    ''' and the error path re-enable the timer and restore the cursor.
    ''' </summary>
    Private Sub butClearLogData_Click(sender As System.Object, e As System.EventArgs) Handles butClearLogData.Click

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        Dim diag_errors As FT_ERRORS

        ' Any run-time error raised after this point, including from the clear command, jumps to
        ' got_error instead of propagating out of the handler.
        On Error GoTo got_error

        ' A non-FT_OK status is reported to the user but does not skip the cleanup that follows.
        diag_errors = Command_CLR_DM600_log(dserial, 0)
        If (diag_errors <> FT_ERRORS.FT_OK) Then
            MsgBox("Clear log did not work")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default


        Exit Sub

got_error:     'this catches any coms errors
        MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Splits the input span between config_input_float(2) (low) and config_input_float(3) (high)
    ''' into six equal steps to get seven breakpoints. For example, 0 and 60 give 0, 10, 20, 30, 40,
    ''' 50, 60, with display_min -10 and display_max 70.
    ''' </summary>
    Private Sub scale_ranges()

        Dim input_span As Decimal

        input_span = DM600_config.config_input_float(3) - DM600_config.config_input_float(2)

        display_min = DM600_config.config_input_float(2) - 10
        display_max = DM600_config.config_input_float(3) + 10

        DM600_config.display_message_float(0) = DM600_config.config_input_float(2)
        ' Points 1 to 5 each add span/6 to the previous point. Point 6 is taken straight from the
        ' high value, so the last breakpoint equals the maximum exactly, even when span/6 does not
        ' divide evenly in Decimal.
        DM600_config.display_message_float(1) = DM600_config.config_input_float(2) + (input_span / 6)
        DM600_config.display_message_float(2) = DM600_config.display_message_float(1) + (input_span / 6)
        DM600_config.display_message_float(3) = DM600_config.display_message_float(2) + (input_span / 6)
        DM600_config.display_message_float(4) = DM600_config.display_message_float(3) + (input_span / 6)
        DM600_config.display_message_float(5) = DM600_config.display_message_float(4) + (input_span / 6)
        DM600_config.display_message_float(6) = DM600_config.config_input_float(3)

        ' SortRangedValues then reads the range controls back and overwrites display_message_float
        ' from them, so the final array reflects what the editor refresh placed in those controls.
        write_DM650TM_config_to_editor()

        SortRangedValues(1)

    End Sub


    ''' <summary>
    ''' Stores the battery alert choice as 1 or 0 in int(14). Nothing is sent to the device here;
    ''' the warning strip only marks that the configuration has changed.
    ''' </summary>
    Private Sub BatteryAlert_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBatteryAlert.CheckedChanged

        If loading = True Then
            Exit Sub
        End If

        If chkBatteryAlert.Checked = True Then
            DM600_config.int(14) = 1
        Else
            DM600_config.int(14) = 0
        End If

        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Same pattern as the battery alert, stored in int(15).
    ''' </summary>
    Private Sub TripAlert_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRelayAlert.CheckedChanged

        If loading = True Then
            Exit Sub
        End If


        If chkRelayAlert.Checked = True Then
            DM600_config.int(15) = 1
        Else
            DM600_config.int(15) = 0
        End If

        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Stores the preset-input choice in int(10), shows either the preset panel or the sensor
    ''' panel, and immediately writes the new value to the device at address 53568.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPresetInput.CheckedChanged
        If loading = True Then
            Exit Sub
        End If


        If chkPresetInput.Checked = True Then
            DM600_config.int(10) = 1
            SensorPanel.Visible = False
            PanelPreset.Visible = True
        Else
            DM600_config.int(10) = 0
            SensorPanel.Visible = True
            PanelPreset.Visible = False
        End If

        ToolStripWarning.Visible = True

        Me.Cursor = Cursors.WaitCursor
        Command_WRITE_DM6x0PM_INT(dserial, 0, 53568, DM600_config.int(10))
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' While the Fahrenheit control is updated, loading is set True so that
    ''' PresetSensorF_ValueChanged returns early instead of converting back and re-triggering this
    ''' handler. For example, 20 °C sets the Fahrenheit control to 68.
    ''' </summary>
    Private Sub presetSensorC_ValueChanged(sender As System.Object, e As System.EventArgs) Handles updPresetSensorC.ValueChanged

        If loading = True Then
            Exit Sub
        End If

        loading = True
        updPresetSensorF.Value = (updPresetSensorC.Value * 1.8) + 32
        loading = False

        ' The Celsius value is what gets stored in floats(15) and written to address 53544.
        DM600_config.floats(15) = updPresetSensorC.Value
        Me.Cursor = Cursors.WaitCursor
        Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 53544, updPresetSensorC.Value)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Mirror of the Celsius handler. It converts with the factor 0.55556, so 68 °F gives 36 ×
    ''' 0.55556 = 20.00016, and it still stores and writes the Celsius control's value.
    ''' </summary>
    Private Sub PresetSensorF_ValueChanged(sender As System.Object, e As System.EventArgs) Handles updPresetSensorF.ValueChanged
        If loading = True Then
            Exit Sub
        End If

        loading = True
        updPresetSensorC.Value = (updPresetSensorF.Value - 32) * 0.55556
        loading = False
        DM600_config.floats(15) = updPresetSensorC.Value
        Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 53544, updPresetSensorC.Value)
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Shows a generic prompt when a DataGridView cannot accept an entered value. It has no Handles
    ''' clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub DataGridRange_DataError_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        MessageBox.Show("Please Enter a valid value")
    End Sub

    ''' <summary>
    ''' The setting is assigned before the wizard is constructed. Show is modeless, so this handler
    ''' returns while the wizard stays open.
    ''' </summary>
    Private Sub butConnectionDiagram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butConnectionDiagram.Click

        My.Settings.DM650TMConnectionDiagramSelection = True
        Dim NewConnectionDiagramForm As New DM650ConnectionWizard()
        NewConnectionDiagramForm.Show()

    End Sub

    ''' <summary>
    ''' Sorts range values in a numericupdown, ComboSelection=1 indicates the first item we need to highlight to the user
    ''' </summary>
    ''' <param name="ComboSelection">1 will highlight the first item in a numericupdown list</param>
    Public Sub SortRangedValues(ByVal ComboSelection As Integer)


        ' ComboSelection 1–7 picks which control's value to remember before sorting. Any other
        ' number leaves the remembered value at 0, and focus then goes to the first control that
        ' holds 0, if there is one.
        Dim Value1 As Decimal
        Dim Value2 As Decimal
        Dim Value3 As Decimal
        Dim Value4 As Decimal
        Dim Value5 As Decimal
        Dim Value6 As Decimal
        Dim Value7 As Decimal


        ' In Celsius mode the Celsius controls are sorted directly. Otherwise the Fahrenheit
        ' controls are sorted and the Celsius controls are recomputed from them.
        If rbDisplayUnitC.Checked = True Then
            Dim originalNumberC As Decimal = 0
            ' After the sort, focus goes to the first control, from the top, whose value equals
            ' the remembered one. For example, values 30, 10, 20 with selection 1 remember 30, and
            ' control 3 gets focus after sorting. With duplicate values, the uppermost match wins.
            If ComboSelection = 1 Then
                originalNumberC = NumericUpDownRange1.Value
            ElseIf ComboSelection = 2 Then
                originalNumberC = NumericUpDownRange2.Value
            ElseIf ComboSelection = 3 Then
                originalNumberC = NumericUpDownRange3.Value
            ElseIf ComboSelection = 4 Then
                originalNumberC = NumericUpDownRange4.Value
            ElseIf ComboSelection = 5 Then
                originalNumberC = NumericUpDownRange5.Value
            ElseIf ComboSelection = 6 Then
                originalNumberC = NumericUpDownRange6.Value
            ElseIf ComboSelection = 7 Then
                originalNumberC = NumericUpDownRange7.Value
            End If

            Value1 = NumericUpDownRange1.Value
            Value2 = NumericUpDownRange2.Value
            Value3 = NumericUpDownRange3.Value
            Value4 = NumericUpDownRange4.Value
            Value5 = NumericUpDownRange5.Value
            Value6 = NumericUpDownRange6.Value

            Value7 = NumericUpDownRange7.Value

            Dim ary1(6) As Decimal
            ary1(0) = Value1
            ary1(1) = Value2
            ary1(2) = Value3
            ary1(3) = Value4
            ary1(4) = Value5
            ary1(5) = Value6
            ary1(6) = Value7

            ' Arrays are reference types, so ary and ary1 are the same array, and Array.Sort
            ' reorders it in place, in ascending order.
            Dim ary() As Decimal = ary1

            ' For example, 50, 10, 40, 20, 30, 60, 0 becomes 0, 10, 20, 30, 40, 50, 60 across
            ' controls 1 to 7.
            Array.Sort(ary)
            ' Each Value assignment raises that control's ValueChanged event. A value outside a
            ' control's Minimum/Maximum raises ArgumentOutOfRangeException.
            NumericUpDownRange1.Value = ary(0)
            NumericUpDownRange2.Value = ary(1)
            NumericUpDownRange3.Value = ary(2)
            NumericUpDownRange4.Value = ary(3)
            NumericUpDownRange5.Value = ary(4)
            NumericUpDownRange6.Value = ary(5)
            NumericUpDownRange7.Value = ary(6)

            ' The label copies take their text from the implicit Decimal-to-String conversion of
            ' the sorted values.
            LabelCopyRange0.Text = NumericUpDownRange1.Value
            LabelCopyRange1.Text = NumericUpDownRange2.Value
            LabelCopyRange2.Text = NumericUpDownRange3.Value
            LabelCopyRange3.Text = NumericUpDownRange4.Value
            LabelCopyRange4.Text = NumericUpDownRange5.Value
            LabelCopyRange5.Text = NumericUpDownRange6.Value
            LabelCopyRange6.Text = NumericUpDownRange7.Value

            ' Ensure the proper display after sort operation executed
            ' The following section highlights the correct seleted numerical value in NumericUpDown
            If NumericUpDownRange1.Value = originalNumberC Then
                NumericUpDownRange1.Select()
            ElseIf NumericUpDownRange2.Value = originalNumberC Then
                NumericUpDownRange2.Select()
            ElseIf NumericUpDownRange3.Value = originalNumberC Then
                NumericUpDownRange3.Select()
            ElseIf NumericUpDownRange4.Value = originalNumberC Then
                NumericUpDownRange4.Select()
            ElseIf NumericUpDownRange5.Value = originalNumberC Then
                NumericUpDownRange5.Select()
            ElseIf NumericUpDownRange6.Value = originalNumberC Then
                NumericUpDownRange6.Select()
            ElseIf NumericUpDownRange7.Value = originalNumberC Then
                NumericUpDownRange7.Select()
            End If
        Else
            Dim originalNumberF As Decimal = 0

            If ComboSelection = 1 Then
                originalNumberF = NumericUpDownRange1_F.Value
            ElseIf ComboSelection = 2 Then
                originalNumberF = NumericUpDownRange2_F.Value
            ElseIf ComboSelection = 3 Then
                originalNumberF = NumericUpDownRange3_F.Value
            ElseIf ComboSelection = 4 Then
                originalNumberF = NumericUpDownRange4_F.Value
            ElseIf ComboSelection = 5 Then
                originalNumberF = NumericUpDownRange5_F.Value
            ElseIf ComboSelection = 6 Then
                originalNumberF = NumericUpDownRange6_F.Value
            ElseIf ComboSelection = 7 Then
                originalNumberF = NumericUpDownRange7_F.Value
            End If

            ' Fahrenheit branch: after sorting and restoring focus, each Celsius control is
            ' recomputed as (F − 32) × 5 / 9, for example 212 gives 100 and 32 gives 0, so the
            ' shared array below still receives Celsius values.
            Value1 = NumericUpDownRange1_F.Value
            Value2 = NumericUpDownRange2_F.Value
            Value3 = NumericUpDownRange3_F.Value
            Value4 = NumericUpDownRange4_F.Value
            Value5 = NumericUpDownRange5_F.Value
            Value6 = NumericUpDownRange6_F.Value
            Value7 = NumericUpDownRange7_F.Value

            Dim ary1(6) As Decimal
            ary1(0) = Value1
            ary1(1) = Value2
            ary1(2) = Value3
            ary1(3) = Value4
            ary1(4) = Value5
            ary1(5) = Value6
            ary1(6) = Value7
            Dim ary() As Decimal = ary1
            Array.Sort(ary)
            NumericUpDownRange1_F.Value = ary(0)
            NumericUpDownRange2_F.Value = ary(1)
            NumericUpDownRange3_F.Value = ary(2)
            NumericUpDownRange4_F.Value = ary(3)
            NumericUpDownRange5_F.Value = ary(4)
            NumericUpDownRange6_F.Value = ary(5)
            NumericUpDownRange7_F.Value = ary(6)

            LabelCopyRange0.Text = NumericUpDownRange1_F.Value
            LabelCopyRange1.Text = NumericUpDownRange2_F.Value
            LabelCopyRange2.Text = NumericUpDownRange3_F.Value
            LabelCopyRange3.Text = NumericUpDownRange4_F.Value
            LabelCopyRange4.Text = NumericUpDownRange5_F.Value
            LabelCopyRange5.Text = NumericUpDownRange6_F.Value
            LabelCopyRange6.Text = NumericUpDownRange7_F.Value

            ' Ensure the proper display after sort operation executed
            ' The following section highlights the correct seleted numerical value in NumericUpDown
            If NumericUpDownRange1_F.Value = originalNumberF Then
                NumericUpDownRange1_F.Select()
            ElseIf NumericUpDownRange2_F.Value = originalNumberF Then
                NumericUpDownRange2_F.Select()
            ElseIf NumericUpDownRange3_F.Value = originalNumberF Then
                NumericUpDownRange3_F.Select()
            ElseIf NumericUpDownRange4_F.Value = originalNumberF Then
                NumericUpDownRange4_F.Select()
            ElseIf NumericUpDownRange5_F.Value = originalNumberF Then
                NumericUpDownRange5_F.Select()
            ElseIf NumericUpDownRange6_F.Value = originalNumberF Then
                NumericUpDownRange6_F.Select()
            ElseIf NumericUpDownRange7_F.Value = originalNumberF Then
                NumericUpDownRange7_F.Select()
            End If

            'Copy to the C column

            NumericUpDownRange1.Value = ((NumericUpDownRange1_F.Value - 32) * 5) / 9
            NumericUpDownRange2.Value = ((NumericUpDownRange2_F.Value - 32) * 5) / 9
            NumericUpDownRange3.Value = ((NumericUpDownRange3_F.Value - 32) * 5) / 9
            NumericUpDownRange4.Value = ((NumericUpDownRange4_F.Value - 32) * 5) / 9
            NumericUpDownRange5.Value = ((NumericUpDownRange5_F.Value - 32) * 5) / 9
            NumericUpDownRange6.Value = ((NumericUpDownRange6_F.Value - 32) * 5) / 9
            NumericUpDownRange7.Value = ((NumericUpDownRange7_F.Value - 32) * 5) / 9

        End If

        'Copy to the display message ready for transmission to the DM650TM 
        'Copy to the display message float array that gets written back to the device - Always in Celcius
        DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        ' These assignments run after either branch. Since the Fahrenheit-to-Celsius conversion is
        ' increasing, the seven entries end up in ascending order in both modes.
        DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        DM600_config.display_message_float(6) = NumericUpDownRange7.Value

    End Sub


    ''' <summary>
    ''' Stores the advanced-mode choice in int(4), then calls CheckForAdvanced. Both steps are
    ''' skipped while loading is True.
    ''' </summary>
    Public Sub AdvancedModeCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAdvancedMode.CheckedChanged

        If loading = True Then
            Exit Sub
        End If

        If chkAdvancedMode.Checked = True Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0

        End If

        CheckForAdvanced()

    End Sub

End Class
