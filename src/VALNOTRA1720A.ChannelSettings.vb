' Handles the form's channel-setting controls for a two-channel device. Most handlers copy a
' control's value into an index of DATA_1 or DATA_2 and show ToolStripWarning. They do nothing
' while the shared loading flag is set, so filling the controls from the configuration is not
' counted as an edit. Data also flows the other way: grid edits go into the configuration through
' EditorToConfig, and the slide-wire choice, file load and factory reset push configuration back
' into the controls with ConfigToEditor or DefaultToEditor. Scan start and halt turn Timerscan and
' the Timer4 record-icon blink on and off together, while the other timers only animate icons
' during hover.
Option Explicit On
Imports System.ComponentModel
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches channel 2's input to slide-wire. It hides the RTD and thermocouple selectors, shows
    ''' the slide-wire controls, and stores input type 2 in DATA_2.expantionInt(0).
    ''' </summary>
    Private Sub RadButtIn2SW_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadButtIn2SW.CheckedChanged

        ' Skipped while loading, so ConfigToEditor filling this radio button does not re-run the
        ' reconfiguration below.
        If Not loading Then
            If (RadButtIn2SW.Checked = True) Then


                ' The trailing space is part of the unit text as stored.
                sensor_units_2 = "% Swing "


                cboRtdSelect_2.Visible = False

                cboTCSelect_2.Visible = False

                SlideWireValue_2.Visible = True

                lblslidewire_2.Visible = True

                ' The type code must be in DATA_2 before configure_for_input_type runs, because
                ' the calls below derive the input setup, then the output ranges, and only then
                ' copy the result back into the controls.
                DATA_2.expantionInt(0) = 2
                configure_for_input_type(1)
                configure_for_input_type(2)
                update_output_range(1)
                update_output_range(2)
                ' ConfigToEditor runs last so both channels' controls show the recalculated
                ' configuration rather than the values they held before the switch.
                ConfigToEditor(1)
                ConfigToEditor(2)
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Item(1) of a NumericUpDown's Controls is its text box. If the user clears it, it is refilled
    ''' from the current Value, so the box never stays blank. For example, Value 25 gives "25" and
    ''' Value 0 gives "0", since "###0" always keeps one digit.
    ''' </summary>
    Private Sub SlideWireValue_1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SlideWireValue_1.Validating
        If (SlideWireValue_1.Controls.Item(1).Text = "") Then
            SlideWireValue_1.Controls.Item(1).Text = Format(SlideWireValue_1.Value, "###0")
        End If
    End Sub

    ''' <summary>
    ''' Only raises the warning. The slide-wire value is not copied into DATA_1 here.
    ''' </summary>
    Private Sub SlideWireValue_1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SlideWireValue_1.ValueChanged
        If Not loading Then
            ToolStripWarning.Visible = True

        End If
    End Sub


    Private Sub SlideWireValue_2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SlideWireValue_2.Validating
        If (SlideWireValue_2.Controls.Item(1).Text = "") Then
            SlideWireValue_2.Controls.Item(1).Text = Format(SlideWireValue_2.Value, "###0")
        End If
    End Sub

    Private Sub SlideWireValue_2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles SlideWireValue_2.ValueChanged
        If Not loading Then
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Empty handler; it is kept only because it is wired to the event.
    ''' </summary>
    Private Sub segments1_TabIndexChanged(sender As Object, e As System.EventArgs) Handles segments1.TabIndexChanged

    End Sub

    ''' <summary>
    ''' Stores the segment count in DATA_1.inputInt(2) and redraws channel 1's X-Y grid.
    ''' Convert.ToInt32 on the Decimal value rounds half to even, so 2.5 would store 2.
    ''' </summary>
    Private Sub segments1_ValueChanged_1(sender As System.Object, e As System.EventArgs) Handles segments1.ValueChanged
        If Not loading Then
            DATA_1.inputInt(2) = Convert.ToInt32(segments1.Value)
            Draw_X_Y_Grid1()
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub Damp_Rise_1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Damp_Rise_1.Validating
        If (Damp_Rise_1.Controls.Item(1).Text = "") Then
            Damp_Rise_1.Controls.Item(1).Text = Format(Damp_Rise_1.Value, "###0")
        End If
    End Sub

    ''' <summary>
    ''' Rise damping for channel 1 goes to outAnaInt(4). The fall handlers use index 5, and channel
    ''' 2 uses the same two indexes in DATA_2.
    ''' </summary>
    Private Sub Damp_Rise_1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Damp_Rise_1.ValueChanged
        If Not loading Then
            DATA_1.outAnaInt(4) = Convert.ToInt32(Damp_Rise_1.Value)
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Damp_rise_2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Damp_rise_2.Validating
        If (Damp_rise_2.Controls.Item(1).Text = "") Then
            Damp_rise_2.Controls.Item(1).Text = Format(Damp_rise_2.Value, "###0")
        End If
    End Sub

    Private Sub Damp_rise_2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Damp_rise_2.ValueChanged
        If Not loading Then
            DATA_2.outAnaInt(4) = Convert.ToInt32(Damp_rise_2.Value)
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Damp_Fall_1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Damp_Fall_1.Validating
        If (Damp_Fall_1.Controls.Item(1).Text = "") Then
            Damp_Fall_1.Controls.Item(1).Text = Format(Damp_Fall_1.Value, "###0")
        End If
    End Sub

    Private Sub Damp_Fall_1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Damp_Fall_1.ValueChanged
        If Not loading Then
            DATA_1.outAnaInt(5) = Convert.ToInt32(Damp_Fall_1.Value)
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub Damp_Fall_2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Damp_Fall_2.Validating
        If (Damp_Fall_2.Controls.Item(1).Text = "") Then
            Damp_Fall_2.Controls.Item(1).Text = Format(Damp_Fall_2.Value, "###0")
        End If
    End Sub

    Private Sub Damp_Fall_2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Damp_Fall_2.ValueChanged
        If Not loading Then

            DATA_2.outAnaInt(5) = Convert.ToInt32(Damp_Fall_2.Value)
            ToolStripWarning.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Fail-high writes 1 and fail-low writes 0 into expantionInt(4). CheckedChanged fires on both
    ''' check and uncheck, and these handlers write their value without reading Checked.
    ''' </summary>
    Private Sub RadioButtonFailHigh_2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonFailHigh_2.CheckedChanged
        If Not loading Then
            ToolStripWarning.Visible = True
            DATA_2.expantionInt(4) = 1
        End If
    End Sub
    Private Sub RadioButtonFailLow_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonFailLow_1.CheckedChanged

        If Not loading Then
            ToolStripWarning.Visible = True
            DATA_1.expantionInt(4) = 0
        End If
    End Sub

    Private Sub RadioButtonFailHigh_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonFailHigh_1.CheckedChanged
        If Not loading Then
            ToolStripWarning.Visible = True
            DATA_1.expantionInt(4) = 1
        End If
    End Sub

    Private Sub RadioButtonFailLow_2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonFailLow_2.CheckedChanged
        If Not loading Then
            ToolStripWarning.Visible = True
            DATA_2.expantionInt(4) = 0
        End If
    End Sub


    ''' <summary>
    ''' Starts live monitoring. Timer4 blinks the scan icon, Timerscan drives repeated scans, and
    ''' the panel and Halt button replace the Screen button.
    ''' </summary>
    Private Sub ButtonScreen_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        ' EventCount restarts at zero for each monitoring run; ButtonHalt clears it again.
        EventCount = 0

        ' start_scan runs after Timerscan is enabled, so a failed first scan leaves it stopped.
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True
        start_scan()
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ' Focus goes to Halt so the keyboard can stop the scan straight away.
        ButtonHalt.Focus()
        ' RECORD_HALT is cleared for the new run; it is not read in this file.
        RECORD_HALT = 0

    End Sub

    ''' <summary>
    ''' Stops every timer this file starts for scanning or icon blinking, then restores the static
    ''' record icon, because a Timer4 tick may have left a blink frame showing.
    ''' </summary>
    Private Sub ButtonHalt_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ' Both Screen and Halt end up hidden after a halt.
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        EventCount = 0

        Timer2.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8

    End Sub


    ''' <summary>
    ''' Stores the selected index directly as the profile source. With nothing selected,
    ''' SelectedIndex is -1 and that value is stored.
    ''' </summary>
    Private Sub cboProfileASource_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboProfileASource.SelectedIndexChanged
        If Not loading Then
            DATA_1.outAnaInt(1) = cboProfileASource.SelectedIndex
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub cboProfileBSource_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboProfileBSource.SelectedIndexChanged
        If Not loading Then
            DATA_2.outAnaInt(1) = cboProfileBSource.SelectedIndex
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' After the output source changes, ranges are recalculated for both channels, not only channel
    ''' 1; the channel 2 handler does the same.
    ''' </summary>
    Private Sub CboCH1OutputSource_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CboCH1OutputSource.SelectedIndexChanged
        If Not loading Then
            DATA_1.outAnaInt(2) = CboCH1OutputSource.SelectedIndex
            update_output_range(1)
            update_output_range(2)
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub CboCH2OutputSource_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CboCH2OutputSource.SelectedIndexChanged
        If Not loading Then
            DATA_2.outAnaInt(2) = CboCH2OutputSource.SelectedIndex
            update_output_range(1)
            update_output_range(2)
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub

    Private Sub User_default_AvailableChanged(sender As System.Object, e As System.EventArgs) Handles User_default.AvailableChanged

    End Sub

    ''' <summary>
    ''' Focus moves first so the control being edited finishes its validation before the defaults
    ''' are loaded.
    ''' </summary>
    Private Sub User_default_Click(sender As System.Object, e As System.EventArgs) Handles User_default.Click
        txtTagNumber1.Focus()
        Dim ret
        ret = MsgBox("Reset Device to Factory Default", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Reset")
        ' Answering No leaves both the editor and the device unchanged.
        If ret = vbNo Then Return
        Cursor = Cursors.WaitCursor

        ' DefaultToEditor fills the controls with factory values; the readout labels below are
        ' then blanked so no stale live values remain.
        DefaultToEditor()

        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        lblCH1_CJ.Text = ""
        lblCH2_CJ.Text = ""
        profile_in_1.Text = " "
        profile_in_2.Text = " "
        Profile_out_1.Text = " "
        Profile_out_2.Text = " "
        Sensor_1.Text = " "
        Sensor_2.Text = " "
        PV_Out_1.Text = ""
        PV_Out_2.Text = ""


        ' Calls the toolbar write handler directly with 1 as sender, so the defaults go to the
        ' device by the same path as a manual write.
        ToolStripWrite_Click(1, Nothing)
    End Sub


    Private Sub DataGridChannel1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick

        ' Clicking cell content re-sorts the table by column 0, ascending.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Each finished cell edit is copied into channel 1's configuration at once.
    ''' </summary>
    Private Sub DataGridChannel1_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellEndEdit
        EditorToConfig(1)

    End Sub

    ''' <summary>
    ''' Having a DataError handler at all stops the DataGridView from showing its default error
    ''' dialog.
    ''' </summary>
    Private Sub DataGridChannel1_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridChannel1.DataError

    End Sub

    ''' <summary>
    ''' Redraws the X-Y grid after a header click, since a header click can change the row order.
    ''' </summary>
    Private Sub DataGridChannel1_ColumnHeaderMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridChannel1.ColumnHeaderMouseClick
        Draw_X_Y_Grid1()

    End Sub

    Private Sub DataGridChannel1_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint
        Using b As New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            ' The string "1" is converted back to a number, so RowIndex + 1 is drawn as a
            ' one-based row number. Row index 0 is labelled "1", drawn 20 pixels right of and 4
            ' pixels below the row's top-left corner.
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), DataGridChannel1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub


    ''' <summary>
    ''' Checks channel 1's table while the user edits. Column 0 is the signal value, limited to
    ''' -10000..10000. Column 1 is the process value, limited to -1000000..1000000.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating1(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating
        Dim currentRow As Integer
        If Not loading Then
            If e.ColumnIndex = 0 Then
                currentRow = DataGridChannel1.CurrentCellAddress.Y


                If Not IsNumeric(e.FormattedValue) Then
                    ' Setting Cancel keeps the user in the cell; the cell is also cleared. For
                    ' example, typing "abc" shows the numeric message, and 12000 in column 0 shows
                    ' the range message.
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridChannel1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
                Else
                    DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                    ' FormattedValue is an Object, so it is compared late-bound as a number. A
                    ' value exactly on a limit, such as 10000, is accepted.
                    If e.FormattedValue > 10000 Or e.FormattedValue < -10000.0 Then

                        e.Cancel = True
                        MessageBox.Show("Value must be between -10000 to 10000 ")
                        DataGridChannel1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
                    Else
                        DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                    End If

                End If
            End If

            If e.ColumnIndex = 1 Then

                If Not IsNumeric(e.FormattedValue) Then
                    e.Cancel = True
                    MessageBox.Show("Signal value must be a numeric value.")
                    DataGridChannel1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
                Else
                    DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                    If e.FormattedValue > 1000000.0 Or e.FormattedValue < -1000000.0 Then

                        e.Cancel = True
                        MessageBox.Show("Values must be withing  process range of -1000000.0 to 1000000.0 units")
                        DataGridChannel1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
                    Else
                        DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

                    End If

                End If

            End If
        End If
    End Sub

    Private Sub DataGridChannel2_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel2.CellContentClick
        DataGridChannel2.Sort(DataGridChannel2.Columns(0), ListSortDirection.Ascending)

    End Sub

    Private Sub DataGridChannel2_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel2.CellEndEdit
        EditorToConfig(2)

    End Sub

    ''' <summary>
    ''' Same checks and limits as channel 1's grid, applied to channel 2's table. This handler does
    ''' not check the loading flag.
    ''' </summary>
    Private Sub DataGridChannel2_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel2.CellValidating
        Dim currentRow As Integer

        If e.ColumnIndex = 0 Then
            currentRow = DataGridChannel2.CurrentCellAddress.Y


            If Not IsNumeric(e.FormattedValue) Then
                e.Cancel = True
                MessageBox.Show("Signal value must be a numeric value.")
                DataGridChannel2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
            Else
                DataGridChannel2.Rows(e.RowIndex).ErrorText = Nothing


                If e.FormattedValue > 10000 Or e.FormattedValue < -10000 Then

                    e.Cancel = True
                    MessageBox.Show("Value must be between -10000 to 10000")
                    DataGridChannel2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
                Else
                    DataGridChannel2.Rows(e.RowIndex).ErrorText = Nothing

                End If

            End If

        End If
        If e.ColumnIndex = 1 Then


            If Not IsNumeric(e.FormattedValue) Then
                e.Cancel = True
                MessageBox.Show("Signal value must be a numeric value.")
                DataGridChannel2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
            Else
                DataGridChannel2.Rows(e.RowIndex).ErrorText = Nothing

                If e.FormattedValue > 1000000.0 Or e.FormattedValue < -1000000.0 Then

                    e.Cancel = True
                    MessageBox.Show("Values must be withing  process range of -1000000.0.0 to 1000000.0.0 units")
                    DataGridChannel2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = String.Empty
                Else
                    DataGridChannel2.Rows(e.RowIndex).ErrorText = Nothing

                End If

            End If

        End If

    End Sub

    Private Sub DataGridChannel2_ColumnHeaderMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridChannel2.ColumnHeaderMouseClick
        Draw_X_Y_Grid2()
    End Sub

    Private Sub DataGridChannel2_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridChannel2.DataError

    End Sub

    Private Sub DataGridChannel2_RowPostPaint(sender As System.Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel2.RowPostPaint
        Using b As New SolidBrush(DataGridChannel2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), DataGridChannel2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    ''' <summary>
    ''' ScanRate is in minutes and Interval is in milliseconds. For example, 2 gives 120000 ms and
    ''' 0.5 gives 30000 ms. The Interval setter rejects values below 1, so ScanRate must stay above
    ''' zero.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000

    End Sub



    ''' <summary>
    ''' The power icon turns red only while the mouse is over it.
    ''' </summary>
    Private Sub lblDevicePowered_MouseEnter(sender As Object, e As System.EventArgs) Handles lblDevicePowered.MouseEnter
        lblDevicePowered.Image = My.Resources.power26_red

    End Sub

    Private Sub lblDevicePowered_MouseLeave(sender As Object, e As System.EventArgs) Handles lblDevicePowered.MouseLeave
        lblDevicePowered.Image = My.Resources.power26

    End Sub

    ''' <summary>
    ''' Each 200 ms tick swaps between the blue icon with and without its arrow, giving a 400 ms
    ''' blink while the mouse is over Write.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            Write.Image = My.Resources.download61_blue

        Else
            Write.Image = My.Resources.download61_blue_no_arrow
        End If
        ' The flag flips after every tick, so the next tick shows the other frame.
        writeicon = Not writeicon
    End Sub

    Private Sub Write_MouseEnter(sender As Object, e As System.EventArgs) Handles Write.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    ''' <summary>
    ''' Stopping the timer can leave a blink frame showing, so the plain icon is set back
    ''' explicitly.
    ''' </summary>
    Private Sub Write_MouseLeave(sender As Object, e As System.EventArgs) Handles Write.MouseLeave
        Timer2.Enabled = False
        Write.Image = My.Resources.download61
    End Sub

    ''' <summary>
    ''' Same 200 ms two-frame blink as Timer2_Tick, here for Read.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As System.EventArgs) Handles Timer3.Tick
        If readicon Then

            Read.Image = My.Resources.upload36_blue_no_arrow
        Else

            Read.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub Read_MouseEnter(sender As Object, e As System.EventArgs) Handles Read.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub Read_MouseLeave(sender As Object, e As System.EventArgs) Handles Read.MouseLeave
        Timer3.Enabled = False
        Read.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Blinks the scan button between the red and circle-less record images while monitoring runs.
    ''' ButtonScreen_Click starts this timer and ButtonHalt_Click stops it.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red

        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub

    ''' <summary>
    ''' Hover images for the scan button. Leaving resets it to the plain record image, even if
    ''' Timer4 is still blinking it.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red

    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(sender As Object, e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub


    Private Sub Mem_MouseEnter(sender As Object, e As System.EventArgs) Handles Mem.MouseEnter
        Mem.ForeColor = Color.Blue
    End Sub

    Private Sub Mem_MouseLeave(sender As Object, e As System.EventArgs) Handles Mem.MouseLeave
        Mem.ForeColor = Color.Black
    End Sub

    Private Sub RecallMem_MouseEnter(sender As Object, e As System.EventArgs) Handles RecallMem.MouseEnter
        ' Swaps only when the colour is black, so any other colour set on RecallMem is kept during
        ' hover; the leave handler likewise reverts only blue.
        If RecallMem.ForeColor = Color.Black Then
            RecallMem.ForeColor = Color.Blue
        Else

        End If
    End Sub

    Private Sub RecallMem_MouseLeave(sender As Object, e As System.EventArgs) Handles RecallMem.MouseLeave
        If RecallMem.ForeColor = Color.Blue Then
            RecallMem.ForeColor = Color.Black
        Else

        End If
    End Sub
    Private Sub ToolStripButtonHelp_MouseEnter(sender As Object, e As System.EventArgs) Handles ToolStripButtonHelp.MouseEnter
        ToolStripButtonHelp.Image = My.Resources.question3blue
    End Sub

    Private Sub ToolStripButtonHelp_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButtonHelp.MouseLeave
        ToolStripButtonHelp.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(sender As Object, e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    Private Sub SaveDeviceToFileToolStripMenuItem_MouseEnter(sender As Object, e As System.EventArgs) Handles SaveDeviceToFileToolStripMenuItem.MouseEnter
        SaveDeviceToFileToolStripMenuItem.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub SaveDeviceToFileToolStripMenuItem_MouseLeave(sender As Object, e As System.EventArgs) Handles SaveDeviceToFileToolStripMenuItem.MouseLeave
        SaveDeviceToFileToolStripMenuItem.Image = My.Resources.floppy1
    End Sub

    ''' <summary>
    ''' Flashes the power icon between red and blank on each tick, using nopower as the frame flag.
    ''' Timer6 is not started in this file.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As System.EventArgs) Handles Timer6.Tick

        If nopower = True Then

            lblDevicePowered.Image = My.Resources.power26_red
        Else
            lblDevicePowered.Image = My.Resources.blank
        End If
        nopower = Not nopower

    End Sub

    ''' <summary>
    ''' The reset icon blinks every 300 ms while hovered, through Timer5_Tick.
    ''' </summary>
    Private Sub User_default_MouseEnter(sender As Object, e As System.EventArgs) Handles User_default.MouseEnter

        Timer5.Interval = 300

        Timer5.Enabled = True


    End Sub

    Private Sub User_default_MouseLeave(sender As Object, e As System.EventArgs) Handles User_default.MouseLeave
        Timer5.Enabled = False

        User_default.Image = My.Resources.reset_1


    End Sub

    ''' <summary>
    ''' Swaps between the two red reset frames. MouseLeave stops the timer and restores reset_1.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As System.EventArgs) Handles Timer5.Tick
        If reseticon Then

            User_default.Image = My.Resources.reset_1_red
        Else
            User_default.Image = My.Resources.reset_2_red

        End If
        reseticon = Not reseticon

    End Sub

    ''' <summary>File menu: both channels' configuration to an XML file and back, as the quick memory does.</summary>
    Private Sub SaveDeviceToFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveDeviceToFileToolStripMenuItem.Click
        ' The wait cursor is set before saving and restored afterwards.
        Cursor = Cursors.WaitCursor
        ' Focus moves first so any pending edit is validated before both editors are copied into
        ' the configuration.
        txtTagNumber1.Focus()
        EditorToConfig(1)
        EditorToConfig(2)
        ' Save_Xml then writes the configuration of both channels.
        Save_Xml(False, VALNOTRA1720_MODEL)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' get_xml loads the configuration first, then ConfigToEditor shows both channels. The warning
    ''' is shown because the controls now hold values from the file.
    ''' </summary>
    Private Sub WriteFileToDeviceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WriteFileToDeviceToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        get_xml(False, VALNOTRA1720_MODEL)
        ConfigToEditor(1)
        ConfigToEditor(2)
        Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub
End Class
