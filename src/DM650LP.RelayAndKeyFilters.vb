' Form logic for configuring the relay action, its set point, bands and dead band, and the
' mA-to-process-value profile grid, plus character filters for text entry. Control events copy
' edited values into DM600_config slots (int, floats, config_input_byte) and show ToolStripWarning
' to flag unsent changes. A shared loading flag is checked by almost every handler. Code sets it
' to True around programmatic control updates so the ValueChanged events they raise do nothing.
' The profile grid is rebuilt from DM600_config.fp pairs whenever the segment count or the PV
' range changes.
Imports System
Imports System.ComponentModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Management
Imports System.Text
Imports System.IO.IsolatedStorage
Imports SysaRex.usb_modbus_comms
Imports SysaRex.Smart_Display_comms
Imports SysaRex.Globals
Imports SysaRex.usr_auth
Imports SysaRex.CommonDialogSample
Imports System.Globalization

Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ignores the event while loading is True, so only user toggles copy the mode into the config
    ''' and raise the unsent-changes warning.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Writes AdvancedModeCheckBox into DM600_config.int(4): unchecked gives 0 and checked gives 1.
    ''' </summary>
    Private Sub update_display_mode()

        If AdvancedModeCheckBox.Checked = False Then
            DM600_config.int(4) = 0
        Else
            DM600_config.int(4) = 1
        End If
    End Sub
    ''' <summary>
    ''' Keystroke filter for message text. Setting e.Handled to True drops the character. Letters,
    ''' digits, '/', '-', ':', '_', '\', space and codes 0, 20 and 127 are let through. For example,
    ''' '!' (33) falls into the Else branch and is discarded.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxmessage0.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Backspace returns before any branch runs, so e.Handled keeps its default of False and
        ' the deletion goes through.
        If KeyAscii = 8 Then '8 is the ascii code for a backspace 
            
            Return
        End If

        ' The lower bound of 47 also admits '/', not only the digits 48 to 57.
        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            ' Everything not listed above is suppressed, including accented letters and most
            ' control codes.
            e.Handled = True
        End If
       
    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxmessage1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
           
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
        
    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxmessage2.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
            
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
        
    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxmessage3.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
           
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
        
    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxmessage4.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
           
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
       
    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxmessage5.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
           
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
        
    End Sub


    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxmessage6.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
            
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the relay input fields that fit the selected action. Indexes 1 to 4 use a single set
    ''' point. Indexes 5 and 6 use a low and high band. Any other index leaves visibility as it was.
    ''' Nothing happens while loading is True.
    ''' </summary>
    Private Sub check_range_config()
        If loading = False Then


            lblOut1ProcessUnits.Visible = True

            If cboRelay_Action.SelectedIndex = 0 Then
                Panelrelay.Visible = False
            ElseIf cboRelay_Action.SelectedIndex = 1 Or cboRelay_Action.SelectedIndex = 2 _
                Or cboRelay_Action.SelectedIndex = 3 Or cboRelay_Action.SelectedIndex = 4 Then
                ' Single-point mode: the band boxes are hidden and lblHighBandA is blanked, so
                ' only the set point and dead band remain.
                SetPoint.Visible = True
                lblSetpointA.Visible = True
                HighBand.Visible = False
                LowBand.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"
                lblDeadBandA.Visible = True
                DeadBand.Visible = True
            ElseIf cboRelay_Action.SelectedIndex = 5 Or cboRelay_Action.SelectedIndex = 6 Then
                ' Band mode reuses lblSetpointA as the caption for the high band, while
                ' lblHighBandA captions the low band.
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
    ''' Index 0 hides the relay panel. Any other index shows it and refreshes its fields, although
    ''' check_range_config does nothing during loading.
    ''' </summary>
    Private Sub cboTripAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelay_Action.SelectedIndexChanged
        If cboRelay_Action.SelectedIndex = 0 Then
            Panelrelay.Visible = False
        Else
            Panelrelay.Visible = True

            check_range_config()

        End If

        ' The diagram and the warning run regardless of loading, so a programmatic change of the
        ' selection also shows the warning.
        changediagramsrlya()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Picks the relay diagram image for the selected action. The key image is shown first and
    ''' hidden again only for indexes 0 and 7. Indexes 1 to 6 each map to one resource image. For an
    ''' index outside 0 to 7, such as -1, the key stays visible and the previous relay image is
    ''' kept.
    ''' </summary>
    Private Sub changediagramsrlya()
        'set relay drawing and description
        LabelRlyKeyDia.Visible = True
        PictureBoxRlyKeyDia.Image = My.Resources.Resources.rly_dia_key
        ' Indexes 0 and 7 clear both pictures.
        If cboRelay_Action.SelectedIndex = 0 Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing

        ElseIf cboRelay_Action.SelectedIndex = 1 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.Resources.rly_dia_high_alarm
        ElseIf cboRelay_Action.SelectedIndex = 2 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.Resources.rly_dia_high_control
        ElseIf cboRelay_Action.SelectedIndex = 3 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.Resources.rly_dia_low_alarm
        ElseIf cboRelay_Action.SelectedIndex = 4 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.Resources.rly_dia_low_control
        ElseIf cboRelay_Action.SelectedIndex = 5 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.Resources.rly_dia_band_inside
        ElseIf cboRelay_Action.SelectedIndex = 6 Then
            LabelRly1Dia.Visible = True
            PictureBoxRly1Dia.Image = My.Resources.Resources.rly_dia_band_outside
        ElseIf cboRelay_Action.SelectedIndex = 7 Then
            LabelRly1Dia.Visible = False
            PictureBoxRly1Dia.Image = Nothing
            LabelRlyKeyDia.Visible = False
            PictureBoxRlyKeyDia.Image = Nothing

        End If

    End Sub


    ''' <summary>
    ''' After the bands are put in order, the low band goes to floats(6) and the high band to
    ''' floats(7). loading is reset to False here because SortBands_A leaves it True.
    ''' </summary>
    Private Sub HighBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBand.ValueChanged
        If loading = False Then
            ' Sorting first means floats(6) never receives a value above floats(7).
            SortBands_A(1)  ' sort the bands to put them in ascending order
            
            loading = True
            DM600_config.floats(7) = HighBand.Value
            DM600_config.floats(6) = LowBand.Value
            loading = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The set point is stored in DM600_config.floats(4).
    ''' </summary>
    Private Sub SetPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint.ValueChanged
        If loading = False Then
            DM600_config.floats(4) = SetPoint.Value

            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Mirror of HighBand_ValueChanged: it sorts, stores both bands, then clears loading.
    ''' </summary>
    Private Sub LowBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBand.ValueChanged
        If loading = False Then
            SortBands_A(2)  ' sort the bands to put them in ascending order
            
            loading = True
            DM600_config.floats(6) = LowBand.Value
            DM600_config.floats(7) = HighBand.Value
            loading = False
            ToolStripWarning.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Orders the two band values so LowBand holds the smaller one. For example, High = 10 and Low
    ''' = 20 become Low = 10 and High = 20. Both ComboSelection values give the same result. Any
    ''' other value changes nothing.
    ''' </summary>
    Private Sub SortBands_A(ByVal ComboSelection As Integer)

        ' Set before the assignments below, so the ValueChanged events they raise see loading =
        ' True and do not re-enter the sort.
        loading = True
        Dim highBandval As Decimal = HighBand.Value
        Dim lowBandVal As Decimal = LowBand.Value
        Dim BandVals As Decimal() = New Decimal(1) {highBandval, lowBandVal}

        ' Array.Sort is ascending, so element 0 is the lower band and element 1 the higher.
        Array.Sort(BandVals)

        If ComboSelection = 1 Then ' 1 = high band
            LowBand.Value = BandVals(0) ' low value 

            HighBand.Value = BandVals(1) ' high value

        ElseIf ComboSelection = 2 Then
            LowBand.Value = BandVals(0) ' low value 
            HighBand.Value = BandVals(1) ' high value
        End If
        ' loading is still True on exit; both calling handlers set it back to False themselves.
        loading = True
    End Sub

    ''' <summary>
    ''' The dead band is stored in DM600_config.floats(5).
    ''' </summary>
    Private Sub DeadBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBand.ValueChanged
        If loading = False Then
            DM600_config.floats(5) = DeadBand.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub RelayA_title_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
            
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Same character filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub RelayB_Title_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 8 Then '8 is the ascii code for a backspace
            
            Return
        End If

        If KeyAscii >= 47 And KeyAscii <= 57 Then
            e.Handled = False
        ElseIf KeyAscii >= 65 And KeyAscii <= 90 Then
            e.Handled = False
        ElseIf KeyAscii >= 97 And KeyAscii <= 122 Then
            e.Handled = False
        ElseIf KeyAscii = 45 Or KeyAscii = 58 Or KeyAscii = 95 Or KeyAscii = 92 Or KeyAscii = 0 Or KeyAscii = 20 Or KeyAscii = 32 Or KeyAscii = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the profile grid to a new table built from the current config, then styles and sorts
    ''' it. Nothing happens while loading is True, so nested calls during a programmatic update are
    ''' skipped.
    ''' </summary>
    Sub Draw_X_Y_Grid_Profile()

        If loading = True Then
        Else
            DataGridProfile.ColumnHeadersDefaultCellStyle.Font = _
  New Font(Me.Font, FontStyle.Regular)
            ' Binding raises grid events; holding loading True keeps the handlers that check it
            ' quiet during the rebind.
            loading = True
            DataGridProfile.DataSource = X_Y_Table_Profile()  'binding to a source - populates it  !!!
            loading = False
            ' Columns(0) and Columns(1) exist because X_Y_Table_Profile always creates exactly two
            ' columns.
            DataGridProfile.Columns(0).Width = 60 ' set the column width
            DataGridProfile.Columns(0).DefaultCellStyle.ForeColor = Color.Blue
            DataGridProfile.Columns(1).Width = 140 ' set the column width
            DataGridProfile.Columns(1).DefaultCellStyle.ForeColor = Color.Crimson
            DataGridProfile.Columns(1).DefaultCellStyle.Format = display_format_string

            ' Rows are shown in ascending mA order whatever order the fp pairs were stored in.
            DataGridProfile.Sort(DataGridProfile.Columns(0), System.ComponentModel.ListSortDirection.Ascending)


        End If
    End Sub
    ''' <summary>
    ''' Builds a two-column table with one row per segment, for segments 1 to config_input_byte(2).
    ''' Row i reads the pair fp(2(i-1)) as mA and fp(2(i-1)+1) as the process value. For example,
    ''' row 2 uses fp(2) and fp(3). A count of 0 gives an empty table that still has both columns.
    ''' </summary>
    Function X_Y_Table_Profile() As DataTable
        'create the data table from current channel data
        Dim num_columns As String
        Dim index As Byte

        Dim changedatatable As DataTable = New DataTable()

        changedatatable.Clear()

        ' Create X column for the spread sheet 
        With DM600_config
            ' int(14) picks the number of PV decimals: 6 gives five decimals, 5 gives four, 4
            ' gives three, 3 gives two, and any other value gives one.
            If .int(14) = 6 Then
                num_columns = "###0.00000" ' decimal format  'numeric up down format values
            ElseIf .int(14) = 5 Then
                num_columns = "###0.0000" ' decimal format  'numeric up down format values
            ElseIf .int(14) = 4 Then
                num_columns = "###0.000" ' decimal format  'numeric up down format values
            ElseIf .int(14) = 3 Then
                num_columns = "###0.00" ' decimal format  'numeric up down format values
            Else
                num_columns = "###0.0" ' decimal format  'numeric up down format values
            End If


            changedatatable.Columns.Add("mA", GetType(Decimal))
            ' The PV column header takes the unit text saved by the PV_Units handlers, so a new
            ' unit shows up on the next rebuild.
            changedatatable.Columns.Add("(PV) " + smart_display_tag_manifest.log_unit_string, GetType(Decimal))

            For index = 1 To .config_input_byte(2)
                ' Values are formatted to strings and then stored in Decimal columns, so the
                ' stored numbers are already rounded. For example, 4.00049 mA is stored as 4.000.
                changedatatable.Rows.Add(Format(.fp((index - 1) * 2), "#0.000"), Format(.fp(1 + ((index - 1) * 2)), num_columns))
            Next
        End With

        Return changedatatable

    End Function

    ''' <summary>
    ''' Rebuilding on a header click re-applies the ascending sort by mA.
    ''' </summary>
    Private Sub DataGridChannel_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Draw_X_Y_Grid_Profile()
    End Sub

    Private Sub DataGridChannel_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
        'number the rows
        Using b As SolidBrush = New SolidBrush(DataGridProfile.RowHeadersDefaultCellStyle.ForeColor)
            ' Integer plus String here adds numerically, so row index 4 draws "5". The number is
            ' painted at a fixed offset inside the row header, in the header's fore colour.
            e.Graphics.DrawString((e.RowIndex + 1.ToString((CultureInfo.CurrentUICulture))), DataGridProfile.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub
    ''' <summary>
    ''' Checks an edited cell before it is committed. Column 0 must be numeric and within -273 to
    ''' 4000. Column 1 must be numeric and within ±1,000,000,000. On failure a message is shown and
    ''' e.Cancel keeps the focus in the cell. For example, "5000" in column 0 passes the numeric
    ''' test and then fails the range test.
    ''' </summary>
    Private Sub DataGridChannel_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
        'Make sure text column not null


        Dim rowIndex As Integer

        If e.ColumnIndex = 0 Then
            Dim cell As Point
            cell = DataGridProfile.CurrentCellAddress

            rowIndex = cell.Y

            ' The numeric check must come first, because the range comparisons below convert
            ' FormattedValue to a number.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Return
            Else

                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
                Dim tmp As Decimal = e.FormattedValue
            End If
            If e.FormattedValue > 4000 Or e.FormattedValue < -273.0 Then
                MessageBox.Show("Value must be between -273 to 4000 °C")
                e.Cancel = True
                Return
            Else
                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing

            End If
        End If

        ' Columns other than 0 and 1 are not validated.
        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")

                e.Cancel = True
                Return
            Else

                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If
            If e.FormattedValue > 1000000000.0 Or e.FormattedValue < -1000000000.0 Then
                MessageBox.Show("Values must be withing  process range of -1000000000.0 to 1000000000.0 units")
                e.Cancel = True
                Return
            Else

                DataGridProfile.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If
    End Sub

    ''' <summary>
    ''' Changing the segment count resizes the profile table. The count is stored before the
    ''' recalculation so that the table build reads the new number of rows.
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If loading = False Then
            ' config_input_byte(2) is the row count that X_Y_Table_Profile loops over.
            DM600_config.config_input_byte(2) = CType(segments.Value, Int32)
            scale_ranges()  ' recalc the data
            InputRangedValuesFromSensor() ' populate the Profile Inputs for the datagridview
            Draw_X_Y_Grid_Profile()
            ToolStripWarning.Visible = True
        End If


    End Sub
   
    Private Sub PV_Units_ContextMenuStripChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PV_Units.ContextMenuStripChanged

    End Sub

    ''' <summary>
    ''' Strips the surrounding spaces from the unit text when the box gains focus, except while
    ''' loading.
    ''' </summary>
    Private Sub PV_Units_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PV_Units.GotFocus
        If loading = False Then
            PV_Units.Text = PV_Units.Text.Trim
        End If
    End Sub
    ''' <summary>
    ''' Stores the cleaned unit text both as relay_b_title and as the log unit string used by the
    ''' profile column header. The two range labels show the raw text, without Clean_string applied.
    ''' </summary>
    Private Sub PV_Units_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles PV_Units.Leave




        If loading = False Then


            DM600_config.relay_b_title = Clean_string(PV_Units.Text)
            smart_display_tag_manifest.log_unit_string = Clean_string(PV_Units.Text)

            LabelRangeHeader.Text = "Range :- " & PV_Units.Text
            lblOut1ProcessUnits.Text = PV_Units.Text
        End If
    End Sub


    ''' <summary>
    ''' Same updates as PV_Units_Leave, run on every edit so the labels follow the typing.
    ''' </summary>
    Private Sub PV_Units_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PV_Units.TextChanged
        If loading = False Then
            DM600_config.relay_b_title = Clean_string(PV_Units.Text)
            smart_display_tag_manifest.log_unit_string = Clean_string(PV_Units.Text)

            LabelRangeHeader.Text = "Range :- " & PV_Units.Text
            lblOut1ProcessUnits.Text = PV_Units.Text
        End If
    End Sub


    ''' <summary>
    ''' Returns s with selected characters each replaced by one space, so the length stays the same.
    ''' Codes 0–31, 33–47, 91–96 and 123–255 are replaced. Space, digits, letters and codes 58–64
    ''' (such as ':' and '@') remain. For example, "kg/h" becomes "kg h".
    ''' </summary>
    Function Clean_string(ByVal s As String) As String
        'takes in a string ,removes certain characters, replaces with space char

        Dim num As Integer
        Clean_string = s
        For num = 0 To 31
            Clean_string = Clean_string.Replace(CStr(Chr(num)), " ")
        Next num
        For num = 33 To 47
            Clean_string = Clean_string.Replace(CStr(Chr(num)), " ")
        Next num
        ' This range repeats part of 0–31 and so changes nothing further.
        For num = 14 To 31
            Clean_string = Clean_string.Replace(CStr(Chr(num)), " ")
        Next num
        For num = 91 To 96
            Clean_string = Clean_string.Replace(CStr(Chr(num)), " ")
        Next num
        ' Chr for codes 128 to 255 uses the current ANSI code page, so the exact characters
        ' removed here depend on that code page.
        For num = 123 To 255
            Clean_string = Clean_string.Replace(CStr(Chr(num)), " ")
        Next num

    End Function

    ''' <summary>
    ''' The new lower PV limit goes to PV_low and floats(2) before the rescale, so the recalculated
    ''' ranges and both grids use it.
    ''' </summary>
    Private Sub ProfileOutLo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutLo.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            PV_low = ProfileOutLo.Value
            DM600_config.floats(2) = PV_low
            ' Order matters: the scaling is recalculated, then the profile inputs are refilled
            ' from it, then the grids are redrawn from the refreshed data.
            set_display_relay()
            scale_ranges()   ' recalc the scaling without sending the value to the Engine
            InputRangedValuesFromSensor() ' populate the Profile Inputs for the datagridview
            Draw_X_Y_Grid_Profile() ' update the input/output profile
            Draw_X_Y_Grid_Sections()
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of ProfileOutLo_ValueChanged for the upper limit, stored in PV_high and
    ''' floats(3), followed by the same recalculation chain.
    ''' </summary>
    Private Sub ProfileOutHi_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileOutHi.ValueChanged
        If loading = False Then
            ToolStripWarning.Visible = True
            PV_high = ProfileOutHi.Value
            DM600_config.floats(3) = PV_high

            set_display_relay()
            scale_ranges()
            InputRangedValuesFromSensor()

            Draw_X_Y_Grid_Profile() ' update the input/output profile
            Draw_X_Y_Grid_Sections()
        End If


    End Sub

   
   
    ''' <summary>
    ''' Any click on cell content marks the configuration as changed, even if no value is edited.
    ''' </summary>
    Private Sub DataGridChannel_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProfile.CellContentClick
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Paints a 1-based row number for each profile row, in the same way as
    ''' DataGridChannel_RowPostPaint.
    ''' </summary>
    Private Sub DataGridChannel_RowPostPaint1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridProfile.RowPostPaint
        'number the rows
        Using b As SolidBrush = New SolidBrush(DataGridProfile.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString((CultureInfo.CurrentUICulture))), DataGridProfile.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub
   
End Class
