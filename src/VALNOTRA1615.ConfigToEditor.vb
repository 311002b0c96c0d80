Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unit text for the process variable. It forms the header of the second column built by
    ''' X_Y_Table, so it must be set before the grid is drawn.
    ''' </summary>
    Dim PV_units As String
    ''' <summary>
    ''' Set by updateSensorRange from TX_CONFIG.config_input_byte(3): "ohms" when that byte is 0,
    ''' "mV" otherwise.
    ''' </summary>
    Dim TV_units As String
    ''' <summary>
    ''' Holds the byte copied from hart_int(7) at the end of config_to_editor.
    ''' </summary>
    Dim device_status As Byte
    ''' <summary>
    ''' Becomes the header of the first grid column in X_Y_Table.
    ''' </summary>
    Dim profile_input_Units As String

    Friend WithEvents Setpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorA_Fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorB_fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents CboSelectSensor As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton4Wire As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3Wire As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2Wire As System.Windows.Forms.RadioButton
    Friend WithEvents PanelProfile As System.Windows.Forms.Panel
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInfoProcessUnits As System.Windows.Forms.Label
    Friend WithEvents LblInfoProcessRange As System.Windows.Forms.Label
    Friend WithEvents PanelScaling As System.Windows.Forms.Panel
    Friend WithEvents CboPVUnits As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_Loop_output As System.Windows.Forms.Panel
    Friend WithEvents MinLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents MaxLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPV_Out_Range_Units As System.Windows.Forms.Label

#Region "Load config"
    ''' <summary>
    ''' Copies the values held in hart_int, hart_float, HART_PROFILE_CONFIG and message_data into
    ''' the editor controls and decides which panels show. Timer1 is stopped for the whole load and
    ''' restarted only after the grid is redrawn, so its Tick handler cannot run against half-filled
    ''' controls.
    ''' </summary>
    Private Sub config_to_editor()

        Timer1.Enabled = False

        TextboxTag.Text = message_data.tag.TrimEnd()

        ' Only poll address 0 shows the loop-output panel, and bit 4 of deviceMask records this.
        ' With deviceMask 3, address 0 gives 3 Or 4 = 7. Any other address gives 7 And 251 = 3,
        ' since 251 has every bit set except 4.
        If poll_address = 0 Then
            deviceMask = deviceMask Or 4
            hart_int(12) = 0
            Panel_Loop_output.Visible = True

        Else
            deviceMask = deviceMask And 251
            hart_int(12) = 1

            Panel_Loop_output.Visible = False
        End If

        ' While loading is True the change handlers below skip showing Warning, so filling
        ' controls from device data is not taken for a user edit.
        loading = True

        ' Each NumericUpDown throws ArgumentOutOfRangeException if the value assigned lies outside
        ' its Minimum..Maximum, so the control limits must cover every value the device can
        ' report.
        filter.Value = hart_float(0)
        Setpoint.Value = hart_float(1)
        SensorOffset.Value = hart_float(2)

        SensorOffset_2.Value = hart_float(12)
        FixedCJ_value.Value = hart_float(5)

        MinLoopCurrent.Value = hart_float(6)  ' 4ma
        MaxLoopCurrent.Value = hart_float(7)  ' 20ma
        PresetOutputValue.Value = hart_float(8)
        PVLow.Value = hart_float(10)  ' 4ma
        PVHigh.Value = hart_float(11)  ' 20ma

        ' hart_int(0) = 0 shows the loop range panel; any other value shows the preset output
        ' value instead.
        If hart_int(0) = 0 Then

            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False

        Else

            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True

        End If

        ' config_input_byte(1) picks the PV mode: 0 shows only the range labels, 1 shows the
        ' scaling panel with unit choice, and every other value shows the segment count and the
        ' X/Y grid. In each case the matching radio button is checked inside a loading = True
        ' block so its handler stays quiet.
        If HART_PROFILE_CONFIG.config_input_byte(1) = 0 Then

            Me.update_for_PV_signal_load()
            PanelScaling.Visible = False
            PanelSegments.Visible = False
            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True
            CboPVUnits.Visible = False
            lblInfoProcessUnits.Visible = False
            loading = True
            ScaleOff.Checked = True
            ScaleOn.Checked = False
            ScalieProfileOn.Checked = False
            loading = False

        ElseIf HART_PROFILE_CONFIG.config_input_byte(1) = 1 Then

            Me.update_for_PV_signal_load()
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
        Else

            Me.update_for_PV_signal_load()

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


        ' hart_int(1) selects wiring: 2 checks the 2-wire button, 1 checks the 4-wire button, and
        ' any other value, such as 0 or 3, falls back to 3-wire.
        If hart_int(1) = 2 Then
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = True
            RadioButton4Wire.Checked = False
        ElseIf hart_int(1) = 1 Then
            RadioButton3Wire.Checked = False
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = True
        Else
            RadioButton3Wire.Checked = True
            RadioButton2Wire.Checked = False
            RadioButton4Wire.Checked = False
        End If

        loading = True
        ' A nonzero hart_int(2) means a preset input. The sensor panels are hidden and the
        ' SensorA/SensorB captions are drawn in a pale blue instead of black.
        If hart_int(2) = 0 Then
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

        SensorA_Fail.Value = hart_float(3)
        SensorB_fail.Value = hart_float(4)

        If deviceMask And 4 Then
            loading = True
            loading = False
            Panel_Loop_output.Visible = True
        Else

            loading = True
            loading = False

            Panel_Loop_output.Visible = False

        End If

        ' hart_int(4) = 0 selects the automatic cold junction. Any other value selects the fixed
        ' value and shows FixedCJ_value, which was already filled from hart_float(5).
        If hart_int(4) = 0 Then
            RadioButtonCJAuto.Checked = True
            FixedCJ_value.Visible = False
        Else
            RadioButtonCJFixed.Checked = True
            FixedCJ_value.Visible = True
        End If

        If hart_int(0) = 1 Then

            PresetOutputcheckBox.Checked = True
            Panel_Loop_Range.Visible = False
            PresetOutputValue.Visible = True
        Else

            PresetOutputcheckBox.Checked = False
            Panel_Loop_Range.Visible = True
            PresetOutputValue.Visible = False
        End If


        ' Only the value 1 checks the NAMUR 43 box, and the box itself is shown only when the
        ' device's software revision level is 3 or higher.
        If hart_int(10) = 1 Then
            CheckBoxNamur43.Checked = True
        Else
            CheckBoxNamur43.Checked = False
        End If

        If hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel >= 3 Then
            CheckBoxNamur43.Visible = True
        Else
            CheckBoxNamur43.Visible = False
        End If

        loading = True
        ' SelectedIndex throws if hart_int(5) is not a valid index into the combo's items, so the
        ' list must hold an entry for each sensor code.
        CboSelectSensor.SelectedIndex = hart_int(5)
        loading = False
        device_status = hart_int(7)

        ' Shows the segment count. This is the same byte that bounds the row loop in X_Y_Table.
        segments.Value = HART_PROFILE_CONFIG.config_input_byte(2)
        loading = False


        ' loading must be False here, because Draw_X_Y_Grid_1 does nothing while it is True.
        Draw_X_Y_Grid_1()
        Timer1.Enabled = True

    End Sub
#End Region

#Region "ClearScreen"
    ''' <summary>
    ''' Blanks the tag box and hands the rest of the clearing to clear_process_data.
    ''' </summary>
    Private Sub reset_form()
        'make sure that the screen displays nothing
        TextboxTag.Text = ""

        clear_process_data()

    End Sub
#End Region


#Region "Changevalues"

    ''' <summary>
    ''' Shows the Warning label when the user edits the tag. Edits made while loading is True, as
    ''' during config_to_editor, leave it hidden. The handlers below follow the same pattern.
    ''' </summary>
    Private Sub TextboxTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxTag.TextChanged
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TextboxDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TagDateDay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TagDatemonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TagDateyear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TextBoxLongTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub FinalAssyNumber_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TextBoxMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' loading is raised while the warning is shown and dropped right after, so it is False again
    ''' when the handler returns.
    ''' </summary>
    Private Sub CurrentDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            loading = True
            Warning.Visible = True

            loading = False
        End If
    End Sub

    Private Sub CurrentTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            loading = True
            Warning.Visible = True
            loading = False
        End If
    End Sub


    Private Sub LastSetDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If

    End Sub

    Private Sub LastSetTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    Private Sub TimePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            Warning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Recomputes the unit text after a temperature-unit change.
    ''' </summary>
    Private Sub updateSensorRange()
        If TX_CONFIG.config_input_byte(3) = 0 Then
            TV_units = "ohms"
        Else
            TV_units = "mV"
        End If
        lblPV_Out_Range_Units.Text = PV_units
        ' The label ends up showing the item selected in CboPVUnits. If nothing is selected,
        ' SelectedItem is Nothing and ToString throws.
        lblPV_Out_Range_Units.Text = CboPVUnits.SelectedItem.ToString

    End Sub

    ''' <summary>
    ''' Each unit handler refreshes the range units and then flags the unsaved change, but only
    ''' outside a load.
    ''' </summary>
    Private Sub units_c_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_f_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True

        End If
    End Sub

    Private Sub units_k_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    Private Sub units_r_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            updateSensorRange()
            Warning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the preset-output logic in config_to_editor: checked shows the preset value,
    ''' unchecked shows the loop range.
    ''' </summary>
    Private Sub PresetOutputcheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loading = False Then
            If PresetOutputcheckBox.Checked Then
                PresetOutputValue.Visible = True
                Panel_Loop_Range.Visible = False
            Else
                PresetOutputValue.Visible = False
                Panel_Loop_Range.Visible = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the X/Y grid from HART_PROFILE_CONFIG on each call. Binding a fresh DataTable
    ''' regenerates the columns, which is why the widths, colours and sort are reapplied after every
    ''' bind.
    ''' </summary>
    Public Sub Draw_X_Y_Grid_1()

        If loading = False Then

            Dim oldHeaderFont As Font = DataGridChannel.ColumnHeadersDefaultCellStyle.Font
            DataGridChannel.ColumnHeadersDefaultCellStyle.Font = New Font(PanelProfile.Font, FontStyle.Regular)
            ' The old header font is disposed only when it is not the same object as the panel,
            ' grid or default cell font, because disposing a font still used by another control
            ' would break its drawing.
            If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot PanelProfile.Font AndAlso oldHeaderFont IsNot DataGridChannel.Font AndAlso oldHeaderFont IsNot DataGridChannel.DefaultCellStyle.Font Then oldHeaderFont.Dispose()
            DataGridChannel.DataSource = X_Y_Table()

            DataGridChannel.Columns(0).Width = 60
            DataGridChannel.Columns(0).DefaultCellStyle.ForeColor = Color.Blue
            DataGridChannel.Columns(1).Width = 140
            DataGridChannel.Columns(1).DefaultCellStyle.ForeColor = Color.Crimson
            ' Rows are sorted ascending by the input value in column 0.
            DataGridChannel.Sort(DataGridChannel.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Builds the table by assigning to the function name, so that table is the return value. Its
    ''' two Decimal columns are named from profile_input_Units and PV_units.
    ''' </summary>
    Function X_Y_Table() As DataTable
        Dim ix As Byte
        X_Y_Table = New DataTable
        X_Y_Table.Clear()

        X_Y_Table.Columns.Add(profile_input_Units, GetType(Decimal))
        X_Y_Table.Columns.Add("(PV) " + PV_units, GetType(Decimal))

        ' Points are stored interleaved in fp. For point ix, the input is at (ix - 1) * 2 and the
        ' PV follows right after, so point 3 reads fp(4) and fp(5). A segment count of 0 leaves
        ' the table empty.
        For ix = 1 To HART_PROFILE_CONFIG.config_input_byte(2)

            ' Format rounds the input to one decimal and the PV to two before the text is stored
            ' in the Decimal columns, so an input of 12.345 shows as 12.3.
            X_Y_Table.Rows.Add(Format(HART_PROFILE_CONFIG.fp((ix - 1) * 2), "#0.0"), Format(HART_PROFILE_CONFIG.fp(1 + (ix - 1) * 2), "######0.00"))
        Next

    End Function

    ''' <summary>
    ''' Any header click rebuilds the table and reapplies the ascending sort on the first column.
    ''' </summary>
    Private Sub DataGridChannel_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridChannel.ColumnHeaderMouseClick
        Draw_X_Y_Grid_1()
    End Sub

    ''' <summary>
    ''' Paints a one-based row number in each row header, 20 pixels right and 4 pixels down from the
    ''' row's top-left corner, so row index 0 is labelled 1.
    ''' </summary>
    Private Sub DataGridChannel_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel.RowPostPaint

        ' The brush uses the row-header text colour and is disposed after each row is painted.
        Using b As SolidBrush = New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub

#End Region
End Class
