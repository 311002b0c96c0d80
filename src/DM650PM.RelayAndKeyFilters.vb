' Handles the relay, log, profile and clock parts of the DM650PM form. It filters keys typed into
' the title and message boxes, and shows or hides relay controls and diagrams to match the
' selected relay action. It also stores edited values into DM600_config, reads and clears device
' logs, and reads the device clock. The shared loading flag makes handlers ignore changes made by
' code; SortBands_A and Draw_X_Y_Grid_Profile set it while they write to controls. Handlers that
' change a stored value also show ToolStripWarning, and the clear-log and clock actions pause
' Timer1 and show the wait cursor until the device call ends.
Imports SysaRex.Network_Layer
Imports SysaRex.USB_FTDI
Imports SysaRex.Globals

Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Outside of loading, copies the AdvancedModeCheckBox state into the config through
    ''' update_display_mode and shows ToolStripWarning, so values set by code while loading do not
    ''' mark the config as changed.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged(sender As Object, e As EventArgs)
        If Not loading Then
            Call update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the advanced-mode choice as an integer flag in DM600_config.int(4): 1 when the box is
    ''' checked and 0 otherwise.
    ''' </summary>
    Private Sub update_display_mode()
        If AdvancedModeCheckBox.Checked Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If
    End Sub

    ''' <summary>
    ''' Restricts the characters accepted by a message box: e.Handled = True drops the key and False
    ''' lets it through. Backspace (code 8) skips every check, so e.Handled keeps its default and
    ''' the key is processed normally.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Not Asc(e.KeyChar) = 8 Then
            ' The range 47 to 57 admits the slash as well as the digits 0 to 9; the next two
            ' ranges admit A to Z and a to z.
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
    ''' Same filter as TextBoxmessage0_KeyPress. A change to the allowed set has to be made in every
    ''' copy of this handler.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Not Asc(e.KeyChar) = 8 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress; keep all copies in step.
    ''' </summary>
    Private Sub TextBoxmessage2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If Not Asc(e.KeyChar) = 8 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress; keep all copies in step.
    ''' </summary>
    Private Sub TextBoxmessage3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If Not Asc(e.KeyChar) = 8 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress; keep all copies in step.
    ''' </summary>
    Private Sub TextBoxmessage4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If Not Asc(e.KeyChar) = 8 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress; keep all copies in step.
    ''' </summary>
    Private Sub TextBoxmessage5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If Not Asc(e.KeyChar) = 8 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress; keep all copies in step.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        If Not Asc(e.KeyChar) = 8 Then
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

    Private Sub DataGridMessageA_on_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)

    End Sub

    Private Sub DataGridMessageA_on_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Shows and hides the relay setting controls to match the selected relay action, and does
    ''' nothing while loading. The units label is made visible first and hidden again only for index
    ''' 7. An index outside 0 to 7, such as -1 when nothing is selected, changes nothing except that
    ''' label.
    ''' </summary>
    Private Sub check_range_config()

        If Not loading Then

            lblOut1ProcessUnits.Visible = True
            If cboRelay_Action.SelectedIndex = 0 Then ' Off
                Panelrelay.Visible = False

            ElseIf cboRelay_Action.SelectedIndex = 1 Or cboRelay_Action.SelectedIndex = 2 Or cboRelay_Action.SelectedIndex = 3 Or cboRelay_Action.SelectedIndex = 4 Then ' High Alarm / High Control / Low Alarm /Low Control
                SetPoint.Visible = True
                lblSetpointA.Visible = True
                HighBand.Visible = False
                LowBand.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"
                lblDeadBandA.Visible = True
                DeadBand.Visible = True

            ElseIf cboRelay_Action.SelectedIndex = 5 Or cboRelay_Action.SelectedIndex = 6 Then 'Inside Band / Outside Band
                SetPoint.Visible = False
                lblSetpointA.Visible = True
                HighBand.Visible = True
                LowBand.Visible = True
                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"
                lblDeadBandA.Visible = True
                DeadBand.Visible = True

            ElseIf cboRelay_Action.SelectedIndex = 7 Then ' Key Pressed
                Panelrelay.Visible = True
                lblSetpointA.Visible = False
                lblSetpointA.Text = ""
                lblHighBandA.Text = ""
                lblDeadBandA.Visible = False
                HighBand.Visible = False
                LowBand.Visible = False
                DeadBand.Visible = False
                lblOut1ProcessUnits.Visible = False
                SetPoint.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the relay diagrams. The key diagram is shown first and cleared again only for Off (0)
    ''' and Key Pressed (7), so indices 1 to 6 show it beside the matching relay picture. For an
    ''' index outside 0 to 7, the key diagram is shown and the relay picture is left as it was.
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
    ''' Runs on every selection change and has no loading check of its own, so ToolStripWarning is
    ''' shown whenever the index changes. Off hides the relay panel. Any other choice shows the
    ''' panel, lays out its controls and sets the units caption to the pressure units. The diagrams
    ''' are refreshed in every case.
    ''' </summary>
    Private Sub cboTripAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelay_Action.SelectedIndexChanged

        If cboRelay_Action.SelectedIndex = 0 Then
            Panelrelay.Visible = False
        Else
            Panelrelay.Visible = True

            check_range_config()
            ' check the relay drawings
            lblOut1ProcessUnits.Text = pressure_units_string
        End If

        changediagramsrlya()

        ToolStripWarning.Visible = True
    End Sub


    Private Sub HighBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighBand.ValueChanged
        If Not loading Then
            ' SortBands_A sets loading before it writes the controls, so the ValueChanged events
            ' its writes raise, including this handler's own, return at once instead of recursing.
            ' Example: with LowBand at 5, typing 3 into HighBand sorts to {3, 5}, giving LowBand 3
            ' and HighBand 5, and floats(6) = 3, floats(7) = 5 are stored.
            SortBands_A(2)
            loading = True
            ' SortBands_A leaves loading set to True, and this False clears it. Both band values
            ' stored are the ones after sorting.
            DM600_config.floats(7) = HighBand.Value
            DM600_config.floats(6) = LowBand.Value
            loading = False
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The set point is stored in floats(4). The loading check keeps values set by code from being
    ''' written back and flagged as changed.
    ''' </summary>
    Private Sub SetPoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint.ValueChanged
        If Not loading Then
            DM600_config.floats(4) = SetPoint.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub LowBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowBand.ValueChanged
        If Not loading Then
            ' Mirror of HighBand_ValueChanged: sorting first keeps floats(6) no greater than
            ' floats(7), whichever band control was edited.
            SortBands_A(2)
            loading = True
            ' SortBands_A leaves loading set to True, and this False clears it. Both band values
            ' stored are the ones after sorting.
            DM600_config.floats(6) = LowBand.Value
            DM600_config.floats(7) = HighBand.Value
            loading = False
            ToolStripWarning.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Puts the smaller of the two band values into LowBand and the larger into HighBand.
    ''' ComboSelection 1 and 2 do the same; any other value only sets loading. loading is set before
    ''' the writes so that the ValueChanged events they raise return at once.
    ''' </summary>
    Private Sub SortBands_A(ByVal ComboSelection As Integer)
        Dim MyHighValue, MyLowvalue As Decimal

        loading = True

        MyHighValue = HighBand.Value
        MyLowvalue = LowBand.Value

        Dim Values_A() As Decimal = {MyHighValue, MyLowvalue}

        ' Ascending sort, so index 0 holds the lower value. Example: High 2.5 and Low 7.0 give
        ' {2.5, 7.0}, so the controls swap to Low 2.5 and High 7.0.
        Array.Sort(Values_A)

        If ComboSelection = 1 Then
            LowBand.Value = Values_A(0)
            HighBand.Value = Values_A(1)
        ElseIf ComboSelection = 2 Then
            LowBand.Value = Values_A(0)
            HighBand.Value = Values_A(1)
        End If

        loading = True

    End Sub
    ''' <summary>
    ''' The deadband is stored in floats(5), with the same loading guard as the other setpoint
    ''' handlers.
    ''' </summary>
    Private Sub DeadBand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadBand.ValueChanged
        If Not loading Then
            DM600_config.floats(5) = DeadBand.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub DataGridMessageB_on_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)

    End Sub

    Private Sub DataGridMessageB_on_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Same character filter as the message boxes, wired to the KeyPress event of Relay_title.
    ''' </summary>
    Private Sub RelayA_title_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Relay_title.KeyPress

        If Not Asc(e.KeyChar) = 8 Then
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
    ''' Same character filter again; keep it in step with the other copies.
    ''' </summary>
    Private Sub RelayB_Title_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Not Asc(e.KeyChar) = 8 Then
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
    ''' Reads No_logs log records from the device in 240-byte blocks into smart_display_Log_buffer,
    ''' and returns the status of the last block tried. For each block it opens the port, builds a
    ''' read request, sends it and closes the port again. A runtime error jumps to ErrorHandler,
    ''' which closes the port and returns FT_IO_ERROR.
    ''' </summary>
    Private Function Command_READ_DM730_LOG_DATA( _
    ByVal dSerial As String, _
    ByVal device_address As Byte, _
    ByVal memory_address As Int32, _
    ByVal No_logs As Int32) As Globals.FT_ERRORS

        On Error GoTo ErrorHandler:

        Dim m As Int32
        Dim var_offset As Int32
        Dim i As Integer

        Dim input_buffer(0 To 3) As Byte
        Dim device_address_val As Int64

        Dim FTDI_return As Globals.FT_ERRORS
        Dim Address_val(0 To 3) As Int64
        ' Each log takes 15 bytes and each block read is 240 bytes, so 16 logs fit in a block. The
        ' count is rounded up to whole blocks. For example, 32 logs gives (480 + 239) \ 240 = 2,
        ' and the loop below then runs m = 0 to 1, which is two blocks.
        Dim No_logs_count As Int64 = ((No_logs * 15) + 239) \ 240

        ' With No_logs of 0 the count is 0 and the loop does not run, so the value returned is
        ' whatever the shared ftStatus held before the call.
        For m = 0 To No_logs_count - 1
            ftStatus = Open_Port_For_smart_display_Communications(dSerial)
            ' The buffer offset grows by 240 bytes per block, while the device address passed to
            ' Build_block_message grows by one. Block m therefore lands at
            ' smart_display_Log_buffer(m * 240) through (m * 240 + 239).
            var_offset = m * 240
            ReDim input_buffer(0 To 3)
            If ftStatus = FT_ERRORS.FT_OK Then
                ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 240, memory_address + m, input_buffer, True)
                If ftStatus = FT_ERRORS.FT_OK Then
                    ftStatus = Send_smart_display_block_Message(input_buffer, False, device_address)
                    If ftStatus = FT_ERRORS.FT_OK Then
                        ' Byte 1 of the reply must equal COMMAND_COMPLETE, otherwise the block
                        ' counts as an I/O error. Data starts at byte 3, so the reply must hold at
                        ' least 243 bytes for the copy below.
                        If input_buffer(1) <> COMMAND_RESPONSE.COMMAND_COMPLETE Then
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        Else
                            For i = 0 To 239
                                smart_display_Log_buffer(i + var_offset) = input_buffer(3 + i)
                            Next
                        End If
                    End If
                End If
            End If
            ' The port is closed after every block, whether the block succeeded or failed.
            Close_Port_smart_display()
            If ftStatus <> FT_ERRORS.FT_OK Then Exit For
        Next
        Close_Port_smart_display()
        ' The loop stops at the first failed block, so a failure of any block is returned.
        Return (ftStatus)

' Reached through On Error. The port is closed before the error status is returned.
ErrorHandler:

        Close_Port_smart_display()

        Return FT_ERRORS.FT_IO_ERROR

    End Function

    ''' <summary>
    ''' Clears the device log. Timer1 is stopped and the wait cursor shown while the device call
    ''' runs, so no timer tick fires during it. Both are restored afterwards, and a message box
    ''' reports any status other than FT_OK.
    ''' </summary>
    Private Sub ClearLogData_Click(sender As Object, e As EventArgs) Handles ClearLogData.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Dim FTDI_return As Globals.FT_ERRORS
        FTDI_return = Command_CLR_DM600_log(Globals.dserial, 0)
        If FTDI_return <> Globals.FT_ERRORS.FT_OK Then MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
ErrorHandler:

        MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub
    ''' <summary>
    ''' Rebuilds the profile grid from the config. It returns at once while loading, and it holds
    ''' loading True while the data source is replaced, so handlers raised by the rebind are
    ''' ignored.
    ''' </summary>
    Public Sub Draw_X_Y_Grid_Profile()

        If loading Then Exit Sub

        loading = True
        DataGridProfile.DataSource = X_Y_Table_Profile()
        loading = False

        DataGridProfile.Columns(0).Width = 250
        DataGridProfile.Columns(0).DefaultCellStyle.ForeColor = Color.Blue
        DataGridProfile.Columns(1).Width = 250
        DataGridProfile.Columns(1).DefaultCellStyle.ForeColor = Color.Crimson
        ' Column 1 holds the process value and is displayed with display_format_string.
        DataGridProfile.Columns(1).DefaultCellStyle.Format = display_format_string

        ' Ensure the data is ordered by x
        DataGridProfile.Sort(DataGridProfile.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Builds a two-column table of profile points. Column 0 is the input value, named by
    ''' input_units, and column 1 is the process value. Point j takes its x from
    ''' DM600_config.fp(2*(j-1)) and its y from fp(2*(j-1)+1), for config_input_byte(2) points.
    ''' </summary>
    Function X_Y_Table_Profile() As DataTable

        ' Returns the x_y Table Profile
        Dim Localtable As DataTable
        Dim i As Byte
        Dim j As Byte

        Dim legendText As String = ""
        Dim format_string As String
        Dim Column1 As Integer
        Dim Column2 As Integer

        Localtable = New DataTable
        Localtable.Clear()

        ' Rounds the Y value to the precision of the smart display 
        If DM600_config.int(14) = 6 Then
            ' When int(14) is 3 to 6, the format has int(14) - 1 decimal places; for example, 4
            ' gives three. Any other value, including 0 to 2 or above 6, falls back to one decimal
            ' place.
            format_string = "###0.00000"
        ElseIf DM600_config.int(14) = 5 Then
            format_string = "###0.0000"
        ElseIf DM600_config.int(14) = 4 Then
            format_string = "###0.000"
        ElseIf DM600_config.int(14) = 3 Then
            format_string = "###0.00"
        Else
            format_string = "###0.0"
        End If

        ' Both columns are Decimal, so the formatted strings added below are stored back as
        ' numbers, and the formatting only rounds them. Example: an x of 1.23456 is stored as
        ' 1.235.
        Localtable.Columns.Add(input_units, GetType(System.Decimal))
        Localtable.Columns.Add("(PV) " & smart_display_tag_manifest.log_unit_string, GetType(System.Decimal))
        With DM600_config
            ' config_input_byte(2) is the point count set by segments_ValueChanged. With 0 the
            ' loop does not run and the table has no rows; a count above 255 makes CByte raise an
            ' overflow.
            For j = 1 To CByte(.config_input_byte(2))

                ' Example: j = 3 reads the pair fp(4) and fp(5).
                Localtable.Rows.Add(Format(.fp((j - 1) * 2), "#0.000"), Format(.fp(1 + ((j - 1) * 2)), format_string))

            Next

        End With

        Return (Localtable)

    End Function

    ''' <summary>
    ''' Stores the new segment count before redrawing, because X_Y_Table_Profile reads the row count
    ''' from config_input_byte(2).
    ''' </summary>
    Private Sub segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles segments.ValueChanged
        If Not loading Then
            DM600_config.config_input_byte(2) = Convert.ToInt32(segments.Value)
            Draw_X_Y_Grid_Profile()
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reads the device clock and shows it as hh:mm:ss in ReadTime and dd/mm/year in ReadDate, also
    ''' keeping both strings in ecodin_time and ecodin_date. Timer1 is paused and the wait cursor
    ''' shown during the read. On a failed status or a runtime error, both are restored and the text
    ''' boxes keep their old values.
    ''' </summary>
    Private Sub read_clock()

        Dim hr As String
        Dim mn As String
        Dim sc As String
        Dim dd As String
        Dim mm As String
        '________________________________________________________ Local DM700 Time Date

        Me.ActiveControl = Nothing
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        On Error GoTo ErrorHandler:

        Dim FTDI_return As Globals.FT_ERRORS

        ' The time fields in smart_display_tag_manifest.log_time_now are read only after this
        ' call. A status other than FT_OK jumps to ErrorHandler before they are used.
        FTDI_return = Command_READ_DM600_TIME(Globals.dserial, 1)
        If FTDI_return <> Globals.FT_ERRORS.FT_OK Then GoTo ErrorHandler

        'Time Date settings

        If smart_display_tag_manifest.log_time_now.hours > 9 Then
            ' Each field under 10 gets a leading zero, so every part is two digits: 7 becomes
            ' "07", while 12 stays "12".
            hr = smart_display_tag_manifest.log_time_now.hours
        Else
            hr = "0" & smart_display_tag_manifest.log_time_now.hours
        End If

        If smart_display_tag_manifest.log_time_now.minutes > 9 Then
            mn = smart_display_tag_manifest.log_time_now.minutes
        Else
            mn = "0" & smart_display_tag_manifest.log_time_now.minutes
        End If

        If smart_display_tag_manifest.log_time_now.seconds > 9 Then
            sc = smart_display_tag_manifest.log_time_now.seconds
        Else
            sc = "0" & smart_display_tag_manifest.log_time_now.seconds
        End If

        If smart_display_tag_manifest.log_time_now.day > 9 Then
            dd = smart_display_tag_manifest.log_time_now.day
        Else
            dd = "0" & smart_display_tag_manifest.log_time_now.day
        End If

        If smart_display_tag_manifest.log_time_now.month > 9 Then
            mm = smart_display_tag_manifest.log_time_now.month
        Else
            mm = "0" & smart_display_tag_manifest.log_time_now.month
        End If

        ' Example: 9:5:30 on day 3 of month 4 gives "09:05:30" and "03/04/" followed by the year,
        ' which is used without padding.
        ecodin_time = hr & ":" & mn & ":" & sc
        ecodin_date = dd & "/" & mm & "/" & smart_display_tag_manifest.log_time_now.year

        ReadTime.Text = ecodin_time
        ReadDate.Text = ecodin_date

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' Reached on a failed status or a runtime error. It restores the timer and cursor without changing
' the shown time.
ErrorHandler:

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub
End Class
