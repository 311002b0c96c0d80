' Writes a semicolon-separated text report of the connected HART device's settings into a folder
' on the desktop, and switches the process output between unscaled, linear-scaled and profile
' modes. The save handler copies the editor into config, re-reads the device, asks for a file name
' and then writes the fields section by section. The three radio handlers set process_mode and
' HART_PROFILE_CONFIG.config_input_byte(1) to the same value (0, 1 or 2), show the matching panels
' and call update_device, which sends message_data and HART_PROFILE_CONFIG to the device through
' dserial. Globals.loading set True makes all three radio handlers do nothing, so a radio button
' can be reset in code without re-running them.
Option Strict Off
Option Explicit On

Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each early exit restores the cursor before leaving. The report has six sections, each a
    ''' header line followed by a ";;" spacer line.
    ''' </summary>
    Private Sub SaveAllDataToPC_Click(sender As Object, e As System.EventArgs) Handles SaveAllDataToPC.Click

        Dim folderHelper As New specialfolder
        Dim message As String = "Save Transducer Data to file?"
        ' This runs before the question, so the editor values reach config even when the user
        ' answers No.
        editor_to_config()
        If MsgBox(message, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Calls the read handler directly with sender 1 so that the values written below come
            ' from a fresh device read. The wait cursor is set again after the call so it stays on
            ' through the dialog and the writing, whatever the read handler left.
            Call ToolStripButtonRead_Click(1, Nothing)
            Me.Cursor = Cursors.WaitCursor

            Dim UserFilesDir As String = folderHelper.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            ' The backslash in the second argument makes a nested path, Desktop\<model>
            ' <supplier>\Transducer Data (.txt format), and CreateDirectory builds both levels if
            ' they are missing.
            Dim Folderslocation As String = System.IO.Path.Combine(UserFilesDir, Customise.VALNOTRA315_MODEL & " " & Customise.Supplier_Name & "\" & "Transducer Data (.txt format)")
            If System.IO.Directory.Exists(Folderslocation) = False Then 'If folder dosent exist
                System.IO.Directory.CreateDirectory(Folderslocation) 'Create
            Else
            End If
            'Get the unique device ser no.
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            ' The default name joins unpadded hex parts: ExpandedDeviceType &H1A2B with DeviceId
            ' 5, &H3C, 0 gives "1A2B53C0.txt".
            Welcome.SaveFileDialog.FileName = System.IO.Path.Combine(Folderslocation, (Hex$(currentLongAddress.ExpandedDeviceType) & Hex$(currentLongAddress.DeviceId(0)) & Hex$(currentLongAddress.DeviceId(1)) & Hex$(currentLongAddress.DeviceId(2))) & ".txt")
            ' Index 2 selects the second filter entry. Both entries use the same *.txt pattern.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = Folderslocation
            If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
                ' my_filename opens the writer below. config_apppath receives the same path.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default  'Change cursor to normal
                Exit Sub
            End If
        Else
            Me.Cursor = Cursors.Default  'Change cursor to normal
            Exit Sub
        End If

        Dim fp As System.IO.StreamWriter
        ' Append is False, so an existing file is overwritten. The writer is created outside the
        ' Try, so an exception from the constructor skips the Finally and leaves the handler.
        fp = New System.IO.StreamWriter(my_filename, False)

        Try
            fp.WriteLine(Customise.VALNOTRA315_MODEL & "  Data;")
            fp.WriteLine("Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm ") & ";")

            ' The format pads the serial number to at least nine digits, so 1234 becomes
            ' "000001234".
            fp.WriteLine("S/No ;" & Format(Serial_Number, "00000000#") & ";")
            fp.WriteLine(";;")

            fp.WriteLine("HART INFORMATION;;")
            fp.WriteLine(";;")


            fp.WriteLine(";Description ;" & message_data.description)
            fp.WriteLine(";Tag No ;" & message_data.tag)
            fp.WriteLine(";Long Tag No ;" & message_data.long_tag)
            fp.WriteLine(";Message ;" & message_data.message)
            ' + binds tighter than &, so 1900 is added to the year number before it is joined. A
            ' stored year of 124 prints as 2024.
            fp.WriteLine(";Tag Date ;" & message_data.tag_date.day & "/" & message_data.tag_date.month & "/" & message_data.tag_date.year + 1900)
            fp.WriteLine(";Final Assy No ;" & hpsSlaveInfo.AssemblyNumber)
            fp.WriteLine(";Config Changes ;" & configurationChangedCounter)
            fp.WriteLine(";Poll Address ;" & poll_address)
            ' Masks the high byte and shifts it down: &H1A2B And &HFF00 is &H1A00, divided by 256
            ' gives 26, printed as "1A".
            fp.WriteLine(";Manufacturers ID ;" & Hex$((currentLongAddress.ExpandedDeviceType And 65280) / 256.0#))
            fp.WriteLine(";Extd Manufacturers ID ;" & Hex$(hpsSlaveInfo.ManufacturerId And 255))
            ' Takes the low byte only, so &H1A2B prints "2B".
            fp.WriteLine(";Short ID ;" & Hex$(currentLongAddress.ExpandedDeviceType And &HFF))
            fp.WriteLine(";Distribruters ID ;" & Hex$(hpsSlaveInfo.DistributerId))
            ' Moves the distributor byte up one byte: &H12 * 256 is &H1200, which the mask keeps,
            ' printing "1200".
            fp.WriteLine(";Extd Distribruters ID ;" & Hex$((hpsSlaveInfo.DistributerId * 256) And 65280))

            fp.WriteLine(";Hart Revision ;" & hpsSlaveInfo.RevisionInfo.UniversalCommandDocument.ToString)
            fp.WriteLine(";Device Revision ;" & hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument.ToString)
            fp.WriteLine(";Software  Revision ;" & hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel.ToString & ";;;") 'Subrev serves as software

            ' Pads each DeviceId byte to two hex digits, so a byte of 5 prints "05" here but "5"
            ' in the file name and on the Device ID lines below.
            fp.WriteLine(";Unique ID ;" & Hex$(currentLongAddress.ExpandedDeviceType) & Hex$(currentLongAddress.DeviceId(0)).PadLeft(2, "0"c) & Hex$(currentLongAddress.DeviceId(1)).PadLeft(2, "0"c) & Hex$(currentLongAddress.DeviceId(2)).PadLeft(2, "0"c))
            fp.WriteLine(";No Pre Ambles ;" & hpsSlaveInfo.NumOfRequestPreambles)
            fp.WriteLine(";Device ID0 ;" & Hex$(currentLongAddress.DeviceId(0)))
            fp.WriteLine(";Device ID1 ;" & Hex$(currentLongAddress.DeviceId(1)))
            fp.WriteLine(";Device ID2 ;" & Hex$(currentLongAddress.DeviceId(2)))

            fp.WriteLine(";No Dev Variables ;" & Number_of_device_variables)
            fp.WriteLine(";Device Profile ;" & hpsSlaveInfo.DeviceProfile)
            fp.WriteLine(";Extended Device Status ;" & extended_device_status)
            fp.WriteLine(";;")

            fp.WriteLine("SENSOR;;")
            fp.WriteLine(";;")

            fp.WriteLine(";Sensor Type ;  " & title & " Range (" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ")")
            ' The cold junction line appears only for type codes 3 and 10 to 15 in hart_int(5). A
            ' hart_int(4) of 0 prints Auto; any other value prints the fixed value from
            ' hart_float(5).
            If hart_int(5) = 3 Or (hart_int(5) > 9 And hart_int(5) < 16) Then
                ' Temp
                If hart_int(4) = 0 Then
                    fp.WriteLine(";Cold Junction;Auto")
                Else
                    fp.WriteLine(";Cold Junction;Fixed " & Format(hart_float(5), "#0.0"))
                End If
            End If
            ' The wire count appears only for type codes 0 and 4. A hart_int(1) of 0 maps to 3
            ' wires and 1 to 4; any other value prints 2.
            If hart_int(5) = 0 Or hart_int(5) = 4 Then
                If hart_int(1) = 0 Then
                    fp.WriteLine(";No Wires;3")
                ElseIf hart_int(1) = 1 Then
                    fp.WriteLine(";No Wires;4")
                Else
                    fp.WriteLine(";No Wires;2")
                End If
            End If
            fp.WriteLine(";Sensor A Offset ;" & Format(hart_float(2), "#0.0"))
            fp.WriteLine(";Sensor A Fail ;" & Format(hart_float(3), "#0.0"))
            ' Sensor B lines appear only for type codes above 4. They read the offset from
            ' hart_float(12) and the fail value from hart_float(4).
            If hart_int(5) > 4 Then
                fp.WriteLine(";Sensor B Offset ;" & Format(hart_float(12), "#0.0"))
                fp.WriteLine(";Sensor B Fail ;" & Format(hart_float(4), "#0.0"))
            End If
            ' The preset line appears only when hart_int(2) is positive. The fixed-current line
            ' below works the same way with hart_int(0).
            If hart_int(2) > 0 Then
                fp.WriteLine(";Sensor Preset On;" & Format(hart_float(1), "#0.0"))
            End If

            fp.WriteLine(";;")

            fp.WriteLine("PROCESS;;")
            fp.WriteLine(";;")

            fp.WriteLine(";Profiler Input Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(0), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(1), "#0.0") & ")")
            fp.WriteLine(";Profiler Output Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(2), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(3), "#0.0") & ")")

            fp.WriteLine(";Profiler Output Units;" & Convert_to_PV_units(logged_PV_units))
            fp.WriteLine(";Profiler No Segments;" & HART_PROFILE_CONFIG.config_input_byte(2))
            fp.WriteLine("Profiler;;")
            fp.WriteLine("Point ;X " & profile_input_Units & " ;Y " & Convert_to_PV_units(logged_PV_units))
            Dim floatindex As Integer = 0
            Dim i As Integer
            ' X and Y are interleaved in fp, so point n uses fp(2n-2) and fp(2n-1). With 3
            ' segments, points 1 to 3 come from fp(0) to fp(5). A count of 0 writes no point rows.
            For i = 0 To (HART_PROFILE_CONFIG.config_input_byte(2) - 1) 'gauage profile original data: config_input_byte is index 2, fp is index 0
                fp.WriteLine(i + 1 & ";" & Format(HART_PROFILE_CONFIG.fp(floatindex), "#0.000") & ";" & Format(HART_PROFILE_CONFIG.fp(floatindex + 1), "#0.000"))
                floatindex = floatindex + 2

            Next

            fp.WriteLine(";;")

            fp.WriteLine("OUTPUT;;")
            fp.WriteLine(";;")
            fp.WriteLine(";Damping " & Format(hart_float(0), "#0"))

            fp.WriteLine(";PV Out Range ;(" & Format(hart_float(10), "#0.000") & " To " & Format(hart_float(11), "#0.000") & ") " & Convert_to_PV_units(logged_PV_units))
            fp.WriteLine(";mA Out Range Limits ;(" & Format(hart_float(6), "#0.000") & " To " & Format(hart_float(7), "#0.000") & ") mA")
            fp.WriteLine(";mA Out Fail Current ;" & Format(hart_float(9), "#0.000") & " mA")
            If hart_int(0) > 0 Then
                fp.WriteLine(";mA Out Fixed @ ;" & Format(hart_float(14), "#0.000") & " mA")
            End If
            fp.WriteLine(";mA Trim @ 4mA ;" & Format(loopCurrentTrimPoint.lowerActual, "#0.000") & " mA")
            fp.WriteLine(";mA Trim @ 20mA ;" & Format(loopCurrentTrimPoint.upperActual, "#0.000") & " mA")
            fp.WriteLine(";;")

            fp.WriteLine("DIAGNOSTICS;;")
            fp.WriteLine(";;")
            fp.WriteLine(";Min Pv ;" & Format(Min_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            fp.WriteLine(";Max Pv ;" & Format(Max_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            fp.WriteLine(";Operation Time from Manufacture;" & Operating_time_from_manufacture)
            fp.WriteLine(";Operation Time;" & Operating_time)
            fp.WriteLine(";;")

            fp.WriteLine("CALIBRATION;;")
            fp.WriteLine(";;")
            fp.WriteLine(";Calibration Date;" & calibration_date)
            fp.WriteLine(";Calibration Cert No;" & calibration_cert)
            fp.WriteLine(";Calibration By;" & cal_by)
            ' Dispose in the Finally runs again after this Close. It also closes the file when a
            ' write throws.
            fp.Close()
            Me.Cursor = Cursors.Default  'Change cursor to normal

        Finally
            If Not fp Is Nothing Then
                fp.Dispose()            'Make sure file is closed even if data not written
            End If
        End Try
    End Sub

    Private Sub LblCalDate_TextChanged(sender As Object, e As EventArgs) Handles LblCalDate.TextChanged

    End Sub

    ''' <summary>
    ''' Both LostFocus and TextChanged copy the text, so cal_by is current after every keystroke and
    ''' is used by the report.
    ''' </summary>
    Private Sub txtCalBy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalBy.LostFocus
        cal_by = txtCalBy.Text
    End Sub

    Private Sub txtCalBy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalBy.TextChanged
        cal_by = txtCalBy.Text
    End Sub
    Private Sub txtCalCertNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.LostFocus
        calibration_cert = txtCalCertNumber.Text
    End Sub
    Private Sub txtCalCertNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.TextChanged
        calibration_cert = txtCalCertNumber.Text
    End Sub


    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking. When ScaleOff is unchecked with
    ''' process_mode not 2, the handler does nothing.
    ''' </summary>
    Private Sub ScaleOff_CheckedChanged(sender As Object, e As EventArgs) Handles ScaleOff.CheckedChanged
        Dim msg As String
        If Globals.loading = False Then
            If process_mode = 2 Then
                ' Only a switch away from profile mode asks for confirmation.
                msg = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
                If msg = vbNo Then
                    Globals.loading = True
                    ' Re-checking the profile button unchecks ScaleOff and fires both handlers
                    ' again. Because loading is True, those calls return at once and process_mode
                    ' stays 2.
                    ScalieProfileOn.Checked = True
                    Globals.loading = False
                    Exit Sub
                End If
            End If
            If ScaleOff.Checked = True Then
                process_mode = 0
                ' After the new limits are set, 0 and 100 are pulled into the profile input range.
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                ' With an input range of 20 to 50, PVLow becomes 20 and PVHigh 50. With -50 to
                ' 200, they become 0 and 100.
                PVLow.Value = Math.Min(Math.Max(0D, PVLow.Minimum), PVLow.Maximum)
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
                PVHigh.Value = Math.Min(Math.Max(100D, PVHigh.Minimum), PVHigh.Maximum)
                ' This byte goes to the device in update_device. Here update_device runs before
                ' update_for_PV_signal_change; the linear and profile handlers call them in the
                ' opposite order.
                HART_PROFILE_CONFIG.config_input_byte(1) = 0
                update_device()
                Call update_for_PV_signal_change()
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

    Private Sub ScaleOn_CheckedChanged(sender As Object, e As EventArgs) Handles ScaleOn.CheckedChanged
        Dim msg As String
        If Globals.loading = False Then
            If process_mode = 2 Then
                msg = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")
                If msg = vbNo Then

                    Globals.loading = True
                    ScalieProfileOn.Checked = True
                    Globals.loading = False
                    Exit Sub
                End If
            End If
            If ScaleOn.Checked = True Then
                process_mode = 1 'linear
                HART_PROFILE_CONFIG.config_input_byte(1) = 1
                Call update_for_PV_signal_change()
                LblInfoProcessRange.Visible = False
                Lbl_Profile_out_Range.Visible = False
                PanelScaling.Visible = True
                PanelSegments.Visible = False
                DataGridChannel.Visible = False
                CboPVUnits.Visible = True
                lblInfoProcessUnits.Visible = True
                Warning.Visible = True
                'profile max
                If ProfileOutLo.Value < ProfileOutHi.Value Then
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
                Call update_device()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only checking this button acts. It has no prompt, because the other two handlers ask when
    ''' leaving profile mode.
    ''' </summary>
    Private Sub ScalieProfileOn_CheckedChanged(sender As Object, e As EventArgs) Handles ScalieProfileOn.CheckedChanged
        If Globals.loading = False Then
            If ScalieProfileOn.Checked = True Then
                process_mode = 2
                HART_PROFILE_CONFIG.config_input_byte(1) = 2

                Call update_for_PV_signal_change()
                LblInfoProcessRange.Visible = False
                Lbl_Profile_out_Range.Visible = False
                PanelScaling.Visible = False
                PanelSegments.Visible = True
                DataGridChannel.Visible = True
                CboPVUnits.Visible = True
                lblInfoProcessUnits.Visible = True
                Warning.Visible = True
                Call update_device()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Timer1 is stopped while the device is written and restarted on every path out. The Warning
    ''' label, shown by the callers, is hidden only after both writes return FT_OK.
    ''' </summary>
    Private Sub update_device()

        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        TextboxTag.Focus()

        ' Runtime errors from here on jump to L1. The Refresh and Focus calls above are not
        ' covered.
        On Error GoTo L1
        Call clear_process_data()

        editor_to_config()
        ' With no device, the routine returns with Warning left as the caller set it.
        If dserial = "NO_DEVICE" Then
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim ftStatus As FT_ERRORS
        ftStatus = Command_SET_HART_DEVICE(dserial, message_data, 1)
        If ftStatus = FT_ERRORS.FT_OK Then
            ' This sensor write is attempted only after the device write returned FT_OK. A failure
            ' from either write goes to L1.
            ftStatus = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
            If ftStatus <> FT_ERRORS.FT_OK Then GoTo L1
        Else
            GoTo L1

        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub
' Reached on a failed write status or a runtime error. It restores the timer and cursor and keeps
' Warning visible.
L1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Warning.Visible = True
    End Sub
End Class
