' Event handlers for the DM650TM form that either send a command to the device over dserial or
' copy control values into the shared DM600_config record. The command handlers pause Timer1 and
' show the wait cursor, check the returned FT_ERRORS status, and restore both on every exit path.
' Setting the location validates the latitude and longitude text, then reads the manifest, puts
' both values into smart_display_tag_manifest, and writes the manifest back, stopping at the first
' failed step. The configuration handlers return at once while loading is True, so filling the
' controls from code writes nothing back. Some of them also make ToolStripWarning visible.
Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the self-calibration command for input point 3 and then runs the signal read handler,
    ''' whether or not calibration succeeded.
    ''' </summary>
    Private Sub ButtonCal200mV_Click(sender As Object, e As EventArgs) Handles ButtonCal200mV.Click
        ' Any runtime error from here on jumps to L0, which restores the timer and cursor before
        ' resuming.
        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Sleep(100)
        Dim ftStatus As FT_ERRORS
        ' Only a returned status other than FT_OK shows this message; a raised error goes to L0
        ' instead.
        ftStatus = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1) '3 = 200mV
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 200mV did not work due to communication error")
        End If

        ' Calls the read button's handler directly, with 1 as the sender and no event args, rather
        ' than through a click.
        signal_read_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next continues with the statement after the one that raised. The remaining steps,
        ' including signal_read_Click and the final restore, still run.
        Resume Next
    End Sub

    Private Sub SetmV_Click(sender As Object, e As EventArgs) Handles SetmV.Click
        ' Timer1 stays stopped and the wait cursor stays up until the command returns; both are
        ' restored whatever the status.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS
        ' The 0 argument is passed unchanged; only a non-OK status produces the message.
        ftStatus = Command_DM600_SET_TC(dserial, 0)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Set TC did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        MsgBox("Set TC did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    Private Sub Set_RTD_Click(sender As Object, e As EventArgs) Handles Set_RTD.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftStatus As FT_ERRORS
        ' Same pattern as SetmV_Click, with the RTD command in place of the TC one.
        ftStatus = Command_DM600_SET_RTD(dserial, 0)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Set RTD did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
        MsgBox("Set RTD did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' A user click raises CheckedChanged and then Click, so int(9) is written twice with the same
    ''' value. Only this Click path shows ToolStripWarning; setting Checked from code raises
    ''' CheckedChanged alone.
    ''' </summary>
    Private Sub AlertMessageCheckBox_Click(sender As Object, e As EventArgs) Handles AlertMessageCheckBox.Click
        If loading Then Exit Sub
        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(9) = 1
        Else
            DM600_config.int(9) = 0
        End If
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Keeps int(9) in step with the box when Checked changes from code, as long as loading is
    ''' False. Checked gives 1 and unchecked gives 0.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If loading Then Exit Sub
        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(9) = 1
        Else
            DM600_config.int(9) = 0
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when the button gains or loses its check, and this handler writes 0
    ''' either way without reading Checked. rbSensorHigh_CheckedChanged writes 1 on the same terms.
    ''' </summary>
    Private Sub rbSensorLow_CheckedChanged(sender As Object, e As EventArgs) Handles rbSensorLow.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(8) = 0
        ToolStripWarning.Visible = True
    End Sub

    Private Sub rbSensorHigh_CheckedChanged(sender As Object, e As EventArgs) Handles rbSensorHigh.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(8) = 1
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ComboBoxMsgA0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA0.SelectedIndexChanged
        If loading Then Exit Sub
        ' SelectedIndex is stored as is, so an empty selection stores -1. Each of the eight A
        ' combos writes only its own slot, 0 to 7.
        DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA1.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA2.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA3.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA4.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA5.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA6.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgA7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA7.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB0.SelectedIndexChanged
        If loading Then Exit Sub
        ' Same as the A combos, but into display_messageB_on. Slot n always comes from
        ' ComboBoxMsgBn.
        DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB1.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB2.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB3.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB4.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB5.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB6.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB7.SelectedIndexChanged
        If loading Then Exit Sub
        DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedIndex
    End Sub

    'Display Alerts:
    Private Sub CheckBoxAlert0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert0.CheckedChanged
        If loading Then Exit Sub
        ' CheckState is stored as given: 0 for unchecked, 1 for checked, 2 for indeterminate. The
        ' eight boxes fill slots 0 to 7.
        DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
    End Sub

    Private Sub CheckBoxAlert1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert1.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
    End Sub

    Private Sub CheckBoxAlert2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert2.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
    End Sub

    Private Sub CheckBoxAlert3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert3.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
    End Sub

    Private Sub CheckBoxAlert4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert4.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
    End Sub

    Private Sub CheckBoxAlert5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert5.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
    End Sub

    Private Sub CheckBoxAlert6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert6.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
    End Sub

    Private Sub CheckBoxAlert7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert7.CheckedChanged
        If loading Then Exit Sub
        DM600_config.display_alert(7) = CheckBoxAlert7.CheckState
    End Sub

    'Display message 
    Private Sub TextBoxmessage0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage0.TextChanged
        If loading Then Exit Sub
        ' PadRight fills with spaces up to 33 characters but never shortens, so "Hi" becomes "Hi"
        ' plus 31 spaces, while a 40-character text is stored as all 40. Only seven message boxes
        ' exist, for slots 0 to 6.
        DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage1.TextChanged
        If loading Then Exit Sub
        DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage2.TextChanged
        If loading Then Exit Sub
        DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage3.TextChanged
        If loading Then Exit Sub
        DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage4.TextChanged
        If loading Then Exit Sub
        DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage5.TextChanged
        If loading Then Exit Sub
        DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " "c)
    End Sub

    Private Sub TextBoxmessage6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage6.TextChanged
        If loading Then Exit Sub
        DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " "c)
    End Sub

    'Relay Messages:
    Private Sub ComboBoxrelaymessage_on_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_on_A.SelectedIndexChanged
        If loading Then Exit Sub
        ' relay_message_on_A holds both relay A selections: slot 0 takes the "on" combo and slot 1
        ' the "off" combo.
        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
    End Sub

    Private Sub ComboBoxrelaymessage_off_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_off_A.SelectedIndexChanged
        If loading Then Exit Sub
        ' Writes to relay_message_on_A(1) even though the control is the "off" combo.
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
    End Sub

    Private Sub RelayA_title_TextChanged(sender As Object, e As EventArgs) Handles txtRelayTitle.TextChanged
        If loading Then Exit Sub
        ' Unlike the display messages, the relay title is stored as typed, with no padding to a
        ' fixed width.
        DM600_config.relay_A_title = txtRelayTitle.Text
    End Sub

    'Range Changes
    Private Sub NumericUpDownRange1_F_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange1_F.ValueChanged
        If loading Then Exit Sub
        ' Each range control passes its own number, 1 to 7, to SortRangedValues.
        SortRangedValues(1)
    End Sub

    Private Sub NumericUpDownRange2_F_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange2_F.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(2)
    End Sub

    Private Sub NumericUpDownRange3_F_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange3_F.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(3)
    End Sub

    Private Sub NumericUpDownRange4_F_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange4_F.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(4)
    End Sub

    Private Sub NumericUpDownRange5_F_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange5_F.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(5)
    End Sub

    Private Sub NumericUpDownRange6_F_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange6_F.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(6)
    End Sub

    Private Sub NumericUpDownRange7_F_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRange7_F.ValueChanged
        If loading Then Exit Sub
        SortRangedValues(7)
    End Sub

    'GPS location stuff:
    Private Sub LinkLabelLongLatSite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelLongLatSite.LinkClicked
        ' Opens the address with the system's default handler.
        Process.Start("http://www.latlong.net/")
    End Sub


    Private Sub ButtonWriteCoordianates_Click(sender As Object, e As EventArgs) Handles ButtonWriteCoordianates.Click
        On Error GoTo L0
        ' Timer1 is stopped and the wait cursor shown here, and each of the four exits below
        ' re-enables the timer and restores the cursor.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Text passes when upper and lower case match, which holds when it has no cased letters.
        ' "45.5", "-0.12" and even "" pass, while "4a" fails. Text that passes but is not a number
        ' still reaches CDec and raises, which lands in L0.
        If TextBoxLatitude.Text.ToUpper = TextBoxLatitude.Text.ToLower Then
            'it is a number
        Else
            MessageBox.Show("Latitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If TextBoxLongitude.Text.ToUpper = TextBoxLongitude.Text.ToLower Then
            'it is a number
        Else
            MessageBox.Show("Longitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        Dim ftStatus As FT_ERRORS
        ' The manifest read comes first. A failure here stops before the location fields are set
        ' or anything is written.
        ftStatus = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' CDec parses with the current culture, so the decimal separator must match the system
        ' setting. Text that cannot be parsed raises and jumps to L0 before the write.
        smart_display_tag_manifest.latitude = CDec(TextBoxLatitude.Text)
        smart_display_tag_manifest.longitude = CDec(TextBoxLongitude.Text)
        ' Writes the manifest back with the two new values, after the read above has succeeded.
        ftStatus = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        ' Reached by any runtime error in the method, including CDec on text that passed the
        ' letter check.
        MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Exit Sub leaves the method here, so nothing after the statement that raised runs once
        ' this message is shown.
        Exit Sub
    End Sub

    Private Sub LinkLabelViewOnMaps_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelViewOnMaps.LinkClicked
        ' Builds the place address from the box text as typed. For example, 51.5 and -0.12 give
        ' .../maps/place/51.5,-0.12.
        Process.Start("https://www.google.com/maps/place/" & TextBoxLatitude.Text & "," & TextBoxLongitude.Text)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    Private Sub Resolution_1_CheckedChanged(sender As Object, e As EventArgs) Handles Resolution_1.CheckedChanged
        If loading Then Exit Sub
        ' The two resolution buttons share int(6), with 0 for Resolution_1 and 1 for Resolution_2.
        ' As with the sensor buttons, each writes its value whenever its check changes.
        DM600_config.int(6) = 0
        ToolStripWarning.Visible = True
    End Sub

    Private Sub Resolution_2_CheckedChanged(sender As Object, e As EventArgs) Handles Resolution_2.CheckedChanged
        If loading Then Exit Sub
        DM600_config.int(6) = 1
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ButtonDisplayTest_Click(sender As Object, e As EventArgs) Handles ButtonDisplayTest.Click
        If loading Then Exit Sub
        ' Unlike the other command handlers here, this one leaves Timer1 running and does not
        ' check the returned status. The loading guard also applies to this click.
        Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 6588, 1)
    End Sub

End Class
