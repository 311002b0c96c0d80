' Handles edits on the DM670PM form's message, alert, relay, offset, preset, coordinate and area
' controls, copying each new value into the shared DM600_config arrays and, for a few buttons,
' exchanging data with the connected device over dserial. Most handlers return at once while
' loading is True, so filling the controls from DM600_config does not write back into it. Device
' exchanges pause Timer1 and show a wait cursor, then restore both before leaving. Coordinate
' writes read the device manifest first, change latitude and longitude in
' smart_display_tag_manifest, then send it back. The four area boxes keep each other in step and
' then call scale_to_units.
Imports System.Threading
Imports System.Threading.Thread
Imports System.Management
Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True once a read of device floats succeeds in ToolStripButtonDownloadConfig_Click;
    ''' nothing in this file resets it.
    ''' </summary>
    Dim connection As Boolean

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach the TextChanged and
    ''' SelectedIndexChanged handlers.
    ''' </summary>
    Friend WithEvents TextBoxmessage6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmessage5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmessage4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmessage3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmessage2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmessage1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmessage0 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxMsgB7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB4 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Each B-message combo writes its selected index into the slot of display_messageB_on that
    ''' matches its digit; a cleared selection stores -1.
    ''' </summary>
    Private Sub ComboBoxMsgB3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB3.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.display_messageB_on(3) = ComboBoxMsgB3.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB4.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.display_messageB_on(4) = ComboBoxMsgB4.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB5.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.display_messageB_on(5) = ComboBoxMsgB5.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB6.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.display_messageB_on(6) = ComboBoxMsgB6.SelectedIndex
    End Sub

    Private Sub ComboBoxMsgB7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMsgB7.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.display_messageB_on(7) = ComboBoxMsgB7.SelectedIndex
    End Sub

    ''' <summary>
    ''' The CheckState enum is stored as a number, so Unchecked gives 0, Checked 1 and Indeterminate
    ''' 2.
    ''' </summary>
    Private Sub CheckBoxAlert0_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert0.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(0) = CheckBoxAlert0.CheckState
    End Sub

    Private Sub CheckBoxAlert1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert1.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(1) = CheckBoxAlert1.CheckState
    End Sub

    Private Sub CheckBoxAlert2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert2.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(2) = CheckBoxAlert2.CheckState
    End Sub

    Private Sub CheckBoxAlert3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert3.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(3) = CheckBoxAlert3.CheckState
    End Sub

    Private Sub CheckBoxAlert4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert4.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(4) = CheckBoxAlert4.CheckState
    End Sub

    Private Sub CheckBoxAlert5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert5.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(5) = CheckBoxAlert5.CheckState
    End Sub

    Private Sub CheckBoxAlert6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert6.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(6) = CheckBoxAlert6.CheckState
    End Sub

    Private Sub CheckBoxAlert7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAlert7.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.display_alert(7) = CheckBoxAlert7.CheckState
    End Sub

    ''' <summary>
    ''' Message text is padded with spaces to 33 characters, so "ALARM" is stored as those five
    ''' letters plus 28 spaces. Longer text is stored whole, because PadRight never truncates.
    ''' </summary>
    Private Sub TextBoxmessage0_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage0.TextChanged
        If loading = True Then Exit Sub
        DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, " "c)

    End Sub

    Private Sub TextBoxmessage1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage1.TextChanged
        If loading = True Then Exit Sub
        DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, " "c)

    End Sub

    Private Sub TextBoxmessage2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage2.TextChanged
        If loading = True Then Exit Sub
        DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, " "c)

    End Sub

    Private Sub TextBoxmessage3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage3.TextChanged
        If loading = True Then Exit Sub
        DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, " "c)

    End Sub

    Private Sub TextBoxmessage4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage4.TextChanged
        If loading = True Then Exit Sub
        DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, " "c)

    End Sub

    Private Sub TextBoxmessage5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage5.TextChanged
        If loading = True Then Exit Sub
        DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, " "c)

    End Sub

    Private Sub TextBoxmessage6_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage6.TextChanged
        If loading = True Then Exit Sub
        DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, " "c)

    End Sub

    ''' <summary>
    ''' The on and off combos for relay A share one array: the on index goes to element 0 and the
    ''' off index to element 1. Relay B follows the same layout.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_on_A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_on_A.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
    End Sub

    Private Sub ComboBoxrelaymessage_off_A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_off_A.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
    End Sub

    Private Sub ComboBoxrelaymessage_on_B_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_on_B.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.relay_message_on_B(0) = ComboBoxrelaymessage_on_B.SelectedIndex
    End Sub

    Private Sub ComboBoxrelaymessage_off_B_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_off_B.SelectedIndexChanged
        If loading = True Then Exit Sub
        DM600_config.relay_message_on_B(1) = ComboBoxrelaymessage_off_B.SelectedIndex
    End Sub

    ''' <summary>
    ''' Stores the checkbox as 1 or 0 in int(9).
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged_1(sender As Object, e As EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If loading = True Then Exit Sub
        If AlertMessageCheckBox.Checked = True Then
            DM600_config.int(9) = 1
        Else
            DM600_config.int(9) = 0
        End If
    End Sub

    ''' <summary>
    ''' Relay titles are stored exactly as typed, without the padding applied to the message slots.
    ''' </summary>
    Private Sub RelayA_title_TextChanged(sender As Object, e As EventArgs) Handles RelayA_title.TextChanged
        If loading = True Then Exit Sub
        DM600_config.relay_A_title = RelayA_title.Text
    End Sub

    Private Sub RelayB_title_TextChanged(sender As Object, e As EventArgs) Handles RelayB_title.TextChanged
        If loading = True Then Exit Sub
        DM600_config.relay_b_title = RelayB_title.Text
    End Sub

    ''' <summary>
    ''' device_address is never assigned, so the Integer default of 0 is passed. Timer1 is paused
    ''' while the command runs and is turned back on in both the normal path and the error handler.
    ''' </summary>
    Private Sub ResetLatchedRelays_Click(sender As Object, e As EventArgs) Handles ResetLatchedRelays.Click
        Dim stat As FT_ERRORS
        Dim device_address As Integer
        On Error GoTo 1

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        stat = Smart_Display_comms.Command_CLR_DM600_LATCHED_RELAYS(dserial, device_address)
        If stat <> FT_ERRORS.FT_OK Then
            MsgBox("Reset Latched Relays did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
1:      MsgBox("Reset Latched Relays did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads the device floats, then compares the device transducer range in floats(13) and
    ''' floats(14) with the editor's TX_min_BAR and TX_max_BAR. If they match, the form goes
    ''' straight to connection mode. If not, the user chooses between cancelling into evaluation
    ''' mode and reading the whole device configuration into the editor first.
    ''' </summary>
    Private Sub ToolStripButtonDownloadConfig_Click(sender As Object, e As EventArgs) Handles ToolStripButtonDownloadConfig.Click
        Dim device_address As Integer
        Dim stat As FT_ERRORS
        Dim temp_min, temp_max As Decimal
        Dim choice As String

        ' Seeded from the editor range, then replaced by the device values once the read succeeds.
        ' On a failed read the method exits before the comparison.
        temp_min = TX_min_BAR
        temp_max = TX_max_BAR

        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        Timer1.Enabled = False
        stat = Smart_Display_comms.Command_READ_SMART_DISPLAY_FLOATS(dserial, device_address)
        If stat <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        temp_min = DM600_config.floats(13)
        temp_max = DM600_config.floats(14)
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False


        connection = True

        ' Both ends must match. For example, an editor range of 0 to 10 against a device range of
        ' 0 to 16 leads to the prompt.
        If TX_min_BAR = temp_min And TX_max_BAR = temp_max Then
            ConnectionMode()
            ToolStripButtonDownloadConfig.Visible = False
            Exit Sub
        End If
        choice = MsgBox("The transducer range of the connected device is different to that of the configuration editor. You need to download device configuration to editor, in order to configure connected device.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "?")
        ' The MsgBox result is held in a String and converted back for this comparison with
        ' vbCancel.
        If choice = vbCancel Then
            EvaluationMode()
            ToolStripButtonDownloadConfig.Visible = True
            Exit Sub
        End If
        ' Calls the read handler directly with ToolStripButtonWrite as sender, so the device
        ' configuration replaces the editor's values before connection mode is entered.
        ToolStripButtonRead_Click(ToolStripButtonWrite, System.EventArgs.Empty)
        ConnectionMode()
        ToolStripButtonDownloadConfig.Visible = False
        Exit Sub
    End Sub
    ''' <summary>
    ''' Translates the combo position into the stored code: index 0 gives 0, 1 gives 7, 2 gives 3
    ''' and 3 gives 1. Any other index, such as -1, leaves int(12) as it was. The warning is shown
    ''' even while loading.
    ''' </summary>
    Private Sub ComboBoxNullDigits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxNullDigits.SelectedIndexChanged
        If loading = False Then
            If ComboBoxNullDigits.SelectedIndex = 0 Then DM600_config.int(12) = 0
            If ComboBoxNullDigits.SelectedIndex = 1 Then DM600_config.int(12) = 7
            If ComboBoxNullDigits.SelectedIndex = 2 Then DM600_config.int(12) = 3
            If ComboBoxNullDigits.SelectedIndex = 3 Then DM600_config.int(12) = 1
        End If
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The preset goes to the device first, and floats(15) is updated only when that write returns
    ''' FT_OK. This keeps the local copy matching what the device accepted.
    ''' </summary>
    Private Sub ButtonSetPreset_Click(sender As Object, e As EventArgs) Handles ButtonSetPreset.Click
        Dim device_address As Integer
        If loading = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If Command_WRITE_DM6x0PM_FLOAT(dserial, device_address, 53544, PresetValue.Value) <> FT_ERRORS.FT_OK Then
            MsgBox("Set Preset did not work")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        DM600_config.floats(15) = PresetValue.Value
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stores mode 2 in int(5), shows the offset panel, then runs the offset handler so the current
    ''' offset value reaches fp(47) even though the numeric box itself did not change.
    ''' </summary>
    Private Sub SelectOffset_CheckedChanged(sender As Object, e As EventArgs) Handles SelectOffset.CheckedChanged
        If loading = True Then Exit Sub
        DM600_config.int(5) = 2
        PanelPresetOffset.Visible = True
        offset_setpoint_value_ValueChanged(sender, New System.EventArgs)
        ToolStripWarning.Visible = True
    End Sub

    Private Sub offset_setpoint_value_ParentChanged(sender As Object, e As EventArgs) Handles offset_setpoint_value.ParentChanged

    End Sub

    ''' <summary>
    ''' Stores the raw offset in fp(47). It then maps the value linearly from the transducer range
    ''' onto the scaled process-value range: with TX 0 to 10, scale 0 to 100 and an offset of 2.5, t
    ''' = 2.5 × 10 + 0 = 25.000.
    ''' </summary>
    Private Sub offset_setpoint_value_ValueChanged(sender As Object, e As EventArgs) Handles offset_setpoint_value.ValueChanged
        Dim t As Decimal
        If loading = True Then Exit Sub

        DM600_config.fp(47) = offset_setpoint_value.Value

        t = (offset_setpoint_value.Value - TX_min_BAR) * ((scale_max_PV - scale_min_PV) / (TX_max_BAR - TX_min_BAR)) + scale_min_PV
        ' Format rounds to three decimals and returns a string, which is converted back into the
        ' Decimal t.
        t = Format(t, "####0.000")

        ToolStripWarning.Visible = True
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    ''' <summary>
    ''' Reads the log manifest from the device into the shared smart_display_tag_manifest, then
    ''' shows its latitude and longitude. Unlike the write path, Timer1 is left running here.
    ''' </summary>
    Private Sub ButtonGetCoordianates_Click(sender As Object, e As EventArgs) Handles ButtonGetCoordianates.Click
        Dim stat As FT_ERRORS
        Dim device_address As Integer

        Me.Cursor = Cursors.WaitCursor
        On Error GoTo 1
        stat = Command_READ_DM600_LOG_MANIFEST(dserial, device_address)
        If stat <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude
        Me.Cursor = Cursors.Default
        Exit Sub
1:      MsgBox("Error reading calibration")
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ButtonWriteCoordianates_Click(sender As Object, e As EventArgs) Handles ButtonWriteCoordianates.Click

        Dim stat As FT_ERRORS
        Dim device_address As Integer
        On Error GoTo 1
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        ' A string equals both its upper-case and lower-case forms only when it has no cased
        ' letters. Digits, signs, dots and spaces pass, so "51.5" is accepted, but "51.5N" is
        ' rejected because "N" and "n" differ.
        If TextBoxLatitude.Text.ToUpper = TextBoxLatitude.Text.ToLower Then
        Else
            MessageBox.Show("Latitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If TextBoxLongitude.Text.ToUpper = TextBoxLongitude.Text.ToLower Then
        Else
            MessageBox.Show("Longitude contains invalid characters")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Reading first refreshes smart_display_tag_manifest from the device, so only the two
        ' coordinate fields are changed before the structure is written back.
        stat = Command_READ_DM600_LOG_MANIFEST(dserial, device_address)
        If stat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        smart_display_tag_manifest.latitude = TextBoxLatitude.Text
        smart_display_tag_manifest.longitude = TextBoxLongitude.Text

        stat = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, device_address)
        If stat <> FT_ERRORS.FT_OK Then MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

1:      MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens the address in the system's default browser.
    ''' </summary>
    Private Sub LinkLabelLongLatSite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelLongLatSite.LinkClicked
        Process.Start("http://www.latlong.net/")
    End Sub

    Private Sub LinkLabelViewOnMaps_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelViewOnMaps.LinkClicked
        ' The link is built from the raw text of the two coordinate boxes, with a comma between
        ' them.
        Process.Start("https://www.google.com/maps/place/" & TextBoxLatitude.Text & "," & TextBoxLongitude.Text)
    End Sub

    ''' <summary>
    ''' PresetOperation guards against re-entry while this handler runs. The value is mapped from
    ''' the transducer range onto the scaled range with the same formula as the offset handler, then
    ''' rounded to three decimals.
    ''' </summary>
    Private Sub PresetValue_ValueChanged(sender As Object, e As EventArgs) Handles PresetValue.ValueChanged
        Dim t As Decimal
        If PresetOperation = True Then Exit Sub
        PresetOperation = True

        t = (PresetValue.Value - TX_min_BAR) * ((scale_max_PV - scale_min_PV) / (TX_max_BAR - TX_min_BAR)) + scale_min_PV
        t = Format(t, "####0.000")

        PresetOperation = False
    End Sub

    Private Sub butConversionTool_Click(sender As Object, e As EventArgs) Handles butConversionTool.Click
        Dim p As New Pressure_Converter
        p.Show()
    End Sub

    ''' <summary>
    ''' loading is reused as a re-entry guard: while it is True, setting the other three boxes does
    ''' not run their handlers. It is cleared before scale_to_units runs. Example: 100 mm² gives
    ''' 0.0001000 m², 1.000 cm² and 0.155 in².
    ''' </summary>
    Private Sub square_mm_ValueChanged(sender As Object, e As EventArgs) Handles sq_mm.ValueChanged
        If loading = True Then Exit Sub
        loading = True
        ' Format produces a string with a fixed number of decimals, which is converted into the
        ' control's Decimal Value. The m² box keeps seven decimals so that small areas do not
        ' round to zero.
        sq_m.Value = Format(CType(sq_mm.Value, Double) * 0.000001, "0.0000000")
        sq_cm.Value = Format(CType(sq_mm.Value, Double) * 0.01, "0.000")
        sq_in.Value = Format(CType(sq_mm.Value, Double) * 0.001550003100062, "0.000")
        loading = False
        scale_to_units()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Example: 2 cm² gives 0.0002000 m², 200.0 mm² and 0.310 in².
    ''' </summary>
    Private Sub sq_cm_ValueChanged(sender As Object, e As EventArgs) Handles sq_cm.ValueChanged
        If loading = True Then Exit Sub
        loading = True
        sq_m.Value = Format(CType(sq_cm.Value, Double) * 0.0001, "0.0000000")
        sq_mm.Value = Format(sq_cm.Value * 100, "0.0")
        sq_in.Value = Format(CType(sq_cm.Value, Double) * 0.15500031000062, "0.000")
        loading = False
        scale_to_units()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Example: 0.001 m² gives 10.000 cm², 1000.0 mm² and 1.550 in².
    ''' </summary>
    Private Sub square_m_ValueChanged(sender As Object, e As EventArgs) Handles sq_m.ValueChanged
        If loading = True Then Exit Sub
        loading = True
        sq_cm.Value = Format(sq_m.Value * 10000, "0.000")
        sq_mm.Value = Format(sq_m.Value * 1000000, "0.0")
        sq_in.Value = Format(CType(sq_m.Value, Double) * 1550.0031000062, "0.000")
        loading = False
        scale_to_units()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' The factors come from 1 in² = 645.16 mm². Example: 1 in² gives 0.0006452 m², 645.2 mm² and
    ''' 6.452 cm².
    ''' </summary>
    Private Sub sq_in_ValueChanged(sender As Object, e As EventArgs) Handles sq_in.ValueChanged
        If loading = True Then Exit Sub
        loading = True
        sq_m.Value = Format(CType(sq_in.Value, Double) * 0.00064516, "0.0000000")
        sq_mm.Value = Format(CType(sq_in.Value, Double) * 645.16, "0.0")
        sq_cm.Value = Format(CType(sq_in.Value, Double) * 6.4516, "0.000")
        loading = False
        scale_to_units()
        ToolStripWarning.Visible = True
    End Sub

End Class
