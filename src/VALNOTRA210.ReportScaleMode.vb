' Adds handlers to the VALNOTRA210 form for three jobs: exporting the device's settings to a
' semicolon-separated text report, keeping the calibration fields in step with their text boxes,
' and switching the process mode between off, scaling and profile. The export handler asks for
' confirmation and runs the read handler. It then lets the user pick a file under a desktop folder
' and writes sections from shared fields such as hart_int, hart_float and HART_PROFILE_CONFIG. The
' three mode radio handlers share process_mode and a loading flag, store the mode as 0, 1 or 2 in
' config_input_byte(1), and set which panels are visible. Each then calls update_device, which
' rebuilds the config and writes it to the device while Timer1 is stopped.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Partial Public Class VALNOTRA210
    Inherits System.Windows.Forms.Form

    Private Sub SaveAllDataToPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllDataToPC.Click
        Dim X As Integer
        Dim prompt As String
        Dim SpecialObject As New specialfolder

        prompt = "Save Transducer Data to file?"
        ' editor_to_config runs before the Yes/No question, so it runs even when the user declines
        ' the save.
        editor_to_config()

        Dim desktop, report_folder As String
        Dim sws As IO.StreamWriter
        Dim pno As Integer

        If MsgBox(prompt, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Calls the toolbar read handler directly, with 1 as the sender, so that handler runs
            ' before any value below is written.
            ToolStripButtonRead_Click(1, Nothing)
            ' The wait cursor is set again after the read handler returns, so it shows during the
            ' file work whatever that handler did to it.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            desktop = SpecialObject.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            ' The folder name joins the model and supplier names, so each model/supplier pair gets
            ' its own folder under the desktop, created on first use.
            report_folder = IO.Path.Combine(desktop, VALNOTRA210_MODEL & " " & Supplier_Name & "\Transducer Data (.txt format)")

            If Not (System.IO.Directory.Exists(report_folder)) Then
                System.IO.Directory.CreateDirectory(report_folder)
            Else

            End If

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            ' The default file name joins the unpadded hex forms of the expanded device type and
            ' three DeviceId bytes; type 255 with ids 1, 2, 3 gives "FF123.txt".
            Welcome.SaveFileDialog.FileName = IO.Path.Combine(report_folder, Hex(currentLongAddress.ExpandedDeviceType) & Hex(currentLongAddress.DeviceId(0)) & Hex(currentLongAddress.DeviceId(1)) & Hex(currentLongAddress.DeviceId(2)) & ".txt")
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = report_folder
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                my_filename = Welcome.SaveFileDialog.FileName
                ' The chosen path is also kept in Globals.config_apppath.
                Globals.config_apppath = Welcome.SaveFileDialog.FileName

            Else
                ' Cancelling the dialog leaves my_filename unchanged and returns before any file
                ' is opened.
                MessageBox.Show("File save abandoned")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Passing False for append means an existing file at the chosen path is overwritten, not
        ' extended.
        sws = New StreamWriter(my_filename, False)

        Try

            sws.WriteLine(Customise.VALNOTRA210_MODEL & "  Data;")
            ' Write to the file here
            sws.WriteLine("Date ;" & DateTime.Now.ToString("ddd d MMM  yyyy HH:mm ") & ";")
            ' The pattern pads to nine digits, so serial 1234 is written as "000001234".
            sws.WriteLine("S/No ;" & Format(Serial_Number, "00000000#") & ";")

            '---------------------------------------------------
            sws.WriteLine(";;")
            sws.WriteLine("Device INFORMATION;;")
            sws.WriteLine(";;")
            sws.WriteLine(";Tag No ;" & Globals.message_data.tag)
            sws.WriteLine(";;")
            sws.WriteLine("SENSOR;;")
            sws.WriteLine(";;")
            sws.WriteLine(";Sensor Type ;  " & title & " Range (" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ")")


            ' And binds tighter than Or, so this is true for sensor type 3 or any type from 10 to
            ' 15; only those types get a cold junction line.
            If (hart_int(5) = 3) Or (hart_int(5) > 9) And (hart_int(5) < 16) Then
                If hart_int(4) = 0 Then
                    sws.WriteLine(";Cold Junction;Auto")
                Else
                    sws.WriteLine(";Cold Junction;Fixed " & Format(hart_float(5), "#0.0"))
                End If
            End If
            ' For types 0 and 4, hart_int(1) picks the wire count: 0 writes 3 wires, 1 writes 4,
            ' and any other value writes 2.
            If (hart_int(5) = 0) Or (hart_int(5) = 4) Then
                If hart_int(1) = 0 Then
                    sws.WriteLine(";No Wires;3")
                Else
                    If hart_int(1) = 1 Then
                        sws.WriteLine(";No Wires;4")
                    Else
                        sws.WriteLine(";No Wires;2")
                    End If
                End If

            End If
            sws.WriteLine(";Sensor A Offset ;" & Format(hart_float(2), "#0.0"))
            sws.WriteLine(";Sensor A Fail ;" & Format(hart_float(3), "#0.0"))
            ' Sensor B lines are written only for sensor types above 4.
            If hart_int(5) > 4 Then
                sws.WriteLine(";Sensor B Offset ;" & Format(hart_float(12), "#0.0"))
                sws.WriteLine(";Sensor B Fail ;" & Format(hart_float(4), "#0.0"))
            End If
            ' The preset line appears only when hart_int(2) is positive.
            If hart_int(2) > 0 Then sws.WriteLine(";Sensor Preset On;" & Format(hart_float(1), "#0.0"))
            sws.WriteLine(";;")
            sws.WriteLine("PROCESS;;")
            sws.WriteLine(";;")
            sws.WriteLine(";Profiler Input Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(0), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(1), "#0.0") & ")")
            sws.WriteLine(";Profiler Output Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(2), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(3), "#0.0") & ")")
            sws.WriteLine(";Profiler Output Units;" & Convert_to_PV_units(logged_PV_units))
            sws.WriteLine(";Profiler No Segments;" & HART_PROFILE_CONFIG.config_input_byte(2))


            sws.WriteLine("Profiler;;")
            sws.WriteLine("Point " & ";X " & profile_input_Units & " ;Y " & Convert_to_PV_units(logged_PV_units))
            X = 0

            ' With zero segments the range is 0 To -1, so the loop body never runs and only the
            ' header line is written.
            For pno = 0 To HART_PROFILE_CONFIG.config_input_byte(2) - 1
                ' X moves by two per point, so point n reads entries 2(n-1) and 2(n-1)+1 as its X
                ' and Y columns; point 3 reads entries 4 and 5.
                sws.WriteLine(pno + 1 & ";" & Format(HART_PROFILE_CONFIG.fp(X), "#0.000") & ";" & Format(HART_PROFILE_CONFIG.fp(X + 1), "#0.000"))

                X = X + 2
            Next

            sws.WriteLine(";;")
            sws.WriteLine("OUTPUT;;")
            sws.WriteLine(";;")

            ' The "#0" pattern rounds damping to a whole number, so 2.6 is written as 3.
            sws.WriteLine(";Damping " & Format(hart_float(0), "#0"))
            sws.WriteLine(";PV Out Range ;(" & Format(hart_float(10), "#0.000") & " To " & Format(hart_float(11), "#0.000") & ") " & Convert_to_PV_units(logged_PV_units))
            sws.WriteLine(";mA Out Range Limits ;" & "(" & Format(hart_float(6), "#0.000") & " To " & Format(hart_float(7), "#0.000") & ") mA")
            sws.WriteLine(";mA Out Fail Current ;" & Format(hart_float(9), "#0.000") & " mA")
            ' The fixed-current line is written only when hart_int(0) is positive.
            If hart_int(0) > 0 Then sws.WriteLine(";mA Out Fixed @ ;" & Format(hart_float(14), "#0.000") & " mA")
            sws.WriteLine(";mA Trim @ 4mA ;" & Format(loopCurrentTrimPoint.lowerActual, "#0.000") & " mA")
            sws.WriteLine(";mA Trim @ 20mA ;" & Format(loopCurrentTrimPoint.upperActual, "#0.000") & " mA")
            sws.WriteLine(";;")


            sws.WriteLine("DIAGNOSTICS;;")
            sws.WriteLine(";;")

            sws.WriteLine(";Min Pv ;" & Format(Min_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            sws.WriteLine(";Max Pv ;" & Format(Max_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            sws.WriteLine(";Operation Time from Manfacture;" & Operating_time_from_manufacture)
            sws.WriteLine(";Operation Time;" & Operating_time)

            sws.WriteLine(";;")

            '---------------------------------------------------
            sws.WriteLine("CALIBRATION;;")
            sws.WriteLine(";;")
            ' calibration_date, calibration_cert and cal_by are the fields the text box handlers
            ' below keep updated.
            sws.WriteLine(";Calibration Date;" & calibration_date)


            sws.WriteLine(";Calibration Cert No;" & calibration_cert)
            sws.WriteLine(";Calibration By;" & cal_by)

            ' The writer is closed here on success; the Finally block also disposes it, which
            ' covers the case where a write throws.
            sws.Close()

            Me.Cursor = System.Windows.Forms.Cursors.Default
        Finally
            If Not (sws Is Nothing) Then
                sws.Dispose()
            End If
        End Try
    End Sub
    Private Sub LblCalDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCalDate.TextChanged

    End Sub


    Private Sub txtCalBy_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.LostFocus
        ' The field is copied both here and on every text change, so it already matches the box
        ' before a save runs.
        cal_by = txtCalBy.Text
    End Sub
    Private Sub txtCalBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.TextChanged
        cal_by = txtCalBy.Text

    End Sub
    Private Sub txtCalCertNumber_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.LostFocus
        ' Same pattern as cal_by: the certificate field tracks the text box on every edit and
        ' again when focus leaves.
        calibration_cert = txtCalCertNumber.Text

    End Sub
    Private Sub txtCalCertNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.TextChanged
        calibration_cert = txtCalCertNumber.Text

    End Sub


    Private Sub ScaleOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleOff.CheckedChanged
        ' loading is set while the code changes radio states itself, so the handler skips its work
        ' for those programmatic changes.
        If loading = False Then

            ' Leaving profile mode asks first; on No, the profile radio is checked again with
            ' loading set, so its handler does not rewrite the device.
            If process_mode = 2 Then
                Dim myMsg As String

                myMsg = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")

                If myMsg = vbNo Then
                    loading = True
                    Me.ScalieProfileOn.Checked = True
                    loading = False
                    Exit Sub
                End If
            End If
            ' CheckedChanged also fires when this radio is unchecked, and this test limits the
            ' mode change to the check event.
            If Me.ScaleOff.Checked Then
                process_mode = 0
                ' Value is held inside the new Minimum/Maximum range. With a range of -200
                ' to 50, PVHigh ends at 50, not 100.
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                ' Clamping 0 into the new range: with a range of 10 to 50, Max(0, 10) is 10 and
                ' Min(10, 50) is 10, so PVLow becomes 10.
                Me.PVLow.Value = Math.Min(Math.Max(0D, PVLow.Minimum), PVLow.Maximum)
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
                Me.PVHigh.Value = Math.Min(Math.Max(100D, PVHigh.Minimum), PVHigh.Maximum)
                ' The mode byte must be set before update_device, which writes HART_PROFILE_CONFIG
                ' to the device.
                HART_PROFILE_CONFIG.config_input_byte(1) = 0
                update_device()
                update_for_PV_signal_change()
                Me.PanelScaling.Visible = False
                Me.PanelSegments.Visible = False
                Me.DataGridChannel.Visible = False
                Me.LblInfoProcessRange.Visible = True
                Me.Lbl_Profile_out_Range.Visible = True
                Me.CboPVUnits.Visible = False
                Me.lblInfoProcessUnits.Visible = False

                ' The warning stays visible until update_device succeeds, which hides it.
                Me.Warning.Visible = True
            End If
        End If
    End Sub

    Private Sub ScaleOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleOn.CheckedChanged

        If loading = False Then

            If process_mode = 2 Then
                Dim myMsg As String

                myMsg = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")

                If myMsg = vbNo Then
                    loading = True
                    Me.ScalieProfileOn.Checked = True
                    loading = False
                    Exit Sub
                End If
            End If

            If Me.ScaleOn.Checked Then

                process_mode = 1

                ' Mode 1 is stored in the same config byte that modes 0 and 2 use, so the device
                ' receives whichever mode was chosen last.
                HART_PROFILE_CONFIG.config_input_byte(1) = 1

                update_for_PV_signal_change()
                Me.LblInfoProcessRange.Visible = False
                Me.Lbl_Profile_out_Range.Visible = False
                Me.PanelScaling.Visible = True
                Me.PanelSegments.Visible = False
                Me.DataGridChannel.Visible = False
                Me.CboPVUnits.Visible = True
                Me.lblInfoProcessUnits.Visible = True

                Me.Warning.Visible = True
                ' Orders the two output bounds so each PV box gets Minimum no greater than
                ' Maximum; Lo 100 and Hi 0 give a 0 to 100 range.
                If ProfileOutLo.Value < ProfileOutHi.Value Then
                    Me.PVLow.Minimum = Me.ProfileOutLo.Value
                    Me.PVHigh.Minimum = Me.ProfileOutLo.Value

                    Me.PVHigh.Maximum = Me.ProfileOutHi.Value

                    Me.PVLow.Maximum = Me.ProfileOutHi.Value

                Else
                    Me.PVLow.Minimum = Me.ProfileOutHi.Value
                    Me.PVHigh.Minimum = Me.ProfileOutHi.Value

                    Me.PVHigh.Maximum = Me.ProfileOutLo.Value
                    Me.PVLow.Maximum = Me.ProfileOutLo.Value
                End If
                update_device()
            End If
        End If
    End Sub

    Private Sub ScalieProfileOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScalieProfileOn.CheckedChanged

        ' No confirmation is asked here, because entering profile mode is the case the other two
        ' handlers warn about leaving.
        If Not loading Then
            If Me.ScalieProfileOn.Checked Then
                process_mode = 2
                HART_PROFILE_CONFIG.config_input_byte(1) = 2

                update_for_PV_signal_change()
                Me.LblInfoProcessRange.Visible = False
                Me.Lbl_Profile_out_Range.Visible = False
                Me.PanelScaling.Visible = False
                Me.PanelSegments.Visible = True
                Me.DataGridChannel.Visible = True
                Me.CboPVUnits.Visible = True
                Me.lblInfoProcessUnits.Visible = True
                Me.Warning.Visible = True

                Me.update_device()
            End If
        End If
    End Sub

    Private Sub update_device()
        Dim myReply As Globals.FT_ERRORS

        ' There has been a change in the selelction of one of the radio buttons
        ' re-write the data back to the device
        Me.Timer1.Enabled = False
        ' Moving focus raises LostFocus on the control being left, so any such handler runs before
        ' the config is built from the editor.
        Me.TextboxTag.Focus()
        Me.Refresh()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' From here, any runtime error jumps to UpdateDeviceError, which shows a message and
        ' restores the timer and cursor.
        On Error GoTo UpdateDeviceError

        clear_process_data()
        editor_to_config()

        ' When dserial is "NO_DEVICE" nothing is sent, yet the success path still runs and hides
        ' the warning.
        If dserial = "NO_DEVICE" Then

        Else

            ' The two commands run in order: the sensor data is written only after the device
            ' command returns FT_OK, and either failure goes to the error label.
            myReply = Command_SET_HART_DEVICE(dserial, message_data, 1)
            If myReply = FT_ERRORS.FT_OK Then

                myReply = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
                If myReply = FT_ERRORS.FT_OK Then

                Else
                    GoTo UpdateDeviceError
                End If
            Else
                GoTo UpdateDeviceError
            End If
        End If

        ' Timer1 is restarted on both this exit and the error exit, so a failed write does not
        ' leave the timer off.
        Me.Timer1.Enabled = True

        Me.Cursor = System.Windows.Forms.Cursors.Default

        Me.Warning.Visible = False

        Exit Sub

UpdateDeviceError:

        ' exit possibles or a loop at present

        MsgBox("error loading data")
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Me.Timer1.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Unlike the success path, the error exit leaves the warning visible.
        Me.Warning.Visible = True


    End Sub

End Class
