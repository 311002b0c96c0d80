' Event handlers on the DM650HM form copy display and relay message settings from the controls
' into the shared DM600_config object, and read and write the instrument's latitude and longitude.
' The config handlers only store values in memory; none of them sends anything to the device.
' Every one of them is gated by Globals.loading. The location buttons both go through
' smart_display_tag_manifest: a read with Command_READ_DM600_LOG_MANIFEST fills it, and the write
' handler does its own read, edits the two coordinate fields and sends the result back with
' Command_WRITE_SMART_DISPLAY_MANIFEST. The remaining handlers open web pages or the connection
' wizard, or trigger a display test on dserial.
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports DotNetUpdater
Imports SysaRex.Globals

Imports System.ComponentModel.Design
Imports System.Drawing.Design
Imports System.Diagnostics

Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

#Region "Display Config & Setup"

    Private Sub ComboBoxMsgB0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB0.SelectedIndexChanged
        ' Every handler here is skipped while Globals.loading is True, so filling the controls from
        ' DM600_config does not write the same values straight back into it.
        If Globals.loading = False Then
            ' SelectedIndex is stored as given, so the slot gets -1 when the combo box has no
            ' selection. The array index matches the digit in the control name for all eight B
            ' combo boxes.
            DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB1.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB2.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB3.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB4.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB5.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB6.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxMsgB7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB7.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedIndex
        End If
    End Sub
    Private Sub CheckBoxAlert0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert0.CheckedChanged
        If Globals.loading = False Then
            ' CheckState is stored rather than Checked, so the slot holds the enum's numeric
            ' value: 0 for Unchecked, 1 for Checked, 2 for Indeterminate. Slots 0 to 7 follow the
            ' digit in the checkbox name.
            DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert1.CheckedChanged
        If Globals.loading = False Then
            DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert2.CheckedChanged
        If Globals.loading = False Then
            DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert3.CheckedChanged
        If Globals.loading = False Then
            DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert4.CheckedChanged
        If Globals.loading = False Then
            DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert5.CheckedChanged
        If Globals.loading = False Then
            DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert6.CheckedChanged
        If Globals.loading = False Then
            DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert7.CheckedChanged
        If Globals.loading = False Then
            DM600_config.display_alert(7) = CheckBoxAlert7.CheckState
        End If
    End Sub
    Private Sub TextBoxmessage0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage0.TextChanged

        If Globals.loading = False Then
            ' PadRight(33) only lengthens the text. 'PUMP ON' (7 characters) is stored as those 7
            ' characters plus 26 spaces, while text of 33 or more characters is stored unchanged.
            ' The handlers here fill display_message(0) to (6).
            DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33)
        End If
    End Sub
    Private Sub TextBoxmessage1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage1.TextChanged
        If Globals.loading = False Then
            DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33)
        End If
    End Sub
    Private Sub TextBoxmessage2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage2.TextChanged
        If Globals.loading = False Then
            DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33)
        End If
    End Sub
    Private Sub TextBoxmessage3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage3.TextChanged
        If Globals.loading = False Then
            DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33)
        End If
    End Sub
    Private Sub TextBoxmessage4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage4.TextChanged
        If Globals.loading = False Then
            DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33)
        End If
    End Sub
    Private Sub TextBoxmessage5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage5.TextChanged
        If Globals.loading = False Then
            DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33)
        End If
    End Sub
    Private Sub TextBoxmessage6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage6.TextChanged
        If Globals.loading = False Then
            DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33)
        End If
    End Sub
    Private Sub ComboBoxrelaymessage_on_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_on_A.SelectedIndexChanged
        If Globals.loading = False Then
            ' The on and off combo boxes share the relay_message_on_A array. The on selection goes
            ' to slot 0 and the off selection, in the next handler, goes to slot 1.
            DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        End If
    End Sub
    Private Sub ComboBoxrelaymessage_off_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_off_A.SelectedIndexChanged
        If Globals.loading = False Then
            DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
        End If
    End Sub
    Private Sub AlertMessageCheckBox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If Globals.loading = False Then
            ' The checkbox becomes an integer flag in slot 8 of DM600_config.int: 1 when Checked
            ' is True, otherwise 0.
            If AlertMessageCheckBox.Checked = True Then
                DM600_config.int(8) = 1
            Else
                DM600_config.int(8) = 0
            End If
        End If
    End Sub
    Private Sub RelayA_title_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayA_title.TextChanged
        If Globals.loading = False Then
            ' The title is stored exactly as typed, without the 33-character padding applied to
            ' the message texts.
            DM600_config.relay_A_title = RelayA_title.Text
        End If
    End Sub

#End Region

#Region "Device Location"

    Private Sub ButtonGetCoordianates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGetCoordianates.Click
        ' The wait cursor is set first so that both the normal path and the error path can put
        ' back Cursors.Default.
        Me.Cursor = Cursors.WaitCursor
        ' Any error jumps to Lend, which shows a message and restores the cursor.
        On Error GoTo lend

        Dim res As Globals.FT_ERRORS
        ' Passes 1, the same argument the write handler uses. On FT_OK the text boxes are filled
        ' from smart_display_tag_manifest, which this call has populated.
        res = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If res = FT_ERRORS.FT_OK Then
            TextBoxLatitude.Text = smart_display_tag_manifest.latitude
            TextBoxLongitude.Text = smart_display_tag_manifest.longitude

        Else
            ' On a non-OK status the text boxes keep whatever they showed before the click.
            MsgBox("Error reading calibration")
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
Lend:
        MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ButtonWriteCoordianates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWriteCoordianates.Click
        'write the coordinares to the instrument
        On Error GoTo slend

        ' Timer1 is disabled for the whole exchange with the device. It is re-enabled on each of
        ' the five exit paths below, including the error handler.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' A string whose upper and lower case forms match has no cased letters, so digits, signs,
        ' points and spaces pass. '-33.86' is accepted, while '33.86S' fails because 'S' and 's'
        ' differ. An empty box also passes.
        If TextBoxLatitude.Text.ToUpper = TextBoxLatitude.Text.ToLower Then

        Else
            MessageBox.Show("Latitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The same letter test is applied to longitude. A letter in either field stops the handler
        ' before any device call is made.
        If TextBoxLongitude.Text.ToUpper = TextBoxLongitude.Text.ToLower Then

        Else
            MessageBox.Show("Longitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim res As Globals.FT_ERRORS
        ' The manifest is read back first, and only latitude and longitude are changed before the
        ' whole manifest is written. Its other fields therefore go back as the device last
        ' reported them. Nothing is written unless the read returns FT_OK.
        res = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If res <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' No range check is made on the coordinates here, so any text that passed the letter test
        ' is placed into the manifest.
        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text
        res = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        ' A non-OK write status still falls through to the lines that re-enable Timer1 and reset
        ' the cursor.
        If res <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
slend:
        MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' After the message has been shown, the sub exits without writing anything further.
        Exit Sub
    End Sub

    Private Sub LinkLabelLongLatSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelLongLatSite.LinkClicked
        ' Opens the coordinate lookup page in the default browser through the shell. No value from
        ' the form is passed to it.
        Process.Start("http://www.latlong.net/")
    End Sub

    Private Sub LinkLabelViewOnMaps_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelViewOnMaps.LinkClicked
        ' The map address is built from whatever the two text boxes currently hold, joined with a
        ' comma and not validated. For example, latitude 51.5 and longitude -0.12 end the address
        ' with 51.5,-0.12, even if those values were never written to the device.
        Process.Start("https://www.google.com/maps/place/" & Me.TextBoxLatitude.Text & "," & Me.TextBoxLongitude.Text)
    End Sub
#End Region

#Region "Display Connection Diagram"
    Private Sub ButtonConDiagram_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConDiagram.Click
        ' The selection is set before the wizard is created, so it is already in place when that
        ' form is constructed and loaded.
        My.Settings.DM650HMConnectionDiagramSelection = 1

        Dim frm As New DM650ConnectionWizard
        ' Show opens the wizard modelessly, so this handler returns at once and each click creates
        ' a new wizard window.
        frm.Show()
    End Sub
#End Region


    Private Sub ButtonDisplayTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDisplayTest.Click
        ' Ignored while Globals.loading is True, matching the config handlers.
        If Globals.loading = True Then
            Exit Sub
        End If
        ' Writes 1 at 6588 (the display-test flag, as on the other DM650 screens) on the device dserial;
        ' the returned status is not checked.
        Command_WRITE_DM6x0PM_FLOAT(dserial, 0, 6588, 1)
    End Sub
End Class
