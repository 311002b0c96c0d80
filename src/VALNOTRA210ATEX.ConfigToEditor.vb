' Copies configuration values already held in memory (the hart_device_block_comms int and float
' arrays and the Globals profile and transmitter config) into the editor controls, and handles the
' change events that mark the form as edited. The shared loading flag works as a guard: while it
' is True the change handlers and Draw_X_Y_Grid_1 do nothing, so values set by code are not taken
' as user edits. config_to_editor turns loading off and on around its groups of assignments, and
' finishes by redrawing the profile grid. X_Y_Table turns the fp array into a two-column table,
' and Draw_X_Y_Grid_1 binds, styles and sorts that table.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads every editor control from the values already held in hart_device_block_comms and
    ''' Globals. Nothing is read from the device here.
    ''' </summary>
    Private Sub config_to_editor()
        Dim default_baud_user As UInt32 = &H6DDD000
        Dim default_baud As UInt32 = &H1D4C00
        Dim default_baud_QC As UInt32 = &H7D00

        ' Timer1 stays off for the whole reload and is switched back on only as the last step.
        Timer1.Enabled = False


        ' loading has not been raised yet at this point, so this assignment fires
        ' TextboxTag_TextChanged, and whether Warning appears depends on the value loading already
        ' has.
        TextboxTag.Text = MESSAGE_DATA.tag.TrimEnd


        'access on off to external loop display config 
        If hart_device_block_comms.poll_address = 0 Then
            ' Poll address 0 sets bit 2 of deviceMask and stores 0 in hart_int(12). Any other
            ' address clears that bit and stores 1. The same bit decides Panel_Loop_output
            ' visibility again further down.
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask Or &H4
            hart_device_block_comms.hart_int(12) = 0 'on
            Panel_Loop_output.Visible = True
        Else
            ' &HFB keeps the other low-byte bits, so a mask of &H0F becomes &H0B.
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask And &HFB
            hart_device_block_comms.hart_int(12) = 1 'off
            Panel_Loop_output.Visible = False
        End If


        ' NumericUpDown.Value raises ArgumentOutOfRangeException for values outside
        ' Minimum..Maximum, so the stored floats must lie inside the ranges set on these controls.
        loading = True 'prevents threading problems

        filter.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_FILTER)
        Setpoint.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_SET_POINT)
        SensorOffset.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_SENSOR.OFFSET)
        SensorOffset_2.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_SENSOR.OFFSET_2)


        FixedCJ_value.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_CJ_VALUE)
        'Loop output Range


        MinLoopCurrent.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_LOOP_MINIMUM_VALUE)
        MaxLoopCurrent.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_LOOP_MAXIMUM_VALUE)

        PresetOutputValue.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_LOOP_PRESET_VALUE)

        PVLow.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_PV_LOW_RANGE_VALUE)
        PVHigh.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_PV_UPPER_RANGE_VALUE)

        'Loop output preset

        If hart_device_block_comms.hart_int(hart_device_block_comms.E_LOOP_PRESET_STATUS_ENABLE) = 0 Then
            ' These two visibility settings are provisional. The E_LOOP_CONFIG test further down
            ' sets the same controls again, and its result is the one that remains.
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False

        Else
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True

        End If

        ' config_input_byte(1) selects the PV signal layout: 0 shows the thermocouple range
        ' labels, 1 shows the scaling panel, and any other value shows the profile segments and
        ' grid. Each branch calls update_for_PV_signal_load first.
        If Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 0 Then 'PV primary signal TC 



            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True

            CboPVUnits.Visible = False
            lblInfoProcessUnits.Visible = False


            ' Each branch ends with loading = False, so the wire radio buttons below are set while
            ' loading is False. loading is raised again before the preset section.
            loading = True
            ScaleOff.Checked = True
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = False
            loading = False


        ElseIf Globals.HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then 'PV primary signal 4 to 20 mA


            update_for_PV_signal_load()
            PanelScaling.Visible = True
            PanelSegments.Visible = False
            DataGridChannel.Visible = False

            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True


            loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = True
            ScalieProfileOn.Checked = False
            loading = False

        Else 'PV primary signal profile 


            update_for_PV_signal_load()

            PanelScaling.Visible = False
            PanelSegments.Visible = True
            DataGridChannel.Visible = True
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True


            loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = False

            ScalieProfileOn.Checked = True
            loading = False

        End If

        ' Only the 2-wire and 4-wire codes are tested. Any other stored value, unknown codes
        ' included, selects 3-wire.
        If hart_device_block_comms.hart_int(hart_device_block_comms.E_SENSOR.WIRE_CONFIG_BYTE) = hart_device_block_comms.E_SENSOR_CONFIG_2WIRE Then
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = True
            RadioButton4Wire.Checked = False
        ElseIf hart_device_block_comms.hart_int(hart_device_block_comms.E_SENSOR.WIRE_CONFIG_BYTE) = hart_device_block_comms.E_SENSOR_CONFIG_4WIRE Then
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = True
        Else


            RadioButton3Wire.Checked = True
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = False
        End If

        loading = True

        ' When the sensor preset is off, the sensor configuration panels are shown. Otherwise they
        ' are hidden and the SensorA/SensorB labels are drawn in a pale blue instead of black.
        If hart_device_block_comms.hart_int(hart_device_block_comms.E_SENSOR.PRESET_CONFIG) = hart_device_block_comms.E_RESET_OFF Then ' not preset or off 

            PresetInput.Checked = False

            PanelSensorConfig.Visible = True
            lblsensorrange_profile.Visible = True
            PanelSensorSelect.Visible = True


            SensorA.ForeColor = Color.Black
            SensorB.ForeColor = Color.Black

        Else

            PresetInput.Checked = True


            PanelSensorConfig.Visible = False
            lblsensorrange_profile.Visible = False
            PanelSensorSelect.Visible = False

            SensorA.ForeColor = Color.FromArgb(167, 205, 248)
            SensorB.ForeColor = Color.FromArgb(167, 205, 248)

        End If

        ' The fail values are loaded in both preset cases, so they keep the stored values even
        ' while the preset is off.
        SensorA_Fail.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_SENSOR.A_PRESET_VALUE)
        SensorB_fail.Value = hart_device_block_comms.hart_float(hart_device_block_comms.E_SENSOR.B_PRESET_VALUE)

        'Note the following OR actions are to correct the overide of these values with firmware 1.6x to push the 
        'fault conditions directly into the EEPROM

        'No lets use device status MASK to detect loop enabled or disabled 


        If hart_device_block_comms.deviceMask And &H4 Then

            ' A nonzero result of the And converts to True, so bit 2 of deviceMask, set or cleared
            ' from the poll address above, decides this visibility.
            loading = True
            loading = False
            Panel_Loop_output.Visible = True
        Else
            loading = True
            loading = False
            Panel_Loop_output.Visible = False
        End If

        'cjc =0 internal (auto) =1 fixed

        If hart_device_block_comms.hart_int(hart_device_block_comms.E_CJ_MODE) = hart_device_block_comms.E_AUTO_CJC Then
            ' Only E_AUTO_CJC selects automatic cold-junction mode. Every other value selects
            ' fixed mode and shows the fixed value box.
            RadioButtonCJAuto.Checked = True
            FixedCJ_value.Visible = False
        Else
            RadioButtonCJFixed.Checked = True
            FixedCJ_value.Visible = True
        End If
        'tx current or volts
        If hart_device_block_comms.hart_int(hart_device_block_comms.E_LOOP_CONFIG) = hart_device_block_comms.E_ENABLE_PRESET_CURRENT Then 'Loop output disabled (preset outputs)

            ' This result overrides the visibility chosen from E_LOOP_PRESET_STATUS_ENABLE above.
            PresetOutputcheckBox.Checked = True
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True

        Else
            PresetOutputcheckBox.Checked = False
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False

        End If
        If hart_device_block_comms.hart_int(hart_device_block_comms.E_NAMUR_NE43_ENABLE) = hart_device_block_comms.E_TRUE Then
            CheckBoxNamur43.Checked = True
        Else
            CheckBoxNamur43.Checked = False
        End If


        ' The NAMUR box is checked from the stored value whatever the revision. Only its
        ' visibility depends on SoftwareRevisionLevel being at least 3.
        If Globals.hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True
        Else
            CheckBoxNamur43.Visible = False
        End If


        loading = True
        ' The stored sensor type is used directly as a list index, so it must be less than the
        ' number of items in CboSelectSensor, or the assignment throws.
        CboSelectSensor.SelectedIndex = hart_device_block_comms.hart_int(hart_device_block_comms.E_SENSOR_TYPE)
        device_status = hart_device_block_comms.hart_int(hart_device_block_comms.E_HART_DEVICE_STATUS)



        segments.Value = Globals.HART_PROFILE_CONFIG.config_input_byte(HART_PROFILE.E_PROFILE_SEGMENTS)
        ' loading must be False before Draw_X_Y_Grid_1 is called, because that method does nothing
        ' while loading is True.
        loading = False


        Draw_X_Y_Grid_1()
        Timer1.Enabled = True
    End Sub

    Private Sub reset_form()

        ' loading is not raised here, so clearing the tag can show Warning when loading is already
        ' False.
        TextboxTag.Text = ""


        clear_process_data()


    End Sub

    Private Sub TextboxTag_TextChanged(sender As Object, e As EventArgs) Handles TextboxTag.TextChanged
        ' This handler and the ones that follow it show Warning to flag an unsaved edit, except
        ' while loading is True, so values set by code raise no warning.
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub TextboxDescription_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub TagDateDay_ValueChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub TagDatemonth_ValueChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub TagDateyear_ValueChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub TextBoxLongTag_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True


    End Sub

    Private Sub FinalAssyNumber_ValueChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub TextBoxMessage_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub CurrentDate_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then
            ' loading is forced to False on exit, so any handler fired while Warning is shown sees
            ' loading as True.
            loading = True
            Warning.Visible = True
            loading = False
        End If

    End Sub


    Private Sub CurrentTime_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then
            loading = True
            Warning.Visible = True
            loading = False
        End If

    End Sub


    Private Sub LastSetDate_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True


    End Sub


    Private Sub LastSetTime_TextChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub TimePicker_ValueChanged(sender As Object, e As EventArgs)
        If loading = False Then Warning.Visible = True

    End Sub

    Private Sub updateSensorRange()


        ' Input type 0 labels the TV as ohms. Any other value labels it as mV.
        If Globals.TX_CONFIG.config_input_byte(GLOBAL_CONFIG.E_TV_INPUT_TYPE) = 0 Then
            Me.TV_units = "ohms"
        Else
            Me.TV_units = "mV"
        End If

        Me.lblPV_Out_Range_Units.Text = PV_units
        ' The label ends up showing the selected units item, which replaces the PV_units text set
        ' on the line before.
        Me.lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString


    End Sub


    Private Sub units_c_CheckedChanged(sender As Object, e As EventArgs)
        If loading = False Then

            ' The unit handlers refresh the unit labels and then flag the form as edited.
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_f_CheckedChanged(sender As Object, e As EventArgs)
        If loading = False Then

            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_k_CheckedChanged(sender As Object, e As EventArgs)
        If loading = False Then

            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_r_CheckedChanged(sender As Object, e As EventArgs)
        If loading = False Then


            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub PresetOutputcheckBox_CheckedChanged(sender As Object, e As EventArgs)
        If loading = False Then ' prevents error on startup
            ' Only the preset value box is toggled here. Panel_Loop_Range is switched only in
            ' config_to_editor.
            If PresetOutputcheckBox.Checked = True Then

                PresetOutputValue.Visible = True
            Else
                PresetOutputValue.Visible = False
            End If

        End If
    End Sub


    Public Sub Draw_X_Y_Grid_1()

        If loading = False Then

            '******************************** 
            '* refresh the x y grid for the current main screen containing a list of grid screens 
            '********************************

            Dim oldHeaderFont As System.Drawing.Font = DataGridChannel.ColumnHeadersDefaultCellStyle.Font
            ' A new header font is created on every redraw. The old one is disposed only when it
            ' is not also the panel, grid or cell font, so a font still in use elsewhere is left
            ' alone.
            DataGridChannel.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font(PanelProfile.Font, FontStyle.Regular)
            If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot PanelProfile.Font AndAlso oldHeaderFont IsNot DataGridChannel.Font AndAlso oldHeaderFont IsNot DataGridChannel.DefaultCellStyle.Font Then oldHeaderFont.Dispose()

            ' The grid is rebound to a new table on each call, so edits made in the grid are
            ' replaced by the values in fp.
            DataGridChannel.DataSource = X_Y_Table()


            DataGridChannel.Columns(0).Width = 60
            DataGridChannel.Columns(0).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue


            DataGridChannel.Columns(1).Width = 140
            DataGridChannel.Columns(1).DefaultCellStyle.ForeColor = System.Drawing.Color.Crimson

            ' Column 0 holds the profile input value and column 1 the PV. Rows end up ascending by
            ' input value.
            DataGridChannel.Sort(DataGridChannel.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        End If
    End Sub

    Public Function X_Y_Table() As DataTable

        Dim X_Y_Profile_table As New DataTable


        Dim point As Byte

        Dim segments As Byte

        X_Y_Profile_table.Clear()


        ' Both columns are typed Decimal, and their headers come from profile_input_Units and
        ' PV_units, so a change of units only shows after a redraw.
        X_Y_Profile_table.Columns.Add(profile_input_Units, GetType(System.Decimal))

        X_Y_Profile_table.Columns.Add("(PV) " & PV_units, GetType(System.Decimal))

        'update from the Globals.HART_PROFILE_CONFIG.config_input_byte
        segments = Globals.HART_PROFILE_CONFIG.config_input_byte(HART_PROFILE.E_PROFILE_SEGMENTS)

        ' Each point reads a pair from fp: point 1 uses fp(0) and fp(1), and point 3 uses fp(4)
        ' and fp(5). A segment count of 0 gives an empty table.
        For point = 1 To segments

            ' The formatted strings are converted to Decimal when the row is added, so the input
            ' value keeps one decimal and the PV two. For example, 12.345 becomes 12.3.
            X_Y_Profile_table.Rows.Add _
                (Format(Globals.HART_PROFILE_CONFIG.fp((point - 1) * 2), "#0.0"), _
                 Format(Globals.HART_PROFILE_CONFIG.fp(((point - 1) * 2) + 1), "######0.00"))

        Next


        X_Y_Table = X_Y_Profile_table


    End Function

    Private Sub DataGridChannel_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridChannel.ColumnHeaderMouseClick

        ' Clicking any column header rebuilds the grid and sorts it ascending by column 0 again.
        Draw_X_Y_Grid_1()
    End Sub

    Private Sub DataGridChannel_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridChannel.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            ' The 1-based row number is drawn into the row header 20 pixels right of and 4 pixels
            ' below the row's top-left corner, so row index 0 shows as 1.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)

        End Using
    End Sub

End Class
