' Writes a semicolon-separated text report of the connected transducer's HART identity, sensor,
' process, output, diagnostics and calibration values, and switches the process mode between off,
' linear scaling and profiled output. The report handler first copies the editor into the config
' and calls the read toolbar handler, then builds a desktop folder and a file name from the
' device's unique ID before writing section by section. Three radio-button handlers set both
' process_mode and HART_PROFILE_CONFIG.config_input_byte(1) to 0, 1 or 2, rearrange panels and PV
' limits, and call update_device, which sends message data and sensor config to the device. The
' shared loading flag mutes these handlers while one of them resets a radio button itself. The
' calibration text boxes copy their text into fields that the report later prints.
Imports System.IO

Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    '*******************************************************


    Private Sub SaveAllDataToPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllDataToPC.Click

        Dim sf As New specialfolder
        Dim destination As System.IO.StreamWriter
        Dim i As Integer
        Dim Question As String
        Dim response As Boolean
        Dim index As Integer
        Dim original_folder, new_folder As String

        Question = "Save Transducer Data to file?"
        ' editor_to_config runs before the question, so editor values reach the config even when
        ' the user answers No.
        editor_to_config()
        response = ((MsgBox(Question, vbYesNo + vbQuestion) = vbYes))
        If response Then
            Me.Cursor = Cursors.WaitCursor
            ' Calls the read toolbar handler directly, passing 1 as sender, so its work finishes
            ' before the folder and file are chosen; the wait cursor is set again once it returns.
            ToolStripButtonRead_Click(1, Nothing)

            Me.Cursor = Cursors.WaitCursor

            original_folder = sf.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            ' The backslash inside the joined text makes a nested path, Desktop\<model>
            ' <supplier>\Transducer Data (.txt format), and CreateDirectory below builds both
            ' levels at once.
            new_folder = System.IO.Path.Combine(original_folder, Customise.VALNOTRA310_MODEL & " " & Customise.Supplier_Name & "\" & "Transducer Data (.txt format)")

            response = Not Directory.Exists(new_folder)

            If response Then
                Directory.CreateDirectory(new_folder)
            Else

            End If

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            ' Default name is the hex of the expanded device type followed by the three device ID
            ' bytes; Hex$ drops leading zeros, so type &H1234 with IDs 5, &HA0, &H0F gives
            ' "12345A0F.txt" and the name length varies.
            Welcome.SaveFileDialog.FileName = System.IO.Path.Combine(new_folder, Hex$(currentLongAddress.ExpandedDeviceType) & Hex$(currentLongAddress.DeviceId(0)) & Hex$(currentLongAddress.DeviceId(1)) & Hex$(currentLongAddress.DeviceId(2)) & ".txt")
            ' Index 2 selects the second filter entry, which has the same text as the first.
            Welcome.SaveFileDialog.FilterIndex = 2

            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = new_folder
            'show the dialog for the user to pick the file

            response = (Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK)
            If response Then
                ' The chosen path goes into both fields; my_filename is the one opened for writing
                ' below.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Return
            End If
        Else
            Me.Cursor = Cursors.Default
            Return
        End If

        ' Append is False, so an existing file at that path is overwritten.
        destination = New StreamWriter(my_filename, False)

        Try
            destination.WriteLine(Customise.VALNOTRA310_MODEL & "  Data;")
            destination.WriteLine("Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm ") & ";")
            ' The pattern pads the serial number to at least nine digits, e.g. 1234 becomes
            ' "000001234".
            destination.WriteLine("S/No ;" + Format(Serial_Number, "00000000#") + ";")
            destination.WriteLine(";;")
            destination.WriteLine("HART INFORMATION" & ";;")
            destination.WriteLine(";;")
            destination.WriteLine(";Description ;" & message_data.description)
            destination.WriteLine(";Tag No ;" & message_data.tag)
            destination.WriteLine(";Long Tag No ;" & message_data.long_tag)
            destination.WriteLine(";Message ;" & message_data.message)
            ' Here + binds tighter than &, so 1900 is added to the stored year before it is joined
            ' to the text.
            destination.WriteLine(";Tag Date ;" & message_data.tag_date.day & "/" & message_data.tag_date.month & "/" & message_data.tag_date.year + 1900)
            destination.WriteLine(";Final Assy No ;" & hpsSlaveInfo.AssemblyNumber)
            destination.WriteLine(";Config Changes ;" & configurationChangedCounter)
            destination.WriteLine(";Poll Address ;" & poll_address)
            ' Masks the high byte and divides by 256: type &H1234 gives &H1200 / 256 = 18, printed
            ' as "12"; the division is exact because the low byte was cleared.
            destination.WriteLine(";Manufacturers ID ;" & Hex$((currentLongAddress.ExpandedDeviceType And &HFF00) / 256))
            destination.WriteLine(";Extd Manufacturers ID ;" & Hex$(hpsSlaveInfo.ManufacturerId And &HFF))
            ' Low byte of the same value, "34" for &H1234.
            destination.WriteLine(";Short ID ;" & (Hex$(currentLongAddress.ExpandedDeviceType And &HFF)))
            destination.WriteLine(";Distribruters ID ;" + Hex$(hpsSlaveInfo.DistributerId))
            ' Multiplying by 256 moves the low byte into the high byte before masking, so
            ' DistributerId &H12 prints as "1200".
            destination.WriteLine(";Extd Distribruters ID ;" + Hex$((hpsSlaveInfo.DistributerId * 256) And &HFF00))
            destination.WriteLine(";Hart Revision ;" + hpsSlaveInfo.RevisionInfo.UniversalCommandDocument.ToString())
            destination.WriteLine(";Device Revision ;" + hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument.ToString())
            destination.WriteLine(";Software  Revision ;" + hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel.ToString & ";;;")
            ' Same unique ID string as the default file name.
            destination.WriteLine(";Unique ID ;" + Hex$(currentLongAddress.ExpandedDeviceType) & Hex$(currentLongAddress.DeviceId(0)) & Hex$(currentLongAddress.DeviceId(1)) & Hex$(currentLongAddress.DeviceId(2)))
            destination.WriteLine(";No Pre Ambles ;" & hpsSlaveInfo.NumOfRequestPreambles)
            destination.WriteLine(";Device ID0 ;" & (Hex$(currentLongAddress.DeviceId(0))))
            destination.WriteLine(";Device ID1 ;" & (Hex$(currentLongAddress.DeviceId(1))))
            destination.WriteLine(";Device ID2 ;" & (Hex$(currentLongAddress.DeviceId(2))))
            destination.WriteLine(";No Dev Variables ;" & Number_of_device_variables)
            destination.WriteLine(";Device Profile ;" & hpsSlaveInfo.DeviceProfile)
            destination.WriteLine(";Extended Device Status ;" & extended_device_status)
            destination.WriteLine(";;")
            destination.WriteLine("SENSOR" & ";;")
            destination.WriteLine(";;")

            destination.WriteLine(";Sensor Type ;  " + title + " Range (" + Format$(profile_in_min, "###0.0") + " to " + Format$(profile_in_max, "###0.0") + ")")
            ' Cold junction lines appear only when hart_int(5) is 3 or 10 to 15; hart_int(4) of 0
            ' prints Auto, anything else prints the fixed value from hart_float(5).
            If hart_int(5) = 3 Or (hart_int(5) > 9 And hart_int(5) < 16) Then
                If hart_int(4) = 0 Then
                    destination.WriteLine(";Cold Junction;Auto")
                Else
                    destination.WriteLine(";Cold Junction;Fixed " & Format$(hart_float(5), "#0.0"))
                End If
            End If
            ' For hart_int(5) of 0 or 4, hart_int(1) maps 0 to 3 wires, 1 to 4 wires, and any
            ' other value to 2 wires.
            If hart_int(5) = 0 Or hart_int(5) = 4 Then
                If hart_int(1) = 0 Then
                    destination.WriteLine(";No Wires;3")
                ElseIf hart_int(1) = 1 Then
                    destination.WriteLine(";No Wires;4")
                Else
                    destination.WriteLine(";No Wires;2")
                End If
            End If
            destination.WriteLine(";Sensor A Offset ;" & Format$(hart_float(2), "#0.0"))
            destination.WriteLine(";Sensor A Fail ;" & Format$(hart_float(3), "#0.0"))

            ' Sensor B lines appear only when hart_int(5) is above 4; its offset comes from index
            ' 12 and its fail value from index 4.
            If hart_int(5) > 4 Then
                destination.WriteLine(";Sensor B Offset ;" & Format$(hart_float(12), "#0.0"))
                destination.WriteLine(";Sensor B Fail ;" & Format$(hart_float(4), "#0.0"))
            End If
            If hart_int(2) > 0 Then
                destination.WriteLine(";Sensor Preset On;" & Format$(hart_float(1), "#0.0"))

            End If
            destination.WriteLine(";;")
            '*****************
            destination.WriteLine("PROCESS" & ";;")
            destination.WriteLine(";;")

            ' config_input_float(0) and (1) hold the input range, (2) and (3) the output range.
            destination.WriteLine(";Profiler Input Range;(" & Format$(HART_PROFILE_CONFIG.config_input_float(0), "#0.0") & " To " & Format$(HART_PROFILE_CONFIG.config_input_float(1), "#0.0") & ")")
            destination.WriteLine(";Profiler Output Range;(" & Format$(HART_PROFILE_CONFIG.config_input_float(2), "#0.0") & " To " & Format$(HART_PROFILE_CONFIG.config_input_float(3), "#0.0") & ")")

            destination.WriteLine(";Profiler Output Units;" & Convert_to_PV_units(logged_PV_units))
            destination.WriteLine(";Profiler No Segments;" & HART_PROFILE_CONFIG.config_input_byte(2))
            destination.WriteLine("Profiler" & ";;")
            destination.WriteLine("Point" & " ;" & "X " & profile_input_Units & " ;" & "Y " & Convert_to_PV_units(logged_PV_units))
            ' fp stores X and Y interleaved, so point i reads fp(2i) and fp(2i+1); three segments
            ' read fp(0) to fp(5). Byte minus the Integer 1 widens to Integer, so a count of zero
            ' gives -1 and only the header row is written.
            index = 0
            For i = 0 To HART_PROFILE_CONFIG.config_input_byte(2) - 1
                destination.WriteLine(i + 1 & ";" & Format$(HART_PROFILE_CONFIG.fp(index), "#0.000") & ";" & Format$(HART_PROFILE_CONFIG.fp(index + 1), "#0.000"))
                index = index + 2

            Next


            destination.WriteLine(";;")
            destination.WriteLine("OUTPUT" & ";;")
            destination.WriteLine(";;")

            ' Damping is rounded to a whole number by the "#0" pattern.
            destination.WriteLine(";Damping " & Format$(hart_float(0), "#0"))
            destination.WriteLine(";PV Out Range ;(" & Format$(hart_float(10), "#0.000") & " To " & Format$(hart_float(11), "#0.000") & ") " & Convert_to_PV_units(logged_PV_units))
            destination.WriteLine(";mA Out Range Limits ;(" & Format$(hart_float(6), "#0.000") & " To " & Format$(hart_float(7), "#0.000") & ") mA")
            destination.WriteLine(";mA Out Fail Current ;" & Format$(hart_float(9), "#0.000") & " mA")

            ' The fixed-current line appears only when hart_int(0) is positive, using
            ' hart_float(14).
            If hart_int(0) > 0 Then
                destination.WriteLine(";mA Out Fixed @ ;" & Format$(hart_float(14), "#0.000") & " mA")
            End If
            destination.WriteLine(";mA Trim @ 4mA ;" & Format$(loopCurrentTrimPoint.lowerActual, "#0.000") & " mA")
            destination.WriteLine(";mA Trim @ 20mA ;" & Format$(loopCurrentTrimPoint.upperActual, "#0.000") & " mA")
            destination.WriteLine(";;")
            destination.WriteLine("DIAGNOSTICS" & ";;")
            destination.WriteLine(";;")
            destination.WriteLine(";Min Pv ;" & Format$(Min_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            destination.WriteLine(";Max Pv ;" & Format$(Max_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            destination.WriteLine(";Operation Time from Manufacture;" & Operating_time_from_manufacture)
            destination.WriteLine(";Operation Time;" & Operating_time)
            destination.WriteLine(";;")
            destination.WriteLine("CALIBRATION" & ";;")
            destination.WriteLine(";;")
            destination.WriteLine(";Calibration Date;" & calibration_date)
            destination.WriteLine(";Calibration Cert No;" & calibration_cert)
            destination.WriteLine(";Calibration By;" & cal_by)
            ' Close flushes the file; the Finally block then disposes the same writer, which a
            ' closed StreamWriter accepts.
            destination.Close()
            Me.Cursor = Cursors.Default

        Finally
            If Not destination Is Nothing Then destination.Dispose()
        End Try
    End Sub
    Private Sub LblCalDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCalDate.TextChanged

    End Sub

    ''' <summary>
    ''' Both this and the TextChanged handler store the text, so cal_by follows every keystroke and
    ''' is set again when focus leaves.
    ''' </summary>
    Private Sub txtCalBy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalBy.LostFocus
        cal_by = txtCalBy.Text
    End Sub
    Private Sub txtCalBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.TextChanged
        cal_by = txtCalBy.Text
    End Sub

    ''' <summary>
    ''' Same pattern as the cal_by boxes, keeping calibration_cert in step with the text box.
    ''' </summary>
    Private Sub txtCalCertNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.LostFocus
        calibration_cert = txtCalCertNumber.Text
    End Sub
    Private Sub txtCalCertNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.TextChanged
        calibration_cert = txtCalCertNumber.Text
    End Sub


    ''' <summary>
    ''' Radio handler for the off mode; it does nothing while loading is True.
    ''' </summary>
    Private Sub ScaleOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScaleOff.CheckedChanged

        Dim answer As String
        Dim response, response2 As Boolean

        If loading = False Then


            ' Leaving profile mode (2) needs confirmation; on No, the profile radio is checked
            ' again with loading set so every handler returns at once, and the handler exits.
            response = (process_mode = 2)
            If response Then
                answer = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")

                ' MsgBox's result stored in a String becomes its numeric text, which CDbl turns
                ' back into a number to compare with MsgBoxResult.No.
                If CDbl(answer) = MsgBoxResult.No Then
                    loading = True
                    ScalieProfileOn.Checked = True
                    loading = False
                    Return
                End If
            End If
            ' CheckedChanged fires for the button losing its check as well as the one gaining it,
            ' so only the newly checked button acts.
            response2 = ScaleOff.Checked
            If response2 Then
                process_mode = 0  'disabled mode
                ' PV limits follow the sensor input range and the values are clamped into it; an
                ' input range of -50 to 40 gives PVLow 0 and PVHigh 40.
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVLow.Value = Math.Min(Math.Max(0D, PVLow.Minimum), PVLow.Maximum)
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
                PVHigh.Value = Math.Min(Math.Max(100D, PVHigh.Minimum), PVHigh.Maximum)

                ' config_input_byte(1) carries the mode to the device inside HART_PROFILE_CONFIG
                ' when update_device writes it.
                HART_PROFILE_CONFIG.config_input_byte(1) = 0
                update_device()
                update_for_PV_signal_change()
                PanelScaling.Visible = False
                PanelSegments.Visible = False
                DataGridChannel.Visible = False
                LblInfoProcessRange.Visible = True
                Lbl_Profile_out_Range.Visible = True

                CboPVUnits.Visible = False
                lblInfoProcessUnits.Visible = False
                Warning.Visible = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Radio handler for linear scaling, mode 1, with the same confirmation when leaving profile
    ''' mode.
    ''' </summary>
    Private Sub ScaleOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScaleOn.CheckedChanged
        Dim answer As String
        Dim response, response2 As Boolean

        If loading = False Then
            response = (process_mode = 2)
            If response Then
                answer = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")

                If CDbl(answer) = MsgBoxResult.No Then
                    loading = True
                    ScalieProfileOn.Checked = True
                    loading = False
                    Return
                End If
            End If
            response2 = ScaleOn.Checked

            If response2 Then
                process_mode = 1
                HART_PROFILE_CONFIG.config_input_byte(1) = 1
                update_for_PV_signal_change()

                LblInfoProcessRange.Visible = False
                Lbl_Profile_out_Range.Visible = False
                PanelScaling.Visible = True
                PanelSegments.Visible = False
                DataGridChannel.Visible = False
                CboPVUnits.Visible = True
                lblInfoProcessUnits.Visible = True
                Warning.Visible = True
                ' PV limits take the profile output range ordered so Minimum is the smaller value;
                ' ProfileOutLo 100 with ProfileOutHi 0 gives limits 0 to 100.
                response = ProfileOutLo.Value < ProfileOutHi.Value
                If response Then
                    PVLow.Minimum = ProfileOutLo.Value
                    PVHigh.Minimum = ProfileOutLo.Value
                    PVHigh.Maximum = ProfileOutHi.Value
                    PVLow.Maximum = ProfileOutHi.Value
                Else
                    PVLow.Minimum = ProfileOutHi.Value
                    PVHigh.Minimum = ProfileOutHi.Value
                    PVHigh.Maximum = ProfileOutLo.Value
                    PVLow.Maximum = ProfileOutLo.Value
                End If

                update_device()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Entering profile mode needs no confirmation, since it is the mode the other handlers guard.
    ''' </summary>
    Private Sub ScalieProfileOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScalieProfileOn.CheckedChanged
        If loading = False Then
            If ScalieProfileOn.Checked Then
                process_mode = 2
                HART_PROFILE_CONFIG.config_input_byte(1) = 2
                update_for_PV_signal_change()
                LblInfoProcessRange.Visible = False
                Lbl_Profile_out_Range.Visible = False

                PanelScaling.Visible = False
                PanelSegments.Visible = True
                DataGridChannel.Visible = True
                CboPVUnits.Visible = True
                lblInfoProcessUnits.Visible = True
                Warning.Visible = True
                update_device()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the current settings to the device with the polling timer stopped, showing a message
    ''' and leaving Warning visible if any step fails.
    ''' </summary>
    Private Sub update_device()
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor


        ' Moving focus raises LostFocus on the control being edited, such as the calibration
        ' boxes, before the config is gathered.
        TextboxTag.Focus()
        ' From here on, any runtime error in clearing, gathering or either device command jumps to
        ' L1.
        On Error GoTo L1
        clear_process_data()
        editor_to_config()

        '''''''''''''''READ DEVICE INFO'''''''''''''''''''''''''''''''''

        If dserial = "NO_DEVICE" Then
        Else
            ' Message data is written first; any result other than FT_OK jumps to L1, so the
            ' sensor data write is not attempted.
            Select Case Command_SET_HART_DEVICE(dserial, message_data, 1)
                Case FT_ERRORS.FT_OK
                Case Else


                    GoTo L1
            End Select

            ' Sends the whole HART_PROFILE_CONFIG, including the mode byte and profile points,
            ' with the arguments 1 and 21760 as given.
            Select Case Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
                Case FT_ERRORS.FT_OK

                Case Else

                    GoTo L1
            End Select
        End If

        ' Success path: polling resumes and Warning is hidden, marking the device as matching the
        ' editor.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub
' Error path restores the cursor and timer but keeps Warning visible, so the change stays flagged
' as not written.
L1:
        MsgBox("error loading data")


        Me.Cursor = Cursors.Default
        Timer1.Enabled = True

        Me.Cursor = Cursors.Default
        Warning.Visible = True


    End Sub

End Class
