' Handles the relay and display-mode settings of the DM650HM form and reads logged records from
' the display over a serial link. The checkbox and value handlers return at once while the shared
' loading flag is set; otherwise they copy the new value into DM600_config and show
' ToolStripWarning. Several KeyPress handlers share one character filter that discards every key
' not on its list. SortBands_A keeps the low band at or below the high band, and
' check_range_config shows or hides relay controls to match the chosen relay action.
' Command_READ_DM650_LOG_DATA reads the device's log memory in 240-byte blocks into
' smart_display_Log_buffer, opening and closing the port once for each block.
Imports SysaRex.Globals

Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Like the two handlers below, it only recomputes the mode flag from AdvancedModeCheckBox and
    ''' then shows ToolStripWarning.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged(sender As Object, e As EventArgs)

        ' loading is set around code-driven control writes, as in SortBands_A, so returning here
        ' keeps those writes from re-running this handler.
        If loading Then
            Exit Sub
        End If
        ' The mode flag depends only on AdvancedModeCheckBox, so the state of the box that raised
        ' this event is never read.
        update_display_mode()
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Same steps as Disply_Temp_CheckedChanged; the box that changed is not read.
    ''' </summary>
    Private Sub Temp_Max_min_Time_CheckedChanged(sender As Object, e As EventArgs)

        If loading Then
            Exit Sub
        End If
        update_display_mode()
        ToolStripWarning.Visible = True

    End Sub

    Private Sub Advanced_CheckedChanged(sender As Object, e As EventArgs)

        If loading Then
            Exit Sub
        End If
        update_display_mode()
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Stores the advanced-mode choice in DM600_config.int(4): 1 when AdvancedModeCheckBox is
    ''' checked, 0 otherwise. No other config slot is touched.
    ''' </summary>
    Private Sub update_display_mode()

        If AdvancedModeCheckBox.Checked = False Then
            DM600_config.int(4) = 0
        Else
            DM600_config.int(4) = 1
        End If


    End Sub

    ''' <summary>
    ''' A key passes while e.Handled stays False and is discarded once it is set to True at the end.
    ''' The same rule set is repeated in each message box and relay title handler, so a change to
    ''' the allowed characters has to be made in all of them.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            ' Backspace returns without touching e.Handled, which starts False, so the key still
            ' edits the text.
            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        ' Reached only when no rule matched. Setting Handled stops the character from reaching the
        ' text box.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same filter as TextBoxmessage0_KeyPress.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub

    Private Sub TextBoxmessage2_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then
            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub

    Private Sub TextBoxmessage3_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub

    Private Sub TextBoxmessage4_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub

    Private Sub TextBoxmessage5_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub


    Private Sub TextBoxmessage6_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sets which relay A controls are visible according to the action chosen in cboRelay_A_Action.
    ''' It does nothing while loading is set.
    ''' </summary>
    Private Sub check_range_config()

        If loading = False Then
            ' The source combo and its label are shown first for every action. Only index 7 hides
            ' them again below.
            cboRelaySource.Visible = True
            LabelRlySource.Visible = True

            ' Index 0 hides only Panelrelay. The setpoint, band and dead-band controls keep
            ' whatever visibility they had.
            If cboRelay_A_Action.SelectedIndex = 0 Then

                Panelrelay.Visible = False

            ElseIf cboRelay_A_Action.SelectedIndex = 1 Or cboRelay_A_Action.SelectedIndex = 2 Or cboRelay_A_Action.SelectedIndex = 3 Or cboRelay_A_Action.SelectedIndex = 4 Then

                ' Indexes 1 to 4 use a single threshold: the setpoint and dead band are shown and
                ' both band inputs are hidden. Panelrelay is left as it was.
                SetPoint_A.Visible = True
                lblSetpointA.Visible = True
                HighBand_A.Visible = False
                LowBand_A.Visible = False

                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"


                lblDeadBandA.Visible = True
                DeadBand_A.Visible = True

            ElseIf cboRelay_A_Action.SelectedIndex = 5 Or cboRelay_A_Action.SelectedIndex = 6 Then

                ' Indexes 5 and 6 use a band: lblSetpointA becomes the high-band caption and
                ' lblHighBandA the low-band one. SetPoint_A and Panelrelay keep their current
                ' visibility.
                lblSetpointA.Visible = True
                HighBand_A.Visible = True
                LowBand_A.Visible = True
                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"

                lblDeadBandA.Visible = True
                DeadBand_A.Visible = True

            ElseIf cboRelay_A_Action.SelectedIndex = 7 Then
                ' Index 7 shows Panelrelay and hides every threshold input and the source
                ' selector. Any index above 7 changes nothing beyond the source controls shown
                ' above.
                Panelrelay.Visible = True
                lblSetpointA.Visible = False
                lblSetpointA.Text = ""

                lblHighBandA.Text = ""

                lblDeadBandA.Visible = False
                HighBand_A.Visible = False
                LowBand_A.Visible = False
                DeadBand_A.Visible = False
                cboRelaySource.Visible = False
                LabelRlySource.Visible = False
                SetPoint_A.Visible = False


            End If


        End If


    End Sub

    ''' <summary>
    ''' After a high-band edit, SortBands_A swaps the two bands if needed, and then both are stored,
    ''' because the sort may have changed either control.
    ''' </summary>
    Private Sub HighBand_ValueChanged(sender As Object, e As EventArgs) Handles HighBand_A.ValueChanged

        If loading Then
            Exit Sub
        End If
        ' SortBands_A returns with loading still set. The reset to False after the stores is what
        ' lets the handlers run again.
        SortBands_A(2)
        loading = True

        ' floats(7) holds the high band and floats(6) the low band. Example: setting high to 10
        ' while low is 20 leaves low 10 and high 20 in both the controls and the config.
        DM600_config.floats(7) = HighBand_A.Value
        DM600_config.floats(6) = LowBand_A.Value
        loading = False
        ToolStripWarning.Visible = True

    End Sub


    ''' <summary>
    ''' The setpoint goes straight to floats(4). Unlike the bands, it is not compared with any other
    ''' value.
    ''' </summary>
    Private Sub SetPoint_ValueChanged(sender As Object, e As EventArgs) Handles SetPoint_A.ValueChanged

        If loading Then
            Exit Sub
        End If

        loading = True

        loading = False
        DM600_config.floats(4) = SetPoint_A.Value

        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Mirror of HighBand_ValueChanged for the low band. The order of the two stores does not
    ''' matter because both are read after the sort.
    ''' </summary>
    Private Sub LowBand_ValueChanged(sender As Object, e As EventArgs) Handles LowBand_A.ValueChanged

        If loading Then
            Exit Sub
        End If
        SortBands_A(2)
        loading = True
        DM600_config.floats(6) = LowBand_A.Value
        DM600_config.floats(7) = HighBand_A.Value

        loading = False


        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The dead band goes to floats(5) with no check against the setpoint or the bands.
    ''' </summary>
    Private Sub DeadBand_ValueChanged(sender As Object, e As EventArgs) Handles DeadBand_A.ValueChanged

        If loading Then
            Exit Sub
        End If
        loading = True
        loading = False
        DM600_config.floats(5) = DeadBand_A.Value

        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Puts the smaller of the two band values in LowBand_A and the larger in HighBand_A. Arguments
    ''' 1 and 2 do the same thing; any other value sorts only the local copy and changes no control.
    ''' loading is set for the whole call, so the control writes do not re-enter the ValueChanged
    ''' handlers.
    ''' </summary>
    Private Sub SortBands_A(ByVal ComboSelection As Integer)
        Dim Desired_range(1) As Decimal
        Dim LowBand As Decimal
        Dim highBand As Decimal

        loading = True
        highBand = HighBand_A.Value
        LowBand = LowBand_A.Value
        Desired_range(0) = highBand
        Desired_range(1) = LowBand
        ' Array.Sort orders ascending, so index 0 holds the lower value whichever control it came
        ' from. Equal values leave both controls unchanged.
        Array.Sort(Desired_range)
        ' relay 1
        If ComboSelection = 1 Then
            LowBand_A.Value = Desired_range(0)
            HighBand_A.Value = Desired_range(1)


            ' Relay 2
        ElseIf ComboSelection = 2 Then
            LowBand_A.Value = Desired_range(0)
            HighBand_A.Value = Desired_range(1)
        End If


        ' loading stays True on return, so callers must set it back to False themselves, as both
        ' band handlers do.
        loading = True
    End Sub

    ''' <summary>
    ''' Same filter as the message boxes, applied to the relay A title.
    ''' </summary>
    Private Sub RelayA_title_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RelayA_title.KeyPress
        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If


        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same filter again, for the relay B title.
    ''' </summary>
    Private Sub RelayB_Title_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' catch special keys
        If e.KeyChar = Chr(Keys.Back) Then

            Return
        End If

        ' numbers
        If Asc(e.KeyChar) >= Asc("/") And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
            Return
        End If

        ' uppercase alpha characters
        If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
            e.Handled = False
            Return
        End If

        ' lowercase alpha characters
        If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
            e.Handled = False
            Return
        End If

        'valid non alpha numeric characters allowed
        If Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc(":") Or Asc(e.KeyChar) = Asc("_") Or Asc(e.KeyChar) = Asc("\") Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False

            Return
        End If

        e.Handled = True
    End Sub


    ''' <summary>
    ''' Reads No_logs records from device log memory into
    ''' Smart_Display_comms.smart_display_Log_buffer, one 240-byte request per block. It returns the
    ''' status of the last step that ran.
    ''' </summary>
    Private Function Command_READ_DM650_LOG_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer, ByVal No_logs As Integer) As FT_ERRORS
        ' Any runtime error jumps to Error_clean_up, which closes the port and returns
        ' FT_IO_ERROR.
        On Error GoTo Error_clean_up
        Dim block As Integer
        'Registers: Variable representing web control’s register values
        Dim Registers(3) As Long
        'txBuf: Variable used to construct message to be sent to the web control
        Dim txBuf(3) As Byte
        Dim count As Integer
        Dim start As Integer
        Dim blocks As Long
        ' Each record takes 11 bytes and each block holds 240. The count is rounded up: for 100
        ' logs, (1100 + 239) \ 240 = 5, so blocks 0 to 4 are read.
        blocks = (No_logs * 11 + 239) \ 240
        ' With No_logs of zero or less, blocks is at most zero and the loop is skipped. ftStatus
        ' is not set here before the loop, so its existing value is returned.
        For block = 0 To blocks - 1

            ' The port is opened for each block and closed at the end of the same pass. A failed
            ' open, build or send does not end the loop; the next pass overwrites ftStatus, so
            ' such a failure is returned only when it happens on the last block.
            ftStatus = Smart_Display_comms.Open_Port_For_smart_display_Communications(dSerial) 'Attempt to open the serial port. Error message if unsuccessful

            ' start is the byte offset of this block in the log buffer; for example, block 2 fills
            ' indices 480 to 719.
            start = block * 240


            ReDim txBuf(3) 'Initialize txBuf array

            If ftStatus = FT_ERRORS.FT_OK Then   'check Open return status
                ' The request asks for 240 bytes (0 * 60 + 240) at memory_address + block. The
                ' device address therefore moves up by one per block while the buffer offset moves
                ' up by 240.
                ftStatus = USB_FTDI.Build_block_message(device_address, USB_FTDI.COMMAND_FUNCTION.READ_DATA, 0 * 60 + 240, memory_address + block, txBuf, True) 'Add to array txBuf the proper value
                If ftStatus = FT_ERRORS.FT_OK Then   'check Build message return status
                    ftStatus = Smart_Display_comms.Send_smart_display_block_Message(txBuf, False, device_address) 'Send message

                    If ftStatus = FT_ERRORS.FT_OK Then   'check the send message return status
                        ' After the send, the code reads the reply status from txBuf(1) and the
                        ' data bytes from txBuf(3) onward.
                        If txBuf(1) = USB_FTDI.COMMAND_RESPONSE.COMMAND_COMPLETE Then
                            For count = 0 To 239

                                Smart_Display_comms.smart_display_Log_buffer(count + start) = txBuf(3 + count)
                            Next

                        Else


                            ' The loop stops at a failed block, so its status is the value
                            ' returned.
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                            Exit For


                        End If
                    End If
                End If
            End If


            Smart_Display_comms.Close_Port_smart_display()
        Next

        ' Exit For skips the close inside the loop, so this call closes the port on that path.
        ' After a normal finish it runs once more after the last close in the loop.
        Smart_Display_comms.Close_Port_smart_display()
        Return ftStatus

Error_clean_up:
        ' Reached only through On Error. The port is closed whichever step failed, and the value
        ' in ftStatus is not returned.
        Smart_Display_comms.Close_Port_smart_display()
        Return FT_ERRORS.FT_IO_ERROR
    End Function




End Class
