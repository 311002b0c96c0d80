' Handles the setup editor for one relay and a signal profile. Key filters limit what can be typed
' into the title and message boxes. The relay action combo shows either set point or band controls
' and swaps the diagram images. Numeric controls write their values into DM600_config slots, and
' the profile functions build and validate the table of points. The value handlers share the
' form-level loading flag: all of them except the relay action combo skip their work while it is
' True. Accepted edits end by showing ToolStripWarning, and profile changes run scale_ranges,
' InputRangedValuesFromSensor and Draw_X_Y_Grid_Profile in that order.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports Microsoft.VisualBasic.FileIO
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Globalization
Imports DotNetUpdater
Imports System.Data
Imports System.Windows.Forms.DataVisualization.Charting
Imports Timer = System.Threading.Timer
Imports System.Drawing.Printing

Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

#Region " strap relay "

    ''' <summary>
    ''' Runs the mode update only outside loading, so a value set while the form is filled from a
    ''' stored configuration is not treated as an edit.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the mode as 0 or 1 in slot 4 of DM600_config.int, read from AdvancedModeCheckBox
    ''' whichever control raised the event.
    ''' </summary>
    Private Sub update_display_mode()
        If AdvancedModeCheckBox.Checked Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If
    End Sub

    ''' <summary>
    ''' Filters typing into the message box. Backspace (8) skips every check and keeps its default
    ''' unhandled state. Codes 47 to 57 (slash and digits), both letter ranges and the listed codes
    ''' 45, 58, 95, 92, 0, 20, 32 and 127 are let through, and any other key is swallowed by setting
    ''' Handled. Example: "!" (33) matches no branch and is dropped, while "-" (45) is kept.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage0.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter as TextBoxmessage0, so a change to the allowed set has to be repeated in every
    ''' copy, including the two title handlers.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the other message boxes.
    ''' </summary>
    Private Sub TextBoxmessage2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the other message boxes.
    ''' </summary>
    Private Sub TextBoxmessage3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage3.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the other message boxes.
    ''' </summary>
    Private Sub TextBoxmessage4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage4.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the other message boxes.
    ''' </summary>
    Private Sub TextBoxmessage5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage5.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the other message boxes.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage6.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the relay setting controls that fit the selected action. Indices 1 to 4 use a single
    ''' set point and 5 and 6 use a pair of bands, with both keeping the dead band. For 5 and 6 the
    ''' set point label is reused as "High Band :" beside the hidden set point box. Any other index
    ''' leaves the controls as they were, apart from the units label, and nothing changes while
    ''' loading.
    ''' </summary>
    Private Sub check_range_config()
        If loading = False Then
            lblOut1ProcessUnits.Visible = True
            If cboRelay_Action.SelectedIndex = 0 Then
                Panelrelay.Visible = False
            ElseIf cboRelay_Action.SelectedIndex = 1 Or cboRelay_Action.SelectedIndex = 2 Or cboRelay_Action.SelectedIndex = 3 Or cboRelay_Action.SelectedIndex = 4 Then
                SetPoint.Visible = True
                lblSetpointA.Visible = True
                HighBand.Visible = False
                LowBand.Visible = False
                ' Clearing the text hides the low band caption for single set point actions
                ' without hiding the label control itself.
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"
                lblDeadBandA.Visible = True
                DeadBand.Visible = True
            ElseIf cboRelay_Action.SelectedIndex = 5 Or cboRelay_Action.SelectedIndex = 6 Then
                SetPoint.Visible = False
                lblSetpointA.Visible = True
                HighBand.Visible = True
                LowBand.Visible = True
                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"
                lblDeadBandA.Visible = True
                DeadBand.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the value handlers, this one has no loading check, so setting the combo while loading
    ''' still updates the panel, the diagrams and the warning strip. Index 0 hides the panel and
    ''' skips check_range_config. Any other index shows the panel before its contents are arranged.
    ''' </summary>
    Private Sub cboTripAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelay_Action.SelectedIndexChanged
        If cboRelay_Action.SelectedIndex = 0 Then
            Panelrelay.Visible = False
        Else
            Panelrelay.Visible = True
            check_range_config()
        End If
        ' Diagram images follow the selection in every case, index 0 included.
        changediagramsrlya()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Picks the relay diagram for the action index: 1 to 6 each map to one resource, while 0 and 7
    ''' clear both the action diagram and the key diagram. The key is shown first and only taken
    ''' down in those two cases, so an index outside 0 to 7 leaves the key shown and the action
    ''' image unchanged.
    ''' </summary>
    Private Sub changediagramsrlya()
        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.rly_dia_key
        If cboRelay_Action.SelectedIndex = 0 Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing
        ElseIf cboRelay_Action.SelectedIndex = 1 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_alarm
        ElseIf cboRelay_Action.SelectedIndex = 2 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_high_control
        ElseIf cboRelay_Action.SelectedIndex = 3 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_alarm
        ElseIf cboRelay_Action.SelectedIndex = 4 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_low_control
        ElseIf cboRelay_Action.SelectedIndex = 5 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_inside
        ElseIf cboRelay_Action.SelectedIndex = 6 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.rly_dia_band_outside
        ElseIf cboRelay_Action.SelectedIndex = 7 Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Sorts the two bands first, so a high value typed below the low one swaps them. Both are then
    ''' written back, since the sort may have changed either control. Example: high set to 10 with
    ''' low at 20 becomes low 10 and high 20, storing floats(6)=10 and floats(7)=20. loading is set
    ''' back to False after the writes.
    ''' </summary>
    Private Sub HighBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBand.ValueChanged
        If loading = False Then
            SortBands_A(1)
            loading = True
            DM600_config.floats(7) = HighBand.Value
            DM600_config.floats(6) = LowBand.Value
            loading = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The set point goes to floats(4) and is not ordered against the bands.
    ''' </summary>
    Private Sub SetPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint.ValueChanged
        If loading = False Then
            DM600_config.floats(4) = SetPoint.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of HighBand_ValueChanged: same sort, then low into floats(6) and high into floats(7),
    ''' then loading cleared.
    ''' </summary>
    Private Sub LowBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBand.ValueChanged
        If loading = False Then
            SortBands_A(2)
            loading = True
            DM600_config.floats(6) = LowBand.Value
            DM600_config.floats(7) = HighBand.Value
            loading = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The dead band goes to floats(5), used by both the set point and the band actions.
    ''' </summary>
    Private Sub DeadBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBand.ValueChanged
        If loading = False Then
            DM600_config.floats(5) = DeadBand.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    'keep the low band below the high band
    Private Sub SortBands_A(ByVal ComboSelection As Integer)
        ' Setting loading before changing the controls stops their ValueChanged handlers from
        ' running the sort and the config writes again while the values are being swapped.
        loading = True
        ' Array.Sort puts the smaller decimal first, so bands(0) becomes the low band whichever
        ' control was edited; equal values stay equal.
        Dim bands() As Decimal = {HighBand.Value, LowBand.Value}
        Array.Sort(bands)
        ' Both selections assign the same way. The argument only picks the branch, and a value
        ' other than 1 or 2 changes nothing.
        If ComboSelection = 1 Then
            LowBand.Value = bands(0)
            HighBand.Value = bands(1)
        ElseIf ComboSelection = 2 Then
            LowBand.Value = bands(0)
            HighBand.Value = bands(1)
        End If
        loading = True
    End Sub

    ''' <summary>
    ''' The title box uses the same character filter as the message boxes.
    ''' </summary>
    Private Sub RelayA_title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Relay_title.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
#End Region
#Region " Simulated chart in setup form "

#End Region
    ''' <summary>
    ''' Same character filter as the relay title box.
    ''' </summary>
    Private Sub RelayB_Title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

#Region " u-tube profile mode "
    'function used export the profile data table to the datagrid
    Function X_Y_Table_Profile() As System.Data.DataTable
        Dim y2 As String 'the y axis format string
        Dim sp_format As Byte 'the data point

        Dim Profile_Table As System.Data.DataTable = New Data.DataTable
        Profile_Table.Clear() 'clear the table from old data
        ' The number of decimals comes from int(14), the index stored by cboDecimalPlaces. Index 6
        ' gives five decimals and index 3 gives two, while any other value, including 0 to 2,
        ' gives one.
        If DM600_config.int(14) = 6 Then
            y2 = "###0.00000"
        ElseIf DM600_config.int(14) = 5 Then
            y2 = "###0.0000"
        ElseIf DM600_config.int(14) = 4 Then
            y2 = "###0.000"
        ElseIf DM600_config.int(14) = 3 Then
            y2 = "###0.00"
        Else
            y2 = "###0.0"
        End If

        ' Two Decimal columns: the input value, headed by input_units, and the process value,
        ' headed "(PV) " plus the unit string from smart_display_tag_manifest.
        Profile_Table.Columns.Add(input_units, GetType(System.Decimal))  'input 1 2 or 3 units
        Profile_Table.Columns.Add("(PV) " & smart_display_tag_manifest.log_unit_string, GetType(System.Decimal)) ' volts measure 
        ' The row count is config_input_byte(2), set by segments_ValueChanged; a count of 0 runs
        ' the loop zero times and returns a table with headers only. Points are stored interleaved
        ' in DM600_config.fp, input then process value, so row 3 reads fp(4) and fp(5). The input
        ' is formatted to three decimals and the process value with y2.
        For sp_format = 1 To CByte(DM600_config.config_input_byte(2)) 'fill the table with set point data
            Profile_Table.Rows.Add(Format(DM600_config.fp((sp_format - 1) * 2), "#0.000"), Format(DM600_config.fp(1 + ((sp_format - 1) * 2)), y2))

        Next
        Return Profile_Table
    End Function
    'date grid draw
    Private Sub DataGridChannel_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
        ' Paints a one-based row number in each row header, e.g. row index 0 shows 1. It uses the
        ' header fore colour and the grid's default font, offset 20 pixels right and 4 down from
        ' the row's top-left corner.
        Using b As SolidBrush = New SolidBrush(DataGridProfile.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridProfile.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub

    ''' <summary>
    ''' Column 0 holds the input value, limited to -273 to 4000 °C, and column 1 holds the process
    ''' value, limited to plus or minus 1e9. A non-numeric or out-of-range entry shows a message and
    ''' sets Cancel, which keeps the cell in edit until corrected. Return skips the later checks for
    ''' that cell.
    ''' </summary>
    Private Sub DataGridChannel_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
        If e.ColumnIndex = 0 Then
            Dim set_point_A As Decimal
            Dim selected As Integer = DataGridProfile.CurrentCellAddress.Y

            ' The numeric test comes first, so the range comparison below only runs on values
            ' IsNumeric accepts.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else
                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If
            set_point_A = CDec(e.FormattedValue)
            ' The limits are inclusive: exactly -273 or 4000 passes, while 4000.1 fails.
            If e.FormattedValue > 4000 Or e.FormattedValue < -273.0 Then
                MessageBox.Show("Value must be between -273 to 4000 °C")
                e.Cancel = True
                Return
            Else
                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If
        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else
                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If
            ' The bounds are inclusive, so 1e9 itself is accepted.
            If e.FormattedValue > 1.0E+9 Or e.FormattedValue < -1.0E+9 Then
                MessageBox.Show("Values must be withing  process range of -1000000000.0 to 1000000000.0 units")
                e.Cancel = True
                Return
            Else
                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If
        End If


    End Sub
    'When changing the profile
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If loading = False Then
            ' The segment count lives in config_input_byte(2), which X_Y_Table_Profile uses as its
            ' row count, so it is stored before the grid is redrawn.
            DM600_config.config_input_byte(2) = Convert.ToInt32(segments.Value)

            ' Same order as the other profile handlers: ranges scaled, then the ranged values,
            ' then the grid.
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            ToolStripWarning.Visible = True
        End If
    End Sub
    'replace control and punctuation characters with spaces
    Function Clean_string(ByVal s As String) As String

        Dim j As Integer = 0
        ' Chr codes 0 to 31, 33 to 47, 91 to 96 and 123 to 255 each become a space. Space, digits,
        ' codes 58 to 64 and both letter ranges are kept. Example: "A-b/1" returns "A b 1". The
        ' length never changes, since each replacement swaps one character for one.
        Clean_string = s
        For j = 0 To 31 : Clean_string = Clean_string.Replace(Chr(j), " ") : Next
        For j = 33 To 47 : Clean_string = Clean_string.Replace(Chr(j), " ") : Next
        For j = 14 To 31 : Clean_string = Clean_string.Replace(Chr(j), " ") : Next
        For j = 91 To 96 : Clean_string = Clean_string.Replace(Chr(j), " ") : Next
        For j = 123 To 255 : Clean_string = Clean_string.Replace(Chr(j), " ") : Next


    End Function
    'when changing the output low
    Private Sub ProfileOutLo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

            ' The low value is kept both in PV_low and in floats(2), so the two agree before
            ' set_display_relay and the rescaling run.
            PV_low = ProfileOutLo.Value
            DM600_config.floats(2) = PV_low
            set_display_relay()
            scale_ranges()
            InputRangedValuesFromSensor()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
        End If

    End Sub

    Private Sub ProfileOutHi_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True

            ' As with the low value, PV_high and floats(3) are set together before the display and
            ' profile are rescaled.
            PV_high = ProfileOutHi.Value
            DM600_config.floats(3) = PV_high
            set_display_relay()
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
        End If

    End Sub


    Private Sub cboDecimalPlaces_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDecimalPlaces.SelectedIndexChanged
        If loading = False Then

            ' Stores the combo index itself, not a digit count, which X_Y_Table_Profile maps from
            ' indices 3 to 6 onto two to five decimals. set_display_range(1) runs before the usual
            ' rescale and redraw sequence.
            DM600_config.int(14) = cboDecimalPlaces.SelectedIndex

            set_display_range(1)
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            ToolStripWarning.Visible = True

        End If

    End Sub

#End Region
End Class
