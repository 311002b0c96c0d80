' Event handlers for the DM670TM form that copy user edits into the shared DM600_config structure
' and send a few commands to the device through dserial. Each handler that writes DM600_config
' first checks the loading flag, so control changes made while loading is True leave the structure
' as it is. The calibration, RTD, TC and coordinate-write handlers share one pattern: they switch
' Timer1 off and show a wait cursor, call a Command_ routine that returns an FT_ERRORS status,
' report any status other than FT_OK in a message box, then turn the timer back on and restore the
' cursor. Latitude and longitude pass between the text boxes and the device through the shared
' smart_display_tag_manifest record, which a read command fills and a write command sends back.
' Two link labels open web pages in the default browser.
Imports System.Threading
Imports Microsoft.VisualBasic.DateAndTime
Imports System.IO.Ports
Imports Microsoft.VisualBasic.FileIO
Imports SysaRex.Smart_Display_comms

Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the self-calibration command with arguments 3 and 1 after a short d2xx.Sleep pause,
    ''' then calls Button1_Click. Button1_Click runs whether or not the status was FT_OK. On Error
    ''' sends any exception to L0.
    ''' </summary>
    Private Sub ButtonCal200mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal200mV.Click
        On Error GoTo L0
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        Dim ftStatus As FT_ERRORS
        d2xx.Sleep(100)
        ftStatus = Command_SMART_DISPLAY_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 3, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            MsgBox(" Cal 200mV did not work due to communication error")
        End If
        ' Button1_Click receives the integer 1 as sender and Nothing as its event arguments, so
        ' that handler cannot treat either one as a real control or event object.
        Button1_Click(1, Nothing)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        MsgBox(" Cal 200mV did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next returns to the statement after the one that raised the error, so the steps
        ' after it on the normal path still run once the message has been shown.
        Resume Next
    End Sub

    ''' <summary>
    ''' The DM670TMConnectionDiagramSelection setting is set to 1 before the wizard is created. Show
    ''' is modeless and a new DM670ConnectionWizard is built on every click, so repeated clicks open
    ''' more than one window.
    ''' </summary>
    Private Sub ButtonConDiagram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConDiagram.Click
        My.Settings.DM670TMConnectionDiagramSelection = 1
        Dim DM650DM660MConnectionWizard670 As New DM670ConnectionWizard

        DM650DM660MConnectionWizard670.Show()

    End Sub


    ''' <summary>
    ''' Sends Command_DM600_SET_RTD with argument 0 while Timer1 is off. A failure is detected only
    ''' through the returned status, which triggers the message box.
    ''' </summary>
    Private Sub Set_RTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Set_RTD.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftstatus As FT_ERRORS

        ftstatus = Command_DM600_SET_RTD(dserial, 0)
        If ftstatus <> FT_ERRORS.FT_OK Then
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
    ''' Despite the mV name, this handler sends Command_DM600_SET_TC with argument 0 and reports
    ''' failures as Set TC. Its timer and cursor handling matches Set_RTD_Click.
    ''' </summary>
    Private Sub SetmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetmV.Click
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim ftstatus As FT_ERRORS

        ftstatus = Command_DM600_SET_TC(dserial, 0)
        If ftstatus <> FT_ERRORS.FT_OK Then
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


    ''' <summary>
    ''' Slot 11 of DM600_config.int takes the combo's SelectedIndex as it stands. If the selection
    ''' is cleared, SelectedIndex is -1 and -1 is stored.
    ''' </summary>
    Private Sub cboI_phone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_I_phone.SelectedIndexChanged
        If loading = False Then
            DM600_config.int(11) = cbo_I_phone.SelectedIndex
        End If

    End Sub


    ''' <summary>
    ''' Slot 9 of DM600_config.int becomes 1 when checked and 0 when not.
    ''' AlertMessageCheckBox_CheckedChanged_1 writes the same slot, and only this Click handler also
    ''' shows ToolStripWarning.
    ''' </summary>
    Private Sub AlertMessageCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlertMessageCheckBox.Click
        If loading = False Then
            If AlertMessageCheckBox.Checked = True Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0
            End If
            ToolStripWarning.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Each of the seven range controls passes its own position, 1 through 7, to SortRangedValues.
    ''' Any reordering or limiting of the range values happens inside that routine, not here.
    ''' </summary>
    Private Sub NumericUpDownRange1_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange1_F.ValueChanged
        If loading = False Then

            SortRangedValues(1)

        End If
    End Sub

    Private Sub NumericUpDownRange2_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange2_F.ValueChanged
        If loading = False Then
            SortRangedValues(2)

        End If
    End Sub

    Private Sub NumericUpDownRange3_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange3_F.ValueChanged
        If loading = False Then
            SortRangedValues(3)

        End If
    End Sub

    Private Sub NumericUpDownRange4_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange4_F.ValueChanged
        If loading = False Then
            SortRangedValues(4)

        End If
    End Sub

    Private Sub NumericUpDownRange5_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange5_F.ValueChanged
        If loading = False Then
            SortRangedValues(5)

        End If
    End Sub

    Private Sub NumericUpDownRange6_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange6_F.ValueChanged
        If loading = False Then
            SortRangedValues(6)
        End If
    End Sub

    Private Sub NumericUpDownRange7_F_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRange7_F.ValueChanged
        If loading = False Then

            SortRangedValues(7)

        End If
    End Sub


    ''' <summary>
    ''' Slot 8 of DM600_config.int encodes the sensor choice: this Low button writes 0 and the High
    ''' button's handler writes 1. Both also show ToolStripWarning.
    ''' </summary>
    Private Sub RadioButtonSensorLow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSensorLow.CheckedChanged
        If loading = False Then
            DM600_config.int(8) = 0
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub RadioButtonSensorHigh_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonSensorHigh.BindingContextChanged

    End Sub

    Private Sub RadioButtonSensorHigh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSensorHigh.CheckedChanged
        If loading = False Then
            DM600_config.int(8) = 1
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Combo number n writes element n of display_messageA_on, covering elements 0 to 7. The stored
    ''' value is SelectedIndex, so a cleared combo stores -1.
    ''' </summary>
    Private Sub ComboBoxMsgA0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA0.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(0) = ComboBoxMsgA0.SelectedIndex
        End If

    End Sub


    Private Sub ComboBoxMsgA1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA1.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(1) = ComboBoxMsgA1.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgA2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA2.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(2) = ComboBoxMsgA2.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgA3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA3.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(3) = ComboBoxMsgA3.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgA4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA4.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(4) = ComboBoxMsgA4.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgA5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA5.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(5) = ComboBoxMsgA5.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgA6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA6.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(6) = ComboBoxMsgA6.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgA7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgA7.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageA_on(7) = ComboBoxMsgA7.SelectedIndex

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the A combos: ComboBoxMsgB0 to ComboBoxMsgB7 fill display_messageB_on elements 0 to
    ''' 7 with their SelectedIndex.
    ''' </summary>
    Private Sub ComboBoxMsgB0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB0.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(0) = ComboBoxMsgB0.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgB1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB1.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(1) = ComboBoxMsgB1.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgB2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB2.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(2) = ComboBoxMsgB2.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgB3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB3.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgB4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB4.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgB5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB5.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgB6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB6.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxMsgB7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMsgB7.SelectedIndexChanged
        If loading = False Then
            DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedIndex

        End If
    End Sub

    ''' <summary>
    ''' PadRight(33) pads short text with spaces to exactly 33 characters but never shortens it. For
    ''' example, "HELLO" becomes 5 letters plus 28 spaces, while a 40-character entry stays 40
    ''' characters long.
    ''' </summary>
    Private Sub TextBoxmessage0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage0.TextChanged
        If loading = False Then
            DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " "c)
        End If
    End Sub

    ''' <summary>
    ''' Seven text boxes fill display_message elements 0 to 6, each using the same 33-character
    ''' padding.
    ''' </summary>
    Private Sub TextBoxmessage1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage1.TextChanged
        If loading = False Then
            DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage2.TextChanged
        If loading = False Then
            DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage3.TextChanged
        If loading = False Then
            DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage4.TextChanged
        If loading = False Then
            DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage5.TextChanged
        If loading = False Then
            DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " "c)
        End If
    End Sub
    Private Sub TextBoxmessage6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmessage6.TextChanged
        If loading = False Then
            DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " "c)
        End If
    End Sub
    ''' <summary>
    ''' In relay_message_on_A, element 0 holds the on-message index and element 1 holds the
    ''' off-message index. The off handler below writes element 1.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_on_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_on_A.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxrelaymessage_off_A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_off_A.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex

        End If
    End Sub

    ''' <summary>
    ''' relay_message_on_B follows the same layout as relay A: element 0 is set by the on combo and
    ''' element 1 by the off combo.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_on_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_on_B.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_B(0) = ComboBoxrelaymessage_on_B.SelectedIndex

        End If
    End Sub

    Private Sub ComboBoxrelaymessage_off_B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxrelaymessage_off_B.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_B(1) = ComboBoxrelaymessage_off_B.SelectedIndex
        End If
    End Sub


    ''' <summary>
    ''' display_alert stores the CheckState enum value: 0 for Unchecked, 1 for Checked and 2 for
    ''' Indeterminate. A three-state box could therefore store 2.
    ''' </summary>
    Private Sub CheckBoxAlert0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert0.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert1.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert2.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert3.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert4.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert5.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert6.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
        End If
    End Sub
    Private Sub CheckBoxAlert7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAlert7.CheckedChanged
        If loading = False Then

            DM600_config.display_alert(7) = CheckBoxAlert7.CheckState
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged fires for user clicks and for code that sets Checked, so slot 9 follows the
    ''' box even when the Click handler does not run. ToolStripWarning is left alone here.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If loading = False Then
            If AlertMessageCheckBox.Checked = True Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relay titles are stored exactly as typed. They get no 33-character padding, so their length
    ''' is whatever the user enters.
    ''' </summary>
    Private Sub RelayA_title_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayA_title.TextChanged
        If loading = False Then
            DM600_config.relay_A_title = RelayA_title.Text
        End If
    End Sub

    Private Sub RelayB_Title_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayB_Title.TextChanged
        If loading = False Then
            DM600_config.relay_b_title = RelayB_Title.Text
        End If
    End Sub

    ''' <summary>
    ''' Reads manifest 1 into smart_display_tag_manifest and copies its latitude and longitude into
    ''' the text boxes. Unlike the other command handlers, this one does not switch Timer1 off.
    ''' </summary>
    Private Sub ButtonGetCoordianates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGetCoordianates.Click
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo L0
        Dim ftstatus As FT_ERRORS

        ftstatus = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Assigning the fields to Text converts them using the current culture. CDec in the write
        ' handler parses with the same culture, so a read followed by a write keeps the same
        ' decimal separator.
        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude
        Me.Cursor = Cursors.Default
        Exit Sub
' This error path reports the failure and restores the cursor.
L0:
        MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Checks both text boxes for letters, reads the current manifest, replaces only latitude and
    ''' longitude, then writes the whole manifest back to slot 1.
    ''' </summary>
    Private Sub ButtonWriteCoordianates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWriteCoordianates.Click
        On Error GoTo L0

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Text equals its upper-case form only when it holds no case-changing letters. "-33.86"
        ' passes, but "12N" fails because it differs from "12n". Digits, signs, dots, commas and
        ' spaces all pass this check.
        If TextBoxLatitude.Text.ToUpper = TextBoxLatitude.Text.ToLower Then
            'Numeric
        Else
            System.Windows.Forms.MessageBox.Show("Latitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If TextBoxLongitude.Text.ToUpper = TextBoxLongitude.Text.ToLower Then
            'Numeric
        Else
            MessageBox.Show("Longitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim ftstatus As FT_ERRORS
        ' The manifest is read first so that every field other than latitude and longitude goes
        ' back to the device with the values it already held. If the read fails, nothing is
        ' written.
        ftstatus = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' CDec raises an error for text that passed the letter check but is not a number in the
        ' current culture, such as "1..2" or an empty box. Control then goes to L0.
        smart_display_tag_manifest.latitude = CDec(TextBoxLatitude.Text)
        smart_display_tag_manifest.longitude = CDec(TextBoxLongitude.Text)
        ' The write status is only reported to the user. Timer1 and the cursor are restored
        ' whether or not the write succeeded.
        ftstatus = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ftstatus <> FT_ERRORS.FT_OK Then MsgBox("Error Setting Location")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' After the message, the handler returns. The remaining steps, including the manifest write, do
' not run.
L0:
        MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub LinkLabelLongLatSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelLongLatSite.LinkClicked
        ' Opens a coordinate lookup site in the default browser so the user can find values to
        ' type into the text boxes.
        Process.Start("http://www.latlong.net/")
    End Sub

    Private Sub LinkLabelViewOnMaps_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelViewOnMaps.LinkClicked
        ' Builds a map address from the raw text box contents joined by a comma. For example,
        ' "51.5" and "-0.12" become the place "51.5,-0.12". The text is not checked here, so
        ' unvalidated entries are passed on as they are.
        Process.Start("https://www.google.com/maps/place/" & TextBoxLatitude.Text & "," & TextBoxLongitude.Text)
    End Sub

End Class
