' Binds the message, relay, display, area and location controls of the form to the shared
' DM600_config structure and to a connected device. Most handlers copy a control's value into
' DM600_config only while the shared loading flag is False, so code that fills the controls sets
' loading first and nothing is written back. Edits that change device settings make
' ToolStripWarning visible. Device actions turn Timer1 off around serial commands on dserial, then
' restore the timer and the wait cursor on each exit path. The four area fields keep one another
' in step by setting loading while they convert, then call scale_to_units.
Imports System.ComponentModel
Imports DotNetUpdater


Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Enables or disables the ranged table, message, relay message and header controls as one
    ''' group, following AdvancedModeCheckBox. Both branches touch the same controls, so either mode
    ''' leaves the whole group in one state. Called while loading, it changes only the Enabled
    ''' states.
    ''' </summary>
    Public Sub CheckForAdvanced()

        If AdvancedModeCheckBox.Checked = True Then


            RangedTablePanel.Enabled = True
            LabelCopyRange0.Enabled = True
            LabelCopyRange1.Enabled = True
            LabelCopyRange2.Enabled = True
            LabelCopyRange3.Enabled = True
            LabelCopyRange4.Enabled = True
            LabelCopyRange5.Enabled = True
            LabelCopyRange6.Enabled = True
            lblRange0.Enabled = True
            lblRange1.Enabled = True
            lblRange2.Enabled = True
            lblRange3.Enabled = True
            lblRange4.Enabled = True
            lblRange5.Enabled = True
            lblRange6.Enabled = True
            lblRange7.Enabled = True
            LabelRangeHeader.Enabled = True
            LabelAlertHeader.Enabled = True
            LabelMsgAHeader.Enabled = True
            LabelMsgBHeader.Enabled = True
            ResetRangesButton.Enabled = True
            LabelNumberHeader.Enabled = True
            LabelMessageHeader.Enabled = True
            LabelNumber0.Enabled = True
            LabelNumber1.Enabled = True
            LabelNumber2.Enabled = True
            LabelNumber3.Enabled = True
            LabelNumber4.Enabled = True
            LabelNumber5.Enabled = True
            LabelNumber6.Enabled = True
            LabelNumber7.Enabled = True
            LabelNumber8.Enabled = True
            LabelNumber9.Enabled = True
            LabelNumber10.Enabled = True
            TextBoxMsgDisplay.Enabled = True
            TextBoxmessage0.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage1.Enabled = True
            TextBoxmessage2.Enabled = True
            TextBoxmessage3.Enabled = True
            TextBoxmessage4.Enabled = True
            TextBoxmessage5.Enabled = True
            TextBoxmessage6.Enabled = True
            TextBoxTimeDateNow.Enabled = True
            lblRelayMessage.Enabled = True
            LabelDisplayMenu.Enabled = True
            TextBoxSensorError.Enabled = True
            AlertMessageCheckBox.Enabled = True
            ComboBoxrelaymessage_on_A.Enabled = True
            ComboBoxrelaymessage_off_A.Enabled = True
            labelMessage11On.Enabled = True
            labelMessage11Off.Enabled = True


            ' Skipped during form population, so update_display_mode does not run and the warning
            ' stays hidden until the user changes the mode.
            If loading = False Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If


        Else

            RangedTablePanel.Enabled = False
            LabelCopyRange0.Enabled = False
            LabelCopyRange1.Enabled = False
            LabelCopyRange2.Enabled = False
            LabelCopyRange3.Enabled = False
            LabelCopyRange4.Enabled = False
            LabelCopyRange5.Enabled = False
            LabelCopyRange6.Enabled = False
            lblRange0.Enabled = False
            lblRange1.Enabled = False
            lblRange2.Enabled = False
            lblRange3.Enabled = False
            lblRange4.Enabled = False
            lblRange5.Enabled = False
            lblRange6.Enabled = False
            lblRange7.Enabled = False
            LabelRangeHeader.Enabled = False
            LabelAlertHeader.Enabled = False
            LabelMsgAHeader.Enabled = False
            LabelMsgBHeader.Enabled = False
            ResetRangesButton.Enabled = False
            LabelNumberHeader.Enabled = False
            LabelMessageHeader.Enabled = False
            LabelNumber0.Enabled = False
            LabelNumber1.Enabled = False
            LabelNumber2.Enabled = False
            LabelNumber3.Enabled = False
            LabelNumber4.Enabled = False
            LabelNumber5.Enabled = False
            LabelNumber6.Enabled = False
            LabelNumber7.Enabled = False
            LabelNumber8.Enabled = False
            LabelNumber9.Enabled = False
            LabelNumber10.Enabled = False
            TextBoxMsgDisplay.Enabled = False
            TextBoxmessage0.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage1.Enabled = False
            TextBoxmessage2.Enabled = False
            TextBoxmessage3.Enabled = False
            TextBoxmessage4.Enabled = False
            TextBoxmessage5.Enabled = False
            TextBoxmessage6.Enabled = False
            TextBoxTimeDateNow.Enabled = False
            lblRelayMessage.Enabled = False
            LabelDisplayMenu.Enabled = False
            TextBoxSensorError.Enabled = False
            AlertMessageCheckBox.Enabled = False
            ComboBoxrelaymessage_on_A.Enabled = False
            ComboBoxrelaymessage_off_A.Enabled = False
            labelMessage11On.Enabled = False
            labelMessage11Off.Enabled = False


            If loading = False Then
                update_display_mode()
                ToolStripWarning.Visible = True
            End If


        End If


    End Sub

    ''' <summary>
    ''' Pads the text on the right with spaces to 33 characters, so "HELLO" is stored as HELLO
    ''' followed by 28 spaces. PadRight never truncates, so a 40-character entry is stored at 40.
    ''' Each of the seven boxes writes its own index, 0 to 6, of display_message.
    ''' </summary>
    Private Sub TextBoxmessage0_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage0.TextChanged
        If loading = False Then
            DM600_config.display_message(0) = TextBoxmessage0.Text.PadRight(33, CChar(" "))
        End If
    End Sub


    Private Sub TextBoxmessage1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage1.TextChanged
        If loading = False Then
            DM600_config.display_message(1) = TextBoxmessage1.Text.PadRight(33, CChar(" "))
        End If

    End Sub

    Private Sub TextBoxmessage2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage2.TextChanged
        If loading = False Then
            DM600_config.display_message(2) = TextBoxmessage2.Text.PadRight(33, CChar(" "))
        End If

    End Sub

    Private Sub TextBoxmessage3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage3.TextChanged
        If loading = False Then
            DM600_config.display_message(3) = TextBoxmessage3.Text.PadRight(33, CChar(" "))
        End If

    End Sub

    Private Sub TextBoxmessage4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage4.TextChanged
        If loading = False Then
            DM600_config.display_message(4) = TextBoxmessage4.Text.PadRight(33, CChar(" "))
        End If

    End Sub

    Private Sub TextBoxmessage5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage5.TextChanged
        If loading = False Then
            DM600_config.display_message(5) = TextBoxmessage5.Text.PadRight(33, CChar(" "))
        End If


    End Sub

    Private Sub TextBoxmessage6_TextChanged(sender As Object, e As EventArgs) Handles TextBoxmessage6.TextChanged
        If loading = False Then
            DM600_config.display_message(6) = TextBoxmessage6.Text.PadRight(33, CChar(" "))
        End If

    End Sub


    ''' <summary>
    ''' SelectedIndex is stored as it is, so clearing the selection stores -1.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_on_A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_on_A.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_A(0) = ComboBoxrelaymessage_on_A.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The off selection goes to element 1 of the same relay_message_on_A array, and the on
    ''' selection goes to element 0.
    ''' </summary>
    Private Sub ComboBoxrelaymessage_off_A_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxrelaymessage_off_A.SelectedIndexChanged
        If loading = False Then
            DM600_config.relay_message_on_A(1) = ComboBoxrelaymessage_off_A.SelectedIndex
        End If

    End Sub


    ''' <summary>
    ''' Stores the check state as an integer flag in int(9): 1 when checked and 0 when clear.
    ''' </summary>
    Private Sub AlertMessageCheckBox_CheckedChanged_1(sender As Object, e As EventArgs) Handles AlertMessageCheckBox.CheckedChanged
        If loading = False Then
            If AlertMessageCheckBox.Checked = True Then
                DM600_config.int(9) = 1
            Else
                DM600_config.int(9) = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' The relay title is stored without padding, unlike the display messages.
    ''' </summary>
    Private Sub Relay_title_TextChanged(sender As Object, e As EventArgs) Handles Relay_title.TextChanged
        If loading = False Then
            DM600_config.relay_A_title = Relay_title.Text
        End If
    End Sub


    ''' <summary>
    ''' Runs on LostFocus rather than TextChanged, so the grids are recalculated once per edit and
    ''' not on every keystroke. The raw text is kept in pressure_units_string, and
    ''' DM600_config.title receives the Clean_string result.
    ''' </summary>
    Private Sub PV_units_LostFocus(sender As Object, e As EventArgs) Handles PV_units.LostFocus
        If loading = False Then

            pressure_units_string = PV_units.Text
            DM600_config.title = Clean_string(pressure_units_string)
            'need to re-draw sections grid.
            Draw_X_Y_Grid_Profile()
            ' Rebuilds the sections table between the two grid redraws, in the order the code
            ' calls them.
            X_Y_Table_sections()
            Draw_X_Y_Grid_Sections()


        End If
    End Sub

    ''' <summary>
    ''' Reads the device's float settings, then compares its transducer range with the editor's
    ''' TX_min_BAR and TX_max_BAR to choose between connection mode and evaluation mode.
    ''' </summary>
    Private Sub ToolStripButtonDownloadConfig_Click(sender As Object, e As EventArgs) Handles ToolStripButtonDownloadConfig.Click

        Dim temp_min_bar As Decimal
        Dim temp_max_bar As Decimal

        temp_min_bar = TX_min_BAR
        temp_max_bar = TX_max_BAR

        Me.Cursor = Cursors.WaitCursor
        TabControl1.Focus()
        ' Moving focus away from the control being edited lets that control's LostFocus handler
        ' (such as PV_units) commit its value before the device is read.
        LabelWorkingRangeForDisplay.Focus()

        ' Polling is stopped so the timer cannot interleave its own traffic on dserial with this
        ' read. Every path below turns the timer back on.
        Timer1.Enabled = False
        Dim FT_res As FT_ERRORS = Command_READ_SMART_DISPLAY_FLOATS(dserial, 0)

        If FT_res <> FT_ERRORS.FT_OK Then
            MsgBox("UpLoad did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Return

        End If

        ' The read fills DM600_config.floats. Elements 13 and 14 are the values compared with the
        ' editor's range below. The earlier assignment from TX_min_BAR and TX_max_BAR is replaced
        ' here on success.
        temp_min_bar = DM600_config.floats(13)
        temp_max_bar = DM600_config.floats(14)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ToolStripWarning.Visible = False

        ' Both bounds must match exactly. A difference in either one leads to the prompt.
        If TX_min_BAR = temp_min_bar And TX_max_BAR = temp_max_bar Then
            ConnectionMode()
            ToolStripButtonDownloadConfig.Visible = False

        Else
            ' connection is set True before the prompt, so it is True whichever button the user
            ' picks.
            connection = True
            Dim resp As String = MsgBox("The transducer range of the connected device is different to that of the configuration editor. You need to download device configuration to editor, in order to configure connected device.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "?")

            ' MsgBox returns a MsgBoxResult that is stored in a String, so Cancel (2) becomes "2"
            ' and compares equal to 2. Cancel leaves the editor in evaluation mode and keeps the
            ' download button visible for a later retry.
            If resp = 2 Then
                EvaluationMode()
                ToolStripButtonDownloadConfig.Visible = True
            Else
                ' OK runs the read handler directly, with ToolStripButtonWrite as the sender, then
                ' switches to connection mode.
                ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                ConnectionMode()
                ToolStripButtonDownloadConfig.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps the list position to the stored code in int(12): index 0 to 0, index 1 to 7, index 2 to
    ''' 3, index 3 to 1. Any other index, including -1, leaves int(12) unchanged.
    ''' </summary>
    Private Sub ComboBoxNullDigits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxNullDigits.SelectedIndexChanged
        If loading = False Then
            If ComboBoxNullDigits.SelectedIndex = 0 Then
                DM600_config.int(12) = 0

            ElseIf ComboBoxNullDigits.SelectedIndex = 1 Then
                DM600_config.int(12) = 7
            ElseIf ComboBoxNullDigits.SelectedIndex = 2 Then
                DM600_config.int(12) = 3
            ElseIf ComboBoxNullDigits.SelectedIndex = 3 Then
                DM600_config.int(12) = 1
            End If

        End If
        ' This line sits outside the loading test, so the warning is set visible even while the
        ' form is being filled.
        ToolStripWarning.Visible = True
    End Sub

    Private Sub PanelNullDigits_Paint(sender As Object, e As PaintEventArgs) Handles PanelNullDigits.Paint

    End Sub

    Private Sub displayVariable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles displayVariable.SelectedIndexChanged
        If loading = False Then
            ' int(0) holds the list position of the chosen display variable.
            DM600_config.int(0) = displayVariable.SelectedIndex

            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub UpdateRate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UpdateRate.SelectedIndexChanged
        If loading = False Then
            ' int(3) holds the list position of the chosen update rate.
            DM600_config.int(3) = UpdateRate.SelectedIndex

            ToolStripWarning.Visible = True
        End If
    End Sub


    Private Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles pnlLatLong.Paint

    End Sub

    Private Sub ButtonGetCoordianates_Click(sender As Object, e As EventArgs) Handles ButtonGetCoordianates.Click
        Me.Cursor = Cursors.WaitCursor

        ' Any runtime error, including a failed read, goes to err. That path restores the
        ' cursor and shows a message.
        On Error GoTo err
        Dim FT_res As FT_ERRORS

        ' The argument 1 is passed to the manifest read, which fills smart_display_tag_manifest.
        ' The two text boxes below are loaded from it.
        FT_res = Command_READ_DM600_LOG_MANIFEST(dserial, 1)

        If FT_res <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The latitude and longitude values are converted to text implicitly, so the decimal
        ' separator follows the current culture.
        TextBoxLatitude.Text = smart_display_tag_manifest.latitude
        TextBoxLongitude.Text = smart_display_tag_manifest.longitude


        Me.Cursor = Cursors.Default

        Exit Sub
err:
        Me.Cursor = Cursors.Default
        MsgBox("Error reading calibration")

    End Sub

    Private Sub ButtonWriteCoordianates_Click(sender As Object, e As EventArgs) Handles ButtonWriteCoordianates.Click
        'If write is clicked while the timer is polling the manifest then theres an error on read flushes... set the timer off during write

        On Error GoTo err
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' Text is rejected if upper and lower case differ, which happens only when it holds a
        ' cased letter. "51.5" passes and "51.5N" fails. Uncased text such as "1..2" passes this
        ' test, but CDec then throws and control goes to err.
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


        Dim FT_res As FT_ERRORS

        ' Reads the manifest first so that its other fields are current. Only latitude and
        ' longitude are then replaced before the whole manifest is written back.
        FT_res = Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If FT_res <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' CDec parses with the current culture. A parse failure jumps to err, which restores the
        ' timer and the cursor.
        smart_display_tag_manifest.latitude = CDec(TextBoxLatitude.Text)
        smart_display_tag_manifest.longitude = CDec(TextBoxLongitude.Text)

        FT_res = Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)

        If FT_res <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

' Every error path re-enables Timer1 and resets the cursor, so polling resumes after a failed
' write.
err:
        MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub

    Private Sub LinkLabelLongLatSite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelLongLatSite.LinkClicked
        ' Opens the page through the shell, which normally means the default browser.
        System.Diagnostics.Process.Start("http://www.latlong.net/")
    End Sub


    Private Sub LinkLabelViewOnMaps_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelViewOnMaps.LinkClicked

        Dim url As String
        ' Builds the maps address from the raw box text, with no check. For example, 51.5 and
        ' -0.12 give the path /maps/place/51.5,-0.12.
        url = "https://www.google.com/maps/place/" & TextBoxLatitude.Text & "," & TextBoxLongitude.Text

        System.Diagnostics.Process.Start(url)
    End Sub


    ''' <summary>
    ''' loading is set True so that setting the other three fields does not re-enter their handlers.
    ''' It is cleared before scale_to_units runs. For example, 100 mm² gives 0.0001000 m², 1.000 cm²
    ''' and 0.155 in². Each Format call rounds to its pattern before CDec parses the text back in
    ''' the same culture.
    ''' </summary>
    Private Sub sq_mm_ValueChanged(sender As Object, e As EventArgs) Handles sq_mm.ValueChanged
        If loading = False Then
            loading = True
            sq_m.Value = CDec(Format(Convert.ToDouble(sq_mm.Value) * 0.000001, "0.0000000"))
            sq_cm.Value = CDec(Format(Convert.ToDouble(sq_mm.Value) * 0.01, "0.000"))
            sq_in.Value = CDec(Format(Convert.ToDouble(sq_mm.Value) * 0.001550003100062, "0.000"))
            loading = False
            scale_to_units()
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub sq_cm_ValueChanged(sender As Object, e As EventArgs) Handles sq_cm.ValueChanged
        If loading = False Then

            loading = True
            ' For example, 2 cm² gives 0.0002000 m², 200.0 mm² and 0.310 in². The mm² value is
            ' computed in Decimal without going through Double.
            sq_m.Value = CDec(Format(Convert.ToDouble(sq_cm.Value) * 0.0001, "0.0000000"))
            sq_mm.Value = CDec(Format(sq_cm.Value * 100, "0.0"))
            sq_in.Value = CDec(Format(Convert.ToDouble(sq_cm.Value) * 0.15500031000062, "0.000"))
            loading = False
            scale_to_units()
            ToolStripWarning.Visible = True


        End If

    End Sub

    Private Sub sq_m_ValueChanged(sender As Object, e As EventArgs) Handles sq_m.ValueChanged
        If loading = False Then
            loading = True
            ' For example, 0.5 m² gives 5000.000 cm², 500000.0 mm² and 775.002 in² (775.00155
            ' rounded to three decimals).
            sq_cm.Value = CDec(Format(sq_m.Value * 10000, "0.000"))
            sq_mm.Value = CDec(Format(sq_m.Value * 1000000, "0.0"))
            sq_in.Value = CDec(Format(Convert.ToDouble(sq_m.Value) * 1550.0031000062, "0.000"))
            loading = False
            scale_to_units()
            ToolStripWarning.Visible = True

        End If
    End Sub

    Private Sub sq_in_ValueChanged(sender As Object, e As EventArgs) Handles sq_in.ValueChanged
        If loading = False Then
            loading = True
            ' For example, 1 in² gives 0.0006452 m², 645.2 mm² and 6.452 cm², each rounded by its
            ' Format pattern.
            sq_m.Value = CDec(Format(Convert.ToDouble(sq_in.Value) * 0.00064516, "0.0000000"))
            sq_mm.Value = CDec(Format(Convert.ToDouble(sq_in.Value) * 645.16, "0.0"))
            sq_cm.Value = CDec(Format(Convert.ToDouble(sq_in.Value) * 6.4516, "0.000"))
            loading = False
            scale_to_units()
            ToolStripWarning.Visible = True

        End If
    End Sub


End Class
