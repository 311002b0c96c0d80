' Keeps the device configuration arrays on DM600_config in step with the editor controls on the
' DM650RT form, and rebuilds the profile grid from those arrays. Value-change handlers write a
' control's value into a fixed slot of floats, int or config_input_byte. Handlers that change the
' range or segment count then call scale_ranges, InputRangedValuesFromSensor and the grid redraws,
' in that order, and show ToolStripWarning. Every handler first checks the shared loading flag, so
' filling controls from the configuration does not write the values back. Draw_X_Y_Grid_Profile
' sets loading itself around the grid rebind, and the same flag silences the profile grid's
' CellValidating handler.
Imports System.ComponentModel
Imports System.Data
Imports System.Globalization
Imports System.Drawing.Drawing2D

Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reacts only to user changes: while loading is set, nothing is written and the warning stays
    ''' hidden.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub
    Private Sub update_display_mode()

        ' Stores the combo's zero-based index, not its text, in int slot 4. An empty selection
        ' gives -1.
        Smart_Display_comms.DM600_config.int(4) = CboAdvancedDisplayAction.SelectedIndex

    End Sub

    ''' <summary>
    ''' Backspace (code 8) skips the filter, so Handled keeps its default of False and the key goes
    ''' through. Any other key is accepted only if its code falls in one of the listed sets and is
    ''' rejected otherwise.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage0.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            ' Codes 47 to 57 are '/' and the digits 0 to 9.
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage0.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage1.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage0.
    ''' </summary>
    Private Sub TextBoxmessage2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage2.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage0.
    ''' </summary>
    Private Sub TextBoxmessage3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage3.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage0.
    ''' </summary>
    Private Sub TextBoxmessage4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage4.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage0.
    ''' </summary>
    Private Sub TextBoxmessage5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage5.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage0.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage6.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the relay editor between band mode and single-setpoint mode, based on the relay
    ''' action index. Index 4 or 5 selects band mode. It does nothing while loading is set.
    ''' </summary>
    Private Sub check_range_config()
        If loading = False Then
            ' In band mode the two band spinners replace SetPoint, and the existing labels are
            ' relabelled. lblHighBandA reads "Low Band :" and lblSetpointA reads "High Band :".
            If cboRelay_Action.SelectedIndex = 4 Or cboRelay_Action.SelectedIndex = 5 Then
                SetPoint.Visible = False
                HighBand.Visible = True
                LowBand.Visible = True
                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"
            Else
                ' Any other action index goes back to a single set point and blanks the second
                ' label.
                SetPoint.Visible = True
                HighBand.Visible = False
                LowBand.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"
            End If
        End If
    End Sub
    Private Sub HighBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBand.ValueChanged
        If loading = False Then
            ' The upper band value goes into floats slot 7. Slots 4 to 7 hold set point, dead
            ' band, low band and high band.
            DM600_config.floats(7) = HighBand.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub SetPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint.ValueChanged
        If loading = False Then
            ' The set point goes into floats slot 4.
            DM600_config.floats(4) = SetPoint.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub LowBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBand.ValueChanged
        If loading = False Then
            ' The lower band value goes into floats slot 6.
            DM600_config.floats(6) = LowBand.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub DeadBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBand.ValueChanged
        If loading = False Then
            ' The dead band goes into floats slot 5. It is stored the same way in both relay
            ' modes.
            DM600_config.floats(5) = DeadBand.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the message text boxes.
    ''' </summary>
    Private Sub RelayA_title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the message text boxes.
    ''' </summary>
    Private Sub RelayB_Title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
                e.Handled = False
            elseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
                e.Handled = False
            ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the profile grid from the current configuration, then restyles and sorts it. It is
    ''' skipped while loading is set.
    ''' </summary>
    Public Sub Draw_X_Y_Grid_Profile()
        If loading = False Then

            ' Gives the headers a fresh regular-weight copy of the form font. The previous header
            ' font is disposed only when it is not also the form's, the grid's or the default cell
            ' font, so a font still in use elsewhere is never disposed.
            Dim oldHeaderFont As Font = DataGridProfile.ColumnHeadersDefaultCellStyle.Font
            DataGridProfile.ColumnHeadersDefaultCellStyle.Font = New Font(Me.Font, FontStyle.Regular)
            If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot Me.Font AndAlso oldHeaderFont IsNot DataGridProfile.Font AndAlso oldHeaderFont IsNot DataGridProfile.DefaultCellStyle.Font Then oldHeaderFont.Dispose()

            ' loading is raised while the DataSource is swapped, so the loading-guarded handlers,
            ' including CellValidating1, ignore the rebind. It is lowered again before styling.
            loading = True 'don't trigger any value change feedbacks
            DataGridProfile.DataSource = X_Y_Table_Profile()
            loading = False

            ' Column 0 holds the signal in mA and shows three decimals. Column 1 holds the process
            ' value and uses display_format_string, so a decimal-places change shows up on the
            ' next redraw.
            DataGridProfile.Columns(0).Width = 60 : DataGridProfile.Columns(0).DefaultCellStyle.ForeColor = Color.Blue : DataGridProfile.Columns(0).DefaultCellStyle.Format = "n3"
            DataGridProfile.Columns(1).Width = 140
            DataGridProfile.Columns(1).DefaultCellStyle.ForeColor = System.Drawing.Color.Crimson
            DataGridProfile.Columns(1).DefaultCellStyle.Format = display_format_string
            ' Rows are shown in ascending signal order, whatever order the points have in fp.
            DataGridProfile.Sort(DataGridProfile.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub
    ''' <summary>
    ''' Builds a two-column table of the profile points. Each point is a signal value paired with
    ''' its process value.
    ''' </summary>
    Function X_Y_Table_Profile() As DataTable
        Dim dt As New DataTable
        dt.Clear()
        dt.Columns.Add("mA", GetType(Decimal))
        ' The second header carries the unit string from smart_display_tag_manifest.
        dt.Columns.Add("(PV) " & smart_display_tag_manifest.log_unit_string, GetType(Decimal))
        Dim y As Integer = 1
        ' The point count comes from config_input_byte slot 2, which segments_ValueChanged writes.
        ' A count of 0 makes the loop run no times, which returns an empty table with both
        ' columns.
        Dim number_of_segments As Byte = DM600_config.config_input_byte(2)
        For i As Byte = y To number_of_segments
            ' fp holds the points as interleaved pairs: point i uses fp(2(i-1)) for the signal and
            ' the next slot for the process value. With 3 points, the rows come from fp(0)/fp(1),
            ' fp(2)/fp(3) and fp(4)/fp(5). Each value is formatted to three decimals before being
            ' stored in the Decimal column.
            dt.Rows.Add(Format((DM600_config.fp((i - 1) * 2)), "#0.000"), Format((DM600_config.fp(1 + (i - 1) * 2)), "#0.000"))
        Next
        Return dt
    End Function
    ''' <summary>
    ''' Redraws the grid, which also restores the ascending sort on column 0.
    ''' </summary>
    Private Sub DataGridChannel_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Draw_X_Y_Grid_Profile()
    End Sub
    ''' <summary>
    ''' Paints the row index plus one at a fixed offset of 20 by 4 from the row's top-left corner,
    ''' in the row header's text colour. The brush is disposed after each row.
    ''' </summary>
    Private Sub DataGridChannel_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)

        Using b As SolidBrush = New SolidBrush(DataGridProfile.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(CultureInfo.CurrentUICulture)),
                DataGridProfile.DefaultCellStyle.Font,
                b, e.RowBounds.Location.X + 20,
                e.RowBounds.Location.Y + 4)
        End Using
    End Sub
    ''' <summary>
    ''' Checks an edited cell before it is committed. Setting e.Cancel keeps the editor open on the
    ''' rejected text.
    ''' </summary>
    Private Sub DataGridChannel_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
        ' Column 0 must be numeric and within -273 to 4000. For example, 5000 shows the range
        ' message and is refused.
        If e.ColumnIndex = 0 Then ' temperature- right
            Dim currentcell_location As Point = DataGridProfile.CurrentCellAddress
            Dim cell_row As Integer = currentcell_location.Y
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                Dim SIGNAL_in_low_right As Decimal = CDec(e.FormattedValue)
                ' FormattedValue is an Object here, so this comparison is late-bound and numeric.
                If e.FormattedValue > 4000 Or e.FormattedValue < -273.0 Then
                    MessageBox.Show("Value must be between -273 to 4000 °C")
                    e.Cancel = True
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If

            End If
        End If
        ' Column 1 must be numeric and within plus or minus 1000000000.
        If e.ColumnIndex = 1 Then  '1 target value
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                If e.FormattedValue > 1000000000.0 Or e.FormattedValue < -1000000000.0 Then
                    MessageBox.Show("Values must be withing  process range of -1000000000.0 to 1000000000.0 units")
                    e.Cancel = True
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Stores the new point count first, because X_Y_Table_Profile reads config_input_byte slot 2
    ''' when the grid is rebuilt a few lines later.
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If loading = False Then
            DM600_config.config_input_byte(2) = Convert.ToInt32(segments.Value)
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Trims the units text on focus. If the trim changes the text, this raises TextChanged, which
    ''' then runs the full update below.
    ''' </summary>
    Private Sub PV_Units_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_Units.GotFocus
        If loading = False Then
            PV_Units.Text = PV_Units.Text.Trim
        End If
    End Sub

    ''' <summary>
    ''' Stores a cleaned copy of the units in DM650RT_Process_units, leaving the text box unchanged.
    ''' It then rescales and redraws both grids.
    ''' </summary>
    Private Sub PV_Units_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_Units.TextChanged
        If loading = False Then
            DM650RT_Process_units = Clean_string(PV_Units.Text)
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Replaces unwanted characters with spaces, one for one, so the length never changes.
    ''' Characters that survive are space, '/', digits, ':' to '@', and the letters A to Z and a to
    ''' z. For example, "m^3/s" becomes "m 3/s" and "deg.C" becomes "deg C".
    ''' </summary>
    Function Clean_string(ByVal s As String) As String
        Dim cleaned As String = s
        Dim l As Integer = 0
        Dim i As Integer
        ' Codes 0 to 31 are control characters.
        For l = 0 To 31
            cleaned = cleaned.Replace(Chr(l), " ")
        Next
        ' Codes 33 to 46 are punctuation from '!' to '.'.
        For i = 33 To 46
            cleaned = cleaned.Replace(Chr(i), " ")
        Next
        ' This range lies inside the first loop's range, so by now those codes are already gone.
        For i = 14 To 31
            cleaned = cleaned.Replace(Chr(i), " ")
        Next
        ' Codes 91 to 96 are '[' '\' ']' '^' '_' and the backtick. Note that '\' and '_' are
        ' allowed by the key filters but removed here.
        For i = 91 To 96
            cleaned = cleaned.Replace(Chr(i), " ")
        Next
        ' Codes 123 to 255 cover '{' onwards and everything above ASCII, mapped through Chr.
        For j = 123 To 255
            cleaned = cleaned.Replace(Chr(j), " ")
        Next
        Return cleaned
    End Function


    ''' <summary>
    ''' The low end of the output range goes into PV_low and floats slot 2 before scale_ranges runs,
    ''' so the rescale and both redraws use the new value.
    ''' </summary>
    Private Sub ProfileOutLo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If loading = False Then

            ToolStripWarning.Visible = True
            PV_low = ProfileOutLo.Value
            DM600_config.floats(2) = PV_low
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    ''' <summary>
    ''' The high end of the output range goes into PV_high and floats slot 3, with the same rescale
    ''' and redraw order as the low end.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            PV_high = ProfileOutHi.Value
            DM600_config.floats(3) = PV_high
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    ''' <summary>
    ''' A click on any cell content shows the warning, even if no value changes.
    ''' </summary>
    Private Sub DataGridChannel_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProfile.CellContentClick
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Same painting as DataGridChannel_RowPostPaint. This one is bound to DataGridProfile, so it
    ''' runs on every row repaint.
    ''' </summary>
    Private Sub DataGridChannel_RowPostPaint1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridProfile.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DataGridProfile.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(CultureInfo.CurrentUICulture)),
                DataGridProfile.DefaultCellStyle.Font,
                b, e.RowBounds.Location.X + 20,
                e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    ''' <summary>
    ''' Checks edits in the profile grid, but only when loading is clear. A bad value is rejected,
    ''' the message is shown, and the cell is overwritten with a fallback.
    ''' </summary>
    Private Sub DataGridChannel_CellValidating1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridProfile.CellValidating
        If Not (loading) Then
            ' Column 0 is limited to -55 to 55. A non-numeric entry resets the cell to 0.0.
            If e.ColumnIndex = 0 Then ' temperature- right
                Dim currentcell_location As Point = DataGridProfile.CurrentCellAddress
                Dim cell_row As Integer = currentcell_location.Y
                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                    ' An out-of-range value is clamped to the nearest limit. For example, 60
                    ' becomes 55.0 and -70 becomes -55.0.
                    If e.FormattedValue > 55 Or e.FormattedValue < -55 Then
                        e.Cancel = True
                        MessageBox.Show("Value must be between -55.0 to 55.0 ")
                        If (e.FormattedValue) > 55 Then
                            DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 55.0
                        Else
                            DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = -55.0
                        End If
                    Else
                        DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If
            End If
            ' Column 1 is limited to display_min to display_max, which is the range the rest of
            ' the form keeps. The message formats both limits with one decimal place.
            If e.ColumnIndex = 1 Then  '1 target value
                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0.0
                    Exit Sub
                Else
                    DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                    If e.FormattedValue > display_max Or e.FormattedValue < display_min Then
                        e.Cancel = True
                        MessageBox.Show("Values must be withing  process range of " & Format((display_min), "###0.0") & " to " & Format((display_max), "###0.0"))
                        ' The clamp works like column 0's. If display_max is 100, entering 120
                        ' shows the message and sets the cell to 100.
                        If (e.FormattedValue) > display_max Then
                            DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = display_max
                        Else
                            DataGridProfile.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = display_min
                        End If
                    Else
                        DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the chosen decimal-places index in int slot 14. set_display_range runs next, before
    ''' scale_ranges and the two grid redraws, so the redraws pick up the new format.
    ''' </summary>
    Private Sub cboDecimalPlaces_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDecimalPlaces.SelectedIndexChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            DM600_config.int(14) = cboDecimalPlaces.SelectedIndex
            set_display_range()
            scale_ranges()
            InputRangedValuesFromSensor()
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()
            ToolStripWarning.Visible = True
        End If
    End Sub
End Class
