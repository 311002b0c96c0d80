' Loads the device configuration held in hart_device_block_comms, HART_PROFILE_CONFIG and
' hpsSlaveInfo into the editor form. It sets values, checks radio buttons and chooses which panels
' show for PV scaling mode, wiring, preset input and output, cold junction and NAMUR.
' config_to_editor stops Timer1 while it runs and raises the loading flag around most control
' updates, and every change handler shown here shows Warning only when loading is False. The
' profile grid is rebuilt from pairs of floats in HART_PROFILE_CONFIG.fp, one row per configured
' segment, and its row numbers are painted by hand.
Imports System.Drawing.Color
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA210
    Inherits System.Windows.Forms.Form

    Private Sub config_to_editor()

        Dim ComInterval As UInteger = 115200000
        Dim ComInterval_idle As UInteger = 1920000
        Dim ComInterval_Main As UInteger = 32000

        ' Timer1 stays off for the whole load and is switched back on only as the last step, after
        ' the grid is drawn.
        Timer1.Enabled = False
        ' text box info

        TextboxTag.Text = message_data.tag.TrimEnd

        ' Poll address 0 sets the bit of value 4 in deviceMask and writes 0 to hart_int(12). Any
        ' other address clears that bit and writes 1. For example, a mask of 7 becomes 3. The same
        ' bit is read back further down to decide Panel_Loop_output visibility.
        If hart_device_block_comms.poll_address = 0 Then
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask Or 4L
            hart_device_block_comms.hart_int(12) = 0

            Panel_Loop_output.Visible = True
        Else
            ' clear it
            hart_device_block_comms.deviceMask = hart_device_block_comms.deviceMask And 251L ' clear it
            hart_device_block_comms.hart_int(12) = 1

            Panel_Loop_output.Visible = False
        End If


        ' Raised before the numeric controls are filled so that handlers testing the flag treat
        ' these writes as loads, not user edits. Each PV branch below clears it again, so the
        ' wiring radio buttons are set while loading is False.
        loading = True

        filter.Value = (hart_device_block_comms.hart_float(0))
        Setpoint.Value = hart_device_block_comms.hart_float(1)

        SensorOffset.Value = hart_device_block_comms.hart_float(2)
        SensorOffset_2.Value = hart_device_block_comms.hart_float(12)

        FixedCJ_value.Value = hart_device_block_comms.hart_float(5)

        ' Loop scaling
        MinLoopCurrent.Value = hart_device_block_comms.hart_float(6)
        MaxLoopCurrent.Value = hart_device_block_comms.hart_float(7)

        ' Preset out put
        PresetOutputValue.Value = hart_device_block_comms.hart_float(8)

        PVLow.Value = hart_device_block_comms.hart_float(10)
        PVHigh.Value = hart_device_block_comms.hart_float(11)

        ' loop scale output
        If hart_device_block_comms.hart_int(0) = 0 Then
            ' A hart_int(0) of zero shows the loop range and hides the preset value. The Preset
            ' out put block further down decides the same panels again from the same value and
            ' also sets the checkbox. There, only a value of exactly 1 shows the preset, while
            ' here any nonzero value does.
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        Else
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        End If

        ' scale PV
        If (HART_PROFILE_CONFIG.config_input_byte(1) = 0) Then
            ' config_input_byte(1) selects the PV mode. 0 means no scaling (range labels only), 1
            ' means linear scaling (PanelScaling and units), and any other value means a segmented
            ' profile (segments panel and grid). Each branch first calls
            ' update_for_PV_signal_load.
            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False

            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True
            CboPVUnits.Visible = False
            lblInfoProcessUnits.Visible = False
            ' PV Selection
            loading = True
            ScaleOff.Checked = True
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = False

            loading = False
        ElseIf (HART_PROFILE_CONFIG.config_input_byte(1) = 1) Then

            update_for_PV_signal_load()
            PanelScaling.Visible = True
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True

            ' PV Selection
            loading = True

            ScaleOff.Checked = False
            ScaleOn.Checked = True
            ScalieProfileOn.Checked = False



            loading = False
        Else

            update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = True
            DataGridChannel.Visible = True
            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True
            ' PV Selection
            loading = True
            ScaleOff.Checked = False
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = True


            loading = False
        End If

        ' wiring selection
        If hart_device_block_comms.hart_int(1) = 2 Then  'E1 -E3
            ' hart_int(1) of 2 selects 2-wire and 1 selects 4-wire. Every other value falls
            ' through to 3-wire.
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = True
            RadioButton4Wire.Checked = False

        ElseIf hart_device_block_comms.hart_int(1) = 1 Then     ' E1 -E1 - E2
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = True
        Else   ' E1-E3- E2

            RadioButton3Wire.Checked = True
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = False

        End If

        ' preset input
        loading = True
        ' A nonzero hart_int(2) means preset input. The sensor configuration and selection panels
        ' are hidden, and the SensorA/SensorB text is dimmed to a light blue. Zero restores them
        ' with black text.
        If hart_device_block_comms.hart_int(2) = 0 Then ' zero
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

        SensorA_Fail.Value = hart_device_block_comms.hart_float(3)
        SensorB_fail.Value = hart_device_block_comms.hart_float(4)


        ' Re-reads the deviceMask bit set or cleared at the start, so Panel_Loop_output ends up
        ' matching the poll-address decision. The loading toggles in between leave the flag False.
        If (hart_device_block_comms.deviceMask And 4L) <> 0 Then

            loading = True
            loading = False

            Panel_Loop_output.Visible = True
        Else
            loading = True
            loading = False

            Panel_Loop_output.Visible = False
        End If

        'Coordination of cold junction
        If (hart_device_block_comms.hart_int(4) = 0) Then
            ' hart_int(4) of zero picks automatic cold junction. Any other value picks fixed, and
            ' only then is the fixed value field shown.
            RadioButtonCJAuto.Checked = True
            FixedCJ_value.Visible = False

        Else
            RadioButtonCJFixed.Checked = True
            FixedCJ_value.Visible = True
        End If


        ' Preset out put
        If hart_device_block_comms.hart_int(0) = 1 Then  ' enable
            PresetOutputcheckBox.Checked = True
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        Else  ' default
            PresetOutputcheckBox.Checked = False
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        End If

        ' NAMUR
        If hart_device_block_comms.hart_int(10) = 1 Then  ' enable
            ' The NAMUR box is checked only when hart_int(10) is exactly 1, and shown only when
            ' the device software revision is 3 or higher.
            CheckBoxNamur43.Checked = True
        Else
            CheckBoxNamur43.Checked = False
        End If

        If hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True
        Else
            CheckBoxNamur43.Visible = False
        End If
        ' Raised again so the sensor selection and segment count are set as loads. hart_int(5) is
        ' used directly as SelectedIndex, so it must be a valid item index or the ComboBox throws.
        loading = True

        'CBo pv
        CboSelectSensor.SelectedIndex = hart_device_block_comms.hart_int(5)

        ' CByte throws an OverflowException if hart_int(7) is outside 0 to 255.
        device_status = CByte(hart_device_block_comms.hart_int(7))

        segments.Value = HART_PROFILE_CONFIG.config_input_byte(2)
        ' Must be cleared before Draw_X_Y_Grid_1, which does nothing while loading is True.
        loading = False

        Draw_X_Y_Grid_1()

        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' Empties the tag box and hands the rest of the clearing to clear_process_data.
    ''' </summary>
    Private Sub reset_form()
        ' text box info

        TextboxTag.Text = ""
        clear_process_data()

    End Sub

    ''' <summary>
    ''' This and the following handlers mark unsaved changes by showing Warning, but only when the
    ''' change did not come from a load.
    ''' </summary>
    Private Sub TextboxTag_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxTag.TextChanged
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub
    Private Sub TextboxDescription_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub
    Private Sub TagDateDay_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub
    Private Sub TagDatemonth_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub
    Private Sub TagDateyear_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub
    Private Sub TextBoxLongTag_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub
    Private Sub FinalAssyNumber_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TextBoxMessage_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Sets loading around showing Warning; the flag ends False either way.
    ''' </summary>
    Private Sub CurrentDate_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            loading = True
            Warning.Visible = True
            loading = False
        End If
    End Sub

    Private Sub CurrentTime_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            loading = True
            Warning.Visible = True
            loading = False
        End If
    End Sub

    Private Sub LastSetDate_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub

    Private Sub LastSetTime_TextChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then

            Warning.Visible = True
        End If
    End Sub

    Private Sub TimePicker_ValueChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Config byte 3 chooses the TV units: 0 gives ohms and anything else gives mV. The range label
    ''' is then set twice, and the second write from CboPVUnits wins. That combo must have a
    ''' selected item, or ToString is called on Nothing.
    ''' </summary>
    Private Sub updateSensorRange()


        If TX_CONFIG.config_input_byte(3) = 0 Then

            TV_units = "ohms"
        Else
            TV_units = "mV"
        End If

        lblPV_Out_Range_Units.Text = PV_units

        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString


    End Sub
    ''' <summary>
    ''' Each unit radio handler refreshes the range units label and flags an unsaved change, outside
    ''' loading only.
    ''' </summary>
    Private Sub units_c_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True

        End If
    End Sub
    Private Sub units_f_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True

        End If
    End Sub
    Private Sub units_k_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True

        End If
    End Sub
    Private Sub units_r_CheckedChanged(sender As System.Object, e As System.EventArgs)

        If loading = False Then
            updateSensorRange()
            Warning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Only toggles the preset value field. Unlike config_to_editor, it leaves Panel_Loop_Range as
    ''' it is.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If loading = False Then

            If PresetOutputcheckBox.Checked = True Then
                PresetOutputValue.Visible = True
            Else
                PresetOutputValue.Visible = False
            End If

        End If
    End Sub


    ' xy table 1 
    Public Sub Draw_X_Y_Grid_1()
        ' The header font is replaced with a regular-style copy of PanelProfile's font. The old
        ' font is disposed only when it is not one of the panel or grid fonts still in use.
        If loading = False Then
            Dim oldHeaderFont As Font = DataGridChannel.ColumnHeadersDefaultCellStyle.Font
            DataGridChannel.ColumnHeadersDefaultCellStyle.Font = New Font(PanelProfile.Font, FontStyle.Regular)
            If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot PanelProfile.Font AndAlso oldHeaderFont IsNot DataGridChannel.Font AndAlso oldHeaderFont IsNot DataGridChannel.DefaultCellStyle.Font Then oldHeaderFont.Dispose()
            ' Binding a new table regenerates the columns, so widths, colours and the ascending
            ' sort on the first column are reapplied after each bind.
            DataGridChannel.DataSource = X_Y_Table()
            DataGridChannel.Columns(0).Width = 60
            DataGridChannel.Columns(0).DefaultCellStyle.ForeColor = Blue
            DataGridChannel.Columns(1).Width = 140
            DataGridChannel.Columns(1).DefaultCellStyle.ForeColor = Color.Crimson
            DataGridChannel.Sort(DataGridChannel.Columns(0), ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Builds the profile table with two Decimal columns, named from profile_input_Units and "(PV)
    ''' " plus PV_units. Row n takes x from fp(2n-2) and PV from fp(2n-1), so 3 segments read fp(0)
    ''' to fp(5). A segment count of 0 gives an empty table. Values are formatted to one and two
    ''' decimals before conversion to Decimal.
    ''' </summary>
    Public Function X_Y_Table() As DataTable

        Dim rows As Byte
        Dim table As DataTable = New DataTable
        table.Clear()

        'Adding the Columns.
        table.Columns.Add(profile_input_Units, GetType(Decimal))
        table.Columns.Add("(PV) " + PV_units, GetType(Decimal))
        'Adding the Rows.

        Dim inc As Integer = 1
        Dim highest As Byte
        highest = HART_PROFILE_CONFIG.config_input_byte(2)
        For rows = CByte(inc) To highest
            table.Rows.Add(Format(HART_PROFILE_CONFIG.fp((rows - 1) * 2 + 0), "#0.0"), Format(HART_PROFILE_CONFIG.fp((rows - 1) * 2 + 1), "######0.00"))
        Next

        Return table
    End Function
    ''' <summary>
    ''' A header click rebuilds the grid from HART_PROFILE_CONFIG. It always ends sorted ascending
    ''' by the first column, and any edits in the old table are dropped.
    ''' </summary>
    Private Sub DataGridChannel_ColumnHeaderMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridChannel.ColumnHeaderMouseClick
        Draw_X_Y_Grid_1()

    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in the row header colour, offset 20 and 4 pixels into the row, so
    ''' row index 0 shows 1.
    ''' </summary>
    Private Sub DataGridChannel_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(CultureInfo.CurrentUICulture)), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub


End Class
