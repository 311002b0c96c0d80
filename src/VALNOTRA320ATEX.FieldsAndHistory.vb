' Handles edits to the device settings on this form and reads the device's stored history into
' display fields. Most numeric fields follow one pattern: ValueChanged shows the Warning label,
' and leaving the field calls update_hart_data, which copies the editor into the configuration,
' sends it to the device, and then hides Warning. The shared loading flag suppresses this while
' values are filled in by code. Device writes and the history read pause Timer1 and show a wait
' cursor. Both are restored afterwards, including on failure.
Imports Globals
Imports hart_device_block_comms


Imports System.Management
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml ' only because XML serialisation in saving/loading .ini files
Imports System.Xml.Serialization


Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the new upper range value in slot 11 of the shared float table and calls
    ''' load_display_message_floats. In profile scaling mode it also widens the profile range to
    ''' cover the grid. It does not send anything to the device itself.
    ''' </summary>
    Private Sub PVHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PVHigh.ValueChanged
        'PV URV

        Dim row As DataGridViewRow
        If Not (loading) Then
            hart_device_block_comms.hart_float(11) = PVHigh.Value
            load_display_message_floats()
            If ScaleOff.Checked Then

            ElseIf ScaleOn.Checked Then

            ElseIf ScalieProfileOn.Checked Then
                ' MaxValProfile and MinValProfile are only pushed outward here, never reset. For
                ' example, with Max 100, Min 0 and grid values 5 and 120 in column 1, Max becomes
                ' 120 and Min stays 0.
                For Each row In DataGridChannel.Rows
                    If row.Cells(1).Value > MaxValProfile Then MaxValProfile = row.Cells(1).Value
                    If row.Cells(1).Value < MinValProfile Then MinValProfile = row.Cells(1).Value
                Next
            End If
        End If
        ' This line is skipped while loading.
        If Not loading Then Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Committing on Leave rather than on each change avoids a write per step. Warning is hidden
    ''' after the attempt even when there is no connection and nothing was sent.
    ''' </summary>
    Private Sub SensorOffset_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SensorOffset.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Warning marks a value edited but not yet sent. It stays visible until the field is left.
    ''' </summary>
    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If Not loading Then Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Same commit-on-leave pattern as SensorOffset, for the second offset.
    ''' </summary>
    Private Sub SensorOffset_2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_2.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub SensorOffset_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_2.ValueChanged
        If Not loading Then Warning.Visible = True
    End Sub
    Private Sub Setpoint_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setpoint.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub Setpoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Setpoint.ValueChanged
        If Not loading Then Warning.Visible = True
    End Sub
    ''' <summary>
    ''' Unlike the other fields, filter sends the configuration on every change as well as on Leave.
    ''' A change is therefore written again when focus leaves.
    ''' </summary>
    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        If Not loading Then update_hart_data()

    End Sub
    Private Sub FixedCJ_value_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedCJ_value.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub FixedCJ_value_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedCJ_value.ValueChanged
        If Not loading Then Warning.Visible = True
    End Sub

    Private Sub DataGridChannel_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridChannel.CellValueChanged
    End Sub

#Region "HART_RELATED"
    ''' <summary>
    ''' Does nothing without a connection. Otherwise Timer1 is stopped for the duration and the form
    ''' is repainted before the wait cursor appears. Focus moves to TextboxTag and process data is
    ''' cleared. editor_to_config then fills the configuration before Command_SET_HART_DATA sends it
    ''' over dserial.
    ''' </summary>
    Private Sub update_hart_data()
        Dim hart_error As FT_ERRORS
        If (connection) Then
            Timer1.Enabled = False
            Refresh()
            Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()
            hart_error = Command_SET_HART_DATA(dserial, 1)
            ' Only FT_OK counts as success. Any other code shows a message, and the timer and
            ' cursor are restored either way.
            If hart_error = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as update_hart_data, but writes HART_PROFILE_CONFIG through
    ''' Command_WRITE_HART_SENSOR_DATA.
    ''' </summary>
    Private Sub update_sensor_data()
        Dim hart_error As FT_ERRORS
        If (connection) Then
            Timer1.Enabled = False
            Refresh()
            Cursor = Cursors.WaitCursor
            TextboxTag.Focus()
            clear_process_data()
            editor_to_config()
            hart_error = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
            If hart_error = FT_ERRORS.FT_OK Then
            Else
                MessageBox.Show("Operation did not work")
            End If
            Timer1.Enabled = True
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub filter_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.Leave
        If Not loading Then
            update_hart_data()
            Warning.Visible = False
        End If
    End Sub
    Private Sub filter_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not loading Then Warning.Visible = True
    End Sub

#End Region

    Private Sub ButtonReadHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadHistory.Click
        ' Any runtime error jumps to CAL_ERROR, which reports it and resumes at the following
        ' statement, so the remaining fields are still filled.
        On Error GoTo CAL_ERROR
        Dim hart_error As FT_ERRORS
        Dim error_message As String
        Dim remaining_seconds As UInt64
        Dim seconds As Int64
        Dim minutes As Int64
        Dim hours As Int64
        Dim days As Int64
        Dim years As Int64

        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        hart_error = Command_READ_HART_HISTORY(dserial, 1)
        ' On a failed read the refresh timer is also stopped and CheckTimerState is called. The
        ' method then returns, leaving the history fields with their previous contents.
        If (hart_error <> FT_ERRORS.FT_OK) Then
            ReadRefreshTimer.Enabled = False
            CheckTimerState()
            MsgBox("Error reading History")
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        End If
        TxtMaxPV.Text = Max_PV
        TxtMinPV.Text = Min_PV

        days = 0
        years = 0
        seconds = 0
        minutes = 0
        hours = 0
        ' Uses 365-day years with no leap days. For example, 31,626,061 s gives 1 year with 90,061
        ' s left, then 1 day (86,400), 1 hour (3,600), 1 minute and 1 second, shown as Years 01 ;
        ' Days 001 ; Hours 01 ; Mins 01 ; Secs 01.
        years += Total_Operation_time \ (365 * 24 * 3600)
        remaining_seconds = Total_Operation_time Mod (365 * 24 * 3600)
        ' The second Mod leaves the value unchanged, since it is already below one year.
        seconds = CType((remaining_seconds Mod (365 * 24 * 3600)), Int64)
        days += seconds \ (24 * 3600)
        seconds = seconds - days * (24 * 3600)
        hours += seconds \ 3600
        seconds = seconds - hours * 3600
        minutes += seconds \ 60
        seconds = seconds - minutes * 60
        TxtTotalOperationTime.Text = "Years " + Format((years), "00") + " ; " + "Days " + Format((days), "000") + " ; " + "Hours " + Format(hours, "00") + " ; " + "Mins " + Format((minutes), "00") + " ; " + "Secs " + Format(seconds, "00")

        days = 0
        years = 0
        seconds = 0
        minutes = 0
        hours = 0
        ' Same breakdown for operation_time, taking the remainder by subtraction instead of Mod;
        ' both give the same result for non-negative counts.
        years += operation_time \ (365 * 24 * 3600)
        remaining_seconds = CType(operation_time - years * (365 * 24 * 3600), Int64)
        days += remaining_seconds \ (24 * 3600)
        remaining_seconds = remaining_seconds - days * (24 * 3600)
        hours += remaining_seconds \ 3600
        remaining_seconds = remaining_seconds - hours * 3600
        minutes += remaining_seconds \ 60
        remaining_seconds = remaining_seconds - minutes * 60

        TxtOperationTime.Text = "Years " + Format((years), "00") + " ; " + "Days " + Format((days), "000") + " ; " + "Hours " + Format(hours, "00") + " ; " + "Mins " + Format((minutes), "00") + " ; " + "Secs " + Format(remaining_seconds, "00")
        lblHistoryUnits.Text = "PV units = " + Convert_to_PV_units(logged_PV_units)

        error_message = ""
        ' Bits &H10 through &H80 all give the same WIRE ERROR text. Bits &H20, &H40 and &H80 also
        ' set terms36, terms4 and terms5. This method only sets those flags to True and never
        ' clears them.
        If (diagnostics_error And &H10) = &H10 Then
            error_message = "WIRE ERROR"
        End If
        If (diagnostics_error And &H20) <> 0 Then
            error_message = "WIRE ERROR"

            terms36 = True
        End If
        If (diagnostics_error And &H40) <> 0 Then
            error_message = "WIRE ERROR"
            terms4 = True
        End If
        If (diagnostics_error And &H80) <> 0 Then
            error_message = "WIRE ERROR"
            terms5 = True
        End If
        lblSensorWireError.Text = ""
        ' A yellow background flags a fault and AliceBlue means none.
        If error_message = "" Then
            lblSensorWireError.BackColor = Color.AliceBlue
        Else
            lblSensorWireError.BackColor = Color.Yellow
        End If
        lblSensorWireError.Text = error_message


        error_message = ""
        ' Bit &H1 assigns while later bits append, so labels accumulate in bit order. For example,
        ' ADC_error = &H5 gives "(No Loop or ADC) (ADC crc) " with a trailing space.
        If (ADC_error And &H1) = &H1 Then
            error_message = "(No Loop or ADC) " ' Warning to operator 
        End If
        If (ADC_error And &H2) = &H2 Then
            error_message += "(ADC) " ' Warning to operator 
        End If
        If (ADC_error And &H4) = &H4 Then
            error_message += "(ADC crc) " ' Warning to operator 
        End If
        If (ADC_error And &H8) = &H8 Then
            error_message += "(ADC timeout) " ' Warning to operator 
        End If
        txtLoopAdcError.Text = ""
        If error_message = "" Then
            txtLoopAdcError.BackColor = Color.AliceBlue
        Else
            txtLoopAdcError.BackColor = Color.Yellow
        End If
        txtLoopAdcError.Text = error_message


        lblSerialNumber_1.Value = Serial_Number
        ' Raising loading while the calibration fields are filled keeps handlers that test it,
        ' like those above, from reacting to these code-driven changes.
        loading = True
        LblCalDate.Text = calibration_date
        txtCalCertNumber.Text = calibration_cert
        txtCalBy.Text = cal_by
        loading = False

        Timer1.Enabled = True
        ' The formatted strings, not the raw second counts, are stored in these variables.
        Operating_time_from_manufacture = TxtTotalOperationTime.Text
        Operating_time = TxtOperationTime.Text
        Cursor = Cursors.Default
        Exit Sub
' Restores the timer and cursor on each error. Because Resume Next continues after the failing
' statement, this block can run more than once and the method may still reach its normal end.
CAL_ERROR:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Resume Next
    End Sub

End Class
