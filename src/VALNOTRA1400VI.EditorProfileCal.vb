' Backs the editor, profile and calibration pages of a device configuration form. Edits to the
' on-screen controls are copied into the shared arrays ecodin_int and ecodin_float, and
' scale_ranges rebuilds the profile table in ECODIN_PROFILE_CONFIG from them; Draw_X_Y_Grid1 then
' shows that table. Live readings come from Command_READ_ECODIN_PROCESS into
' MY_ECODIN_PROCESS_DATA, and the calibration buttons send a self-calibration point before reading
' again. The shared loading flag makes the change handlers return early while values are set from
' code, and Timer1 is switched off around each device exchange. Warning is shown after edits and
' loads, and its blinking is driven by Timer5.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Management
Imports System.Globalization.CultureInfo
Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class VALNOTRA1400VI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hover feedback: the save button text turns blue on enter and back to black on leave.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' The colour is only swapped when it is currently black, so any other colour set on this
    ''' button is left as it is.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub
    Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseEnter
        ReadLiveData.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.MouseLeave
        ReadLiveData.Image = My.Resources.teacherreading
    End Sub
    ''' <summary>
    ''' Each tick flips sync and swaps between the two icon images, so Warning appears to rotate; at
    ''' the 200 ms interval set below, a full cycle takes 400 ms.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red

        Else
            Warning.Image = My.Resources.synchronization5_red_90

        End If
        sync = Not sync
    End Sub
    ''' <summary>
    ''' Any change of visibility, shown or hidden, starts Timer5 at 200 ms.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Warning.VisibleChanged

        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' The editor values must be copied into the configuration by editorToconfig before
    ''' Save_VALNOTRA1605tc_Xml writes it, or the file would hold the previous values.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Cursor = Cursors.WaitCursor

        editorToconfig()
        Save_VALNOTRA1605tc_Xml(False, VALNOTRA1400VI_MODEL)

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Timer1 stays off while the file is read and pushed into the controls by config_to_editor,
    ''' and is only turned back on once the editor is filled; Warning is then raised to show that
    ''' the editor now holds loaded values.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        get_VALNOTRA1605tc_xml(False, VALNOTRA1400VI_MODEL)
        config_to_editor()

        Cursor = Cursors.Default
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub

    Private Sub PresetSensor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Warning.Visible = True
        If loading Then Exit Sub 'don't allow cascade. 
        loading = True

        loading = False

    End Sub

    ''' <summary>
    ''' Reads one block of live values from the device and formats each slot for its label, keeping
    ''' the numeric text in the Data_ fields as well. Any runtime error jumps to readexit, which
    ''' restores Timer1 and the cursor so the form is not left blocked. If the command returns
    ''' something other than FT_OK, every label and Data_ field keeps its previous text.
    ''' </summary>
    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim ft As FT_ERRORS
        On Error GoTo readexit
        Cursor = Cursors.WaitCursor
        ft = Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1)
        If ft = FT_ERRORS.FT_OK Then
            ' Slot 0 is shown as a whole count, slot 1 is the input signal, and slots 2 and 3 are
            ' the process and profile values, with units taken from my_process_units and
            ' my_profile_units.
            ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
            ' The unit suffix follows the selected signal type: type 0 is shown in mA, and every
            ' other type in V.
            Select Case ecodin_int(0)
                Case 0
                    ElectricalSignal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000") & " mA"
                Case Else
                    ElectricalSignal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000") & " V"
            End Select
            Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")

            ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.000") & " " & my_process_units
            ' Data_2 and Data_3 keep only one decimal, unlike their labels; for example, 12.3456
            ' is shown as "12.346" but stored as "12.3".
            Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")
            Profile_data.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.000") & " " & my_profile_units
            Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.0")
            percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.00") & " %"
            Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.00")
            percent_out_2.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5), "###0.00") & " %"
            Data_6 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5), "###0.00")
            mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"
            Data_5 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000")
            mAOUT_2.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(7), "###0.000") & " mA"
            Data_8 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(7), "###0.000")
            mA_Signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(8), "###0.000") & " mA"
            _20V_Signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(9), "###0.000") & " V"
            _50V_signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(10), "###0.000") & " V"

        End If

        Cursor = Cursors.Default
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
readexit:
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub tag_label_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tag_label.TextChanged
        Warning.Visible = True

    End Sub

    Private Sub CboButtons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Warning.Visible = True
    End Sub

    ''' <summary>
    ''' Refreshes the live data, then takes the process value in slot 2 as the low range point of
    ''' output 1. Setting the control fires LowRangeOut1_ValueChanged, which stores it in
    ''' ecodin_float(5) unless loading is set. The value copied is whatever the shared buffer holds
    ''' after the read attempt.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA_1.Click
        ReadLiveData_Click(1, Nothing)
        LowRangeOut1.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
    End Sub

    ''' <summary>
    ''' Same as the low point, but the process value becomes the high range of output 1 and reaches
    ''' ecodin_float(6) through HighRangeOut1_ValueChanged.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA_1.Click
        ReadLiveData_Click(1, Nothing)
        HighRangeOut1.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
    End Sub

    ''' <summary>
    ''' Output 2 takes the live process reading as its low or high range point, as cmdCal4mA_1 and
    ''' cmdCal20mA_1 do for output 1.
    ''' </summary>
    Private Sub cmdCal4mA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA_2.Click
        ReadLiveData_Click(1, Nothing)
        LowRangeOut2.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
    End Sub

    Private Sub cmdCal20mA_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA_2.Click
        ReadLiveData_Click(1, Nothing)
        HighRangeOut2.Value = MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)
    End Sub

    ''' <summary>
    ''' Both polling timers are stopped before Close_Port releases the device connection.
    ''' </summary>
    Private Sub VALNOTRA1400VI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        Close_Port()
    End Sub

    Private Sub ConnectionWizardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionWizardButton.Click
        VALNOTRA1605TCConnectionWizard.Show()
    End Sub

    ''' <summary>
    ''' Checking the box shows the fixed preset value and hides the signal range panel, and sets
    ''' ecodin_int(1) to 1; unchecking does the reverse and stores 0. Warning is raised even while
    ''' loading, but the flag and the panels are only changed outside loading.
    ''' </summary>
    Private Sub PresetInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInput.CheckedChanged
        If Not loading Then 'don't allow cascade. 
            If PresetInput.Checked = True Then
                PresetValue.Visible = True
                PanelSignalSet.Visible = False
                ecodin_int(1) = 1
            Else
                PresetValue.Visible = False
                PanelSignalSet.Visible = True
                ecodin_int(1) = 0
            End If
        End If
        Warning.Visible = True

    End Sub

    ''' <summary>
    ''' Each handler below stores its control in one fixed slot and raises Warning, and does nothing
    ''' while loading. In ecodin_float, slot 0 is the preset signal, 1 and 2 are the signal range, 3
    ''' and 4 the process range, 5 and 6 the range of output 1, 7 and 8 the range of output 2, and 9
    ''' and 10 the error output values.
    ''' </summary>
    Private Sub MinSignal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinSignal.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(1) = MinSignal.Value
    End Sub

    Private Sub MaxSignal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxSignal.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(2) = MaxSignal.Value
    End Sub

    Private Sub LowProcess_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowProcess.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(3) = LowProcess.Value

    End Sub

    Private Sub HighProcess_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighProcess.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(4) = HighProcess.Value

    End Sub

    Private Sub Preset_signal_value_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset_signal_value.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(0) = Preset_signal_value.Value

    End Sub

    ''' <summary>
    ''' Besides storing the source in ecodin_int(3), the whole profile table is rebuilt by
    ''' scale_ranges.
    ''' </summary>
    Private Sub CboOut_1_source_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboOut_1_source.SelectedIndexChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_int(3) = CboOut_1_source.SelectedIndex
        scale_ranges()
    End Sub

    Private Sub CboOut_2_source_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboOut_2_source.SelectedIndexChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_int(4) = CboOut_2_source.SelectedIndex
        scale_ranges()
    End Sub

    Private Sub LowRangeOut2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowRangeOut2.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(7) = LowRangeOut2.Value
    End Sub

    Private Sub HighRangeOut2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighRangeOut2.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(8) = HighRangeOut2.Value
    End Sub

    Private Sub LowRangeOut1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowRangeOut1.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(5) = LowRangeOut1.Value
    End Sub

    Private Sub HighRangeOut1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighRangeOut1.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(6) = HighRangeOut1.Value
    End Sub

    Private Sub ErrorOutSignal_1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorOutSignal_1.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_float(9) = ErrorOutSignal_1.Value
    End Sub

    Private Sub ErrorOutSignal_2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorOutSignal_2.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True


        ecodin_float(10) = ErrorOutSignal_2.Value
    End Sub

    ''' <summary>
    ''' The selected index is stored in ecodin_int(8).
    ''' </summary>
    Private Sub CboButtons_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboButtons.SelectedIndexChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True

        ecodin_int(8) = CboButtons.SelectedIndex

    End Sub

    ''' <summary>
    ''' Binds a newly built table to the grid, sets the column widths, and sorts by the signal
    ''' column in ascending order. It is skipped while loading, so the callers' redraw has no effect
    ''' during a load.
    ''' </summary>
    Sub Draw_X_Y_Grid1()

        If loading Then Exit Sub 'don't allow cascade.
        DataGridProfile.DataSource = X_Y_Table1()
        DataGridProfile.Columns(0).Width = 50
        DataGridProfile.Columns(1).Width = 140
        DataGridProfile.Sort(DataGridProfile.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Builds one row per segment from consecutive pairs in ECODIN_PROFILE_CONFIG.fp: row n takes
    ''' fp(2n-2) as the signal and fp(2n-1) as the profile value. For example, with 4 segments the
    ''' rows use fp(0) to fp(7). A count of 0 gives an empty table. The first column is named after
    ''' input_units, and the second after the profile units in brackets.
    ''' </summary>
    Function X_Y_Table1() As DataTable
        Dim segment As Byte
        Dim X_Y_Table_tmp_1 As New DataTable
        X_Y_Table_tmp_1.Columns.Add(input_units, GetType(Decimal))
        X_Y_Table_tmp_1.Columns.Add("(" & ECODIN_PROFILE_CONFIG.units.TrimEnd & ")", GetType(Decimal))

        For segment = 1 To ECODIN_PROFILE_CONFIG.config_input_byte(2)
            ' Format returns text, which the DataTable converts to the Decimal column type when
            ' the row is added.
            X_Y_Table_tmp_1.Rows.Add(Format(ECODIN_PROFILE_CONFIG.fp((segment - 1) * 2), "#0.000"), Format(ECODIN_PROFILE_CONFIG.fp(1 + (segment - 1) * 2), "#####0.000"))

        Next
        Return X_Y_Table_tmp_1

    End Function


    ''' <summary>
    ''' The new count goes into config_input_byte(2), then scale_ranges rewrites every pair of the
    ''' table and the grid is redrawn with that many rows. Warning is raised even while loading.
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        Warning.Visible = True
        If loading Then Exit Sub 'don't allow cascade.
        ECODIN_PROFILE_CONFIG.config_input_byte(2) = segments.Value
        scale_ranges()
        Draw_X_Y_Grid1()
    End Sub

    ''' <summary>
    ''' Order matters here: range_for_signal must first set the limits and input_units for the new
    ''' signal type, because scale_ranges copies input_units into the profile title and
    ''' Draw_X_Y_Grid1 uses it as a column name.
    ''' </summary>
    Private Sub Cb0SignalSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb0SignalSelect.SelectedIndexChanged
        Warning.Visible = True

        If loading Then Exit Sub 'don't allow cascade.
        ecodin_int(0) = Cb0SignalSelect.SelectedIndex
        range_for_signal()

        scale_ranges()
        Draw_X_Y_Grid1()
    End Sub

    ''' <summary>
    ''' Sets the signal limits and unit text for the selected type: 0 is 0 to 20 mA, 1 is 0 to 20 V,
    ''' and any other value is 0 to 50 V. It then rewrites every unit label from the current unit
    ''' strings.
    ''' </summary>
    Private Sub range_for_signal()

        Select Case ecodin_int(0)
            Case 0 ' mA
                min_signal_value = 0
                max_signal_value = 20
                input_units = " mA"
            Case 1  '_20V
                min_signal_value = 0
                max_signal_value = 20
                input_units = " V"
            Case Else   ' should be _50V
                min_signal_value = 0
                max_signal_value = 50
                input_units = " V"
        End Select

        signal_Label_1.Text = input_units
        signal_Label_2.Text = input_units
        signal_Label_3.Text = input_units
        signal_Label_4.Text = input_units
        signal_Label_5.Text = input_units

        ' The values are set to 0, which lies inside every range here, before the bounds are
        ' changed; the upper box then starts at the new maximum. Any value that actually changes
        ' fires its ValueChanged handler, so outside loading, ecodin_float(1) and (2) are
        ' overwritten.
        MinSignal.Value = 0
        MaxSignal.Value = 0
        MinSignal.Minimum = min_signal_value
        MaxSignal.Maximum = max_signal_value
        MinSignal.Minimum = min_signal_value
        MaxSignal.Maximum = max_signal_value
        MaxSignal.Value = max_signal_value

        ' The same reset is applied to the profile signal bounds. Outside loading, their handlers
        ' write ecodin_float(11) and (12), and each change rebuilds and redraws the profile table.
        min_signal_profile.Value = 0
        Max_signal_profile.Value = 0
        min_signal_profile.Minimum = min_signal_value
        Max_signal_profile.Maximum = max_signal_value
        min_signal_profile.Minimum = min_signal_value
        Max_signal_profile.Maximum = max_signal_value
        Max_signal_profile.Value = max_signal_value

        Process_Units_label_1.Text = my_process_units
        Process_Units_label_2.Text = my_process_units
        ProcessUnits.Text = my_process_units
        profile_units_label_1.Text = my_profile_units.TrimEnd
        profile_units_label_2.Text = my_profile_units.TrimEnd
        Profile_units.Text = my_profile_units.TrimEnd

        ' An output driven by source 0 shows the process units; any other source shows the profile
        ' units.
        If CboOut_1_source.SelectedIndex = 0 Then
            output_1_units.Text = my_process_units
        Else
            output_1_units.Text = my_profile_units.TrimEnd
        End If
        If CboOut_2_source.SelectedIndex = 0 Then
            output_2_units.Text = my_process_units
        Else
            output_2_units.Text = my_profile_units.TrimEnd
        End If
    End Sub

    ''' <summary>
    ''' Builds a straight-line profile from the signal bounds in ecodin_float(11) and (12) and the
    ''' profile value bounds in (13) and (14), with each end pushed out by 1% of its span. For
    ''' example, a signal from 4 to 20 gives a span of 16 and ends at 3.84 and 20.16; a value from 0
    ''' to 100 gives -1 and 101. All 44 slots of fp (22 pairs) are rewritten, so fp must hold at
    ''' least 44 entries.
    ''' </summary>
    Private Sub scale_ranges()

        ' OK these have not been set yet so we need to do the calculation
        signal_range = ecodin_float(12) - ecodin_float(11)
        signal_min_profile = ecodin_float(11) - (signal_range / 100) ' take 1% off the minimum
        signal_max_profile = ecodin_float(12) + (signal_range / 100) ' add 1% to the maximum

        display_range = ecodin_float(14) - ecodin_float(13)
        profile_min = ecodin_float(13) - (display_range / 100) ' take 1% off the minimum
        profile_max = ecodin_float(14) + (display_range / 100) ' add 1% to the maximum

        ' profile table from scale ranges
        ECODIN_PROFILE_CONFIG.fp(0) = signal_min_profile
        ' The first four pairs become (extended minimum), (minimum), (maximum), (extended
        ' maximum); in the example above these are (3.84, -1), (4, 0), (20, 100) and (20.16, 101).
        ECODIN_PROFILE_CONFIG.fp(1) = profile_min
        ECODIN_PROFILE_CONFIG.fp(2) = ecodin_float(11)
        ECODIN_PROFILE_CONFIG.fp(3) = ecodin_float(13)
        ECODIN_PROFILE_CONFIG.fp(4) = ecodin_float(12)
        ECODIN_PROFILE_CONFIG.fp(5) = ecodin_float(14)
        ECODIN_PROFILE_CONFIG.fp(6) = signal_max_profile
        ECODIN_PROFILE_CONFIG.fp(7) = profile_max
        Dim i As Integer
        ' Slots 8 to 43 (18 more pairs) are all filled with the lower point (signal minimum, value
        ' minimum), so no unused pair keeps an old value.
        For i = 8 To 42 Step 2
            ECODIN_PROFILE_CONFIG.fp(i) = ecodin_float(11)
            ECODIN_PROFILE_CONFIG.fp(i + 1) = ecodin_float(13)
        Next

        ECODIN_PROFILE_CONFIG.title = input_units
        ECODIN_PROFILE_CONFIG.units = my_profile_units.TrimEnd

        ' The extended signal and value limits are also stored as the table's input bounds, and
        ' the segment count is taken again from the control. That count must fit in a Byte, so
        ' values above 255 cannot be stored here.
        ECODIN_PROFILE_CONFIG.config_input_float(0) = signal_min_profile
        ECODIN_PROFILE_CONFIG.config_input_float(1) = signal_max_profile
        ECODIN_PROFILE_CONFIG.config_input_float(2) = profile_min
        ECODIN_PROFILE_CONFIG.config_input_float(3) = profile_max
        ECODIN_PROFILE_CONFIG.config_input_byte(0) = 0
        ECODIN_PROFILE_CONFIG.config_input_byte(1) = 1 ' set for linear.
        ECODIN_PROFILE_CONFIG.config_input_byte(2) = segments.Value
        ECODIN_PROFILE_CONFIG.config_input_byte(3) = 4
    End Sub

    ''' <summary>
    ''' Stores the new process units and refreshes the labels through range_for_signal. That call
    ''' also resets the signal range boxes to their default limits.
    ''' </summary>
    Private Sub ProcessUnits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProcessUnits.TextChanged
        Warning.Visible = True
        If loading Then Exit Sub 'don't allow cascade.
        my_process_units = ProcessUnits.Text
        range_for_signal()

    End Sub

    ''' <summary>
    ''' scale_ranges runs first so that ECODIN_PROFILE_CONFIG.units holds the new text before
    ''' range_for_signal updates the labels and the grid is rebuilt with the new column header.
    ''' </summary>
    Private Sub Profile_units_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Profile_units.TextChanged
        Warning.Visible = True

        If loading Then Exit Sub 'don't allow cascade.
        my_profile_units = Profile_units.Text.TrimEnd
        scale_ranges()
        range_for_signal()
        Draw_X_Y_Grid1()

    End Sub

    ''' <summary>
    ''' Each of the four profile bound handlers stores its value in ecodin_float(11) to (14), then
    ''' rebuilds the whole profile table from the new bounds and redraws it.
    ''' </summary>
    Private Sub min_signal_profile_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles min_signal_profile.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True
        ecodin_float(11) = min_signal_profile.Value

        scale_ranges()
        Draw_X_Y_Grid1()

    End Sub

    Private Sub Max_signal_profile_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Max_signal_profile.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True
        ecodin_float(12) = Max_signal_profile.Value
        scale_ranges()

        Draw_X_Y_Grid1()

    End Sub

    Private Sub Min_PV_profile_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Min_PV_profile.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True
        ecodin_float(13) = Min_PV_profile.Value
        scale_ranges()
        Draw_X_Y_Grid1()

    End Sub

    Private Sub Max_PV_profile_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Max_PV_profile.ValueChanged
        If loading Then Exit Sub 'don't allow cascade.
        Warning.Visible = True
        ecodin_float(14) = Max_PV_profile.Value
        scale_ranges()

        Draw_X_Y_Grid1()

    End Sub
    ''' <summary>
    ''' Sends self-calibration point 0 (the 0 mA point), then refreshes the live readings. The short
    ''' sleep comes first, with Timer1 stopped so no polling runs during the exchange. A failed
    ''' command result shows a message but still continues to the refresh. A runtime error shows a
    ''' different message and restores the timer and cursor. Resume Next then goes on with the
    ''' statement after the one that failed, so the later steps still run.
    ''' </summary>
    Private Sub ButtonCal_0mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_0mA.Click
        On Error GoTo calerr
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        If Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1) <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0mA did not work due to communication error")
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
calerr:
        MsgBox(" Cal 0mA did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence as the 0 mA button, using calibration point 1 (20 mA).
    ''' </summary>
    Private Sub ButtonCal_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20mA.Click
        On Error GoTo calerr
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        If Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 1, 1) <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 20mA did not work due to communication error")
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
calerr:
        MsgBox(" Cal 20mA did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence, using calibration point 2 (0 V).
    ''' </summary>
    Private Sub ButtonCal_0V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_0V.Click
        On Error GoTo calerr
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        If Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 2, 1) <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 0V did not work due to communication error")
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
calerr:
        MsgBox(" Cal 0V did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub
    ''' <summary>
    ''' Same sequence, using calibration point 3 (20 V).
    ''' </summary>
    Private Sub ButtonCal_20V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20V.Click
        On Error GoTo calerr
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        If Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1) <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 20V did not work due to communication error")
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
calerr:
        MsgBox(" Cal 20V did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Same sequence, using calibration point 4 (50 V), the last of the five points sent by these
    ''' buttons.
    ''' </summary>
    Private Sub ButtonCal_50V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_50V.Click
        On Error GoTo calerr
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        d2xx.Sleep(100)
        If Command_ECODIN_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 4, 1) <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 50V did not work due to communication error")
        End If
        ReadLiveData_Click(1, Nothing)

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Exit Sub
calerr:
        MsgBox(" Cal 50V did not work")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

End Class
